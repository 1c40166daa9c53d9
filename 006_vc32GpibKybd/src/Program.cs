/*
 * Starts the GPIB keyboard window, Form1, on an STA thread.
 */
using System;
using System.Windows.Forms;

namespace vc32_GpibKybd
{
	static class Program {
		[STAThread]
		static void Main() {
			Application.Run(new Form1());
		}
	}
}
