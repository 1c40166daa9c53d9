using System.Runtime.InteropServices;

namespace vc64_GpibKybd
{
    /// <summary>
    /// Binds the GPIB driver, gpib-32.dll. addr is the device address that btnSet stores; ibsta,
    /// iberr and ibcnt point at the status of the last call, read afresh each time they are taken.
    /// </summary>
    public static unsafe class Module1
    {
        public const int NLend = 1;         // a line feed with EOI ends what is sent
        public const int STOPend = 0x100;   // a read stops at EOI only
        public static int addr;
        private static readonly int* status = (int*)Marshal.AllocHGlobal(3 * sizeof(int));

        public static int* ibsta
        {
            get
            {
                status[0] = ThreadIbsta();
                return status;
            }
        }

        public static int* iberr
        {
            get
            {
                status[1] = ThreadIberr();
                return status + 1;
            }
        }

        public static int* ibcnt
        {
            get
            {
                status[2] = ThreadIbcnt();
                return status + 2;
            }
        }

        [DllImport("gpib-32.dll")]
        private static extern int ThreadIbsta();
        [DllImport("gpib-32.dll")]
        private static extern int ThreadIberr();
        [DllImport("gpib-32.dll")]
        private static extern int ThreadIbcnt();
        [DllImport("gpib-32.dll")]
        public static extern void SendIFC(int board);
        [DllImport("gpib-32.dll")]
        public static extern void DevClear(int board, short addr);
        [DllImport("gpib-32.dll")]
        public static extern void Trigger(int board, short addr);
        [DllImport("gpib-32.dll")]
        public static extern void ReadStatusByte(int board, short addr, out short result);
        [DllImport("gpib-32.dll")]
        public static extern void FindLstn(int board, short[] padlist, short[] resultlist, int limit);
        [DllImport("gpib-32.dll")]
        public static extern void Send(int board, short addr, string buffer, int count, int eotmode);
        [DllImport("gpib-32.dll")]
        public static extern void Receive(int board, short addr, byte[] buffer, int count, int termination);
        [DllImport("msvcrt.dll")]
        public static extern void exit(int status);
    }
}
