using System.Runtime.InteropServices;

namespace vc32_GpibKybd
{
	/// <summary>
	/// Binds the GPIB driver, gpib-32.dll. addr is the device address that btnSet stores; ibsta,
	/// iberr and ibcnt read the status of the last call.
	/// </summary>
	public class Module1 {
		public const int DABend=2;		// EOI with the last byte sent
		public const int STOPend=0x100;	// a read stops at EOI only
		public static int addr;

		public static int ibsta { get { return ThreadIbsta(); } }
		public static int iberr { get { return ThreadIberr(); } }
		public static int ibcnt { get { return ThreadIbcnt(); } }

		[DllImport("gpib-32.dll")] static extern int ThreadIbsta();
		[DllImport("gpib-32.dll")] static extern int ThreadIberr();
		[DllImport("gpib-32.dll")] static extern int ThreadIbcnt();
		[DllImport("gpib-32.dll")] public static extern void SendIFC(int board);
		[DllImport("gpib-32.dll")] public static extern void DevClear(int board, short addr);
		[DllImport("gpib-32.dll")] public static extern void Trigger(int board, short addr);
		[DllImport("gpib-32.dll")] public static extern void ReadStatusByte(int board, short addr, out short result);
		[DllImport("gpib-32.dll")] public static extern void FindLstn(int board, short[] padlist, short[] resultlist, int limit);
		[DllImport("gpib-32.dll")] public static extern void Send(int board, short addr, string buffer, int count, int eotmode);
		[DllImport("gpib-32.dll")] public static extern void Receive(int board, short addr, byte[] buffer, int count, int termination);
		[DllImport("msvcrt.dll")] public static extern void exit(int status);
	}
}
