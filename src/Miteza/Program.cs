using System;
using System.Resources;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace Miteza
{
	/// <summary>
	/// Start of the program: shows the splash screen, which MainForm's fields advance while they
	/// are created, then runs MainForm. Holds the texts and the two digital I/O ports.
	/// </summary>
	public static class Program
	{
		public static ResourceManager Texte = new ResourceManager("Miteza.Texte", typeof(Program).Assembly);

		public static frmSplash frmSplash = new frmSplash();

		public static DigitalIO m_myDigitalIOPort1 = new DigitalIO(Win32ApiPInvoke.DigitalIOPort.DIO1, Win32ApiPInvoke.DigitalIOAccessMode.GENERIC_WRITE | Win32ApiPInvoke.DigitalIOAccessMode.GENERIC_READ, Win32ApiPInvoke.DigitalIOPortA.PORTA1);
		public static DigitalIO m_myDigitalIOPort2 = new DigitalIO(Win32ApiPInvoke.DigitalIOPort.DIO2, Win32ApiPInvoke.DigitalIOAccessMode.GENERIC_WRITE | Win32ApiPInvoke.DigitalIOAccessMode.GENERIC_READ, Win32ApiPInvoke.DigitalIOPortA.PORTA2);

		[STAThread]
		static void Main()
		{
			frmSplash.Show();
			frmSplash.Refresh();
			RunMainForm();
		}

		// Kept apart so that MainForm's static fields are made only after the splash is shown.
		[MethodImpl(MethodImplOptions.NoInlining)]
		static void RunMainForm()
		{
			Application.Run(new MainForm());
		}
	}
}
