// Stand-in for the hand-held's platform calls (Windows CE coredll and the board's driver):
// watchdog timer, hard reset, keyboard layout, clock and the digital I/O enums. Nothing here touches
// hardware: the watchdog, layout and clock calls do nothing (this machine's clock stays), HardReset ends
// the program at once with exit code 3, running no finalizers, as the device's reset (start-miteza.sh then
// starts it again, as the device would boot).
using System;
using System.Runtime.InteropServices;

namespace Miteza
{
	public static class Win32ApiPInvoke
	{
		public enum DigitalIOPort { DIO1 = 1, DIO2 = 2 }
		[Flags]
		public enum DigitalIOAccessMode : uint { GENERIC_READ = 0x80000000, GENERIC_WRITE = 0x40000000 }
		public enum DigitalIOPortA { PORTA1 = 1, PORTA2 = 2 }

		public const uint KLF_ACTIVATE = 1;
		public const int HARD_RESET_EXIT_CODE = 3;

		public static IntPtr CreateWatchDogTimer(string name, int period, int wait, int action, int param, int flags)
		{
			return new IntPtr(1);
		}

		public static bool StartWatchDogTimer(IntPtr hWatchDog, int flags)
		{
			return true;
		}

		public static bool StopWatchDogTimer(IntPtr hWatchDog, int flags)
		{
			return true;
		}

		public static bool RefreshWatchDogTimer(IntPtr hWatchDog, int flags)
		{
			return true;
		}

		public static bool SetLocalTime(DateTime zeit)
		{
			return true;
		}

		public static IntPtr LoadKeyboardLayout(string layoutId, uint flags)
		{
			return new IntPtr(Convert.ToInt32(layoutId, 16));
		}

		[DllImport("libc")]
		static extern void _exit(int status);

		public static void HardReset()
		{
			_exit(HARD_RESET_EXIT_CODE);
		}
	}
}
