/*
 * Starts the application by filling the shared package file names into Rodteiro and then running
 * the message loop on Form1.
 */
using System;
using System.IO.Ports;
using System.Windows.Forms;

namespace ConfigEstacao
{
	internal static class Program
	{
		public struct _roteiro
		{
			public bool estacao;

			public bool runtime;

			public bool vs_C_redist;

			public bool tortaren_imagens;

			public bool SDK;

			public string _Resources_file;

			public string _Resources_Setup_Imagens;

			public string _RunTimes_files;
		}

		/// <summary>
		/// Static, so every form shares one copy. default leaves all flags false and all strings
		/// null until Main or later code assigns them.
		/// </summary>
		public static _roteiro Rodteiro = default(_roteiro);

		[STAThread]
		private static void Main()
		{
			Rodteiro._Resources_file = "Resources_6_0_1.zip";
			Rodteiro._Resources_Setup_Imagens = "Setup_SysIMG2_3_1_7.msi";
			Rodteiro._RunTimes_files = "runtimes_6_0_0.zip";
			Application.EnableVisualStyles();
			Application.SetCompatibleTextRenderingDefault(defaultValue: false);
			Application.Run(new Form1());
		}
	}
}
