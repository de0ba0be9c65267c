// Stand-in for the hand-held's platform calls (Windows CE coredll and the board's driver):
// watchdog timer, hard reset, keyboard layout, clock and the digital I/O enums. Nothing here touches
// hardware: the watchdog only keeps its state, HardReset ends the program with exit code 3
// (start-miteza.sh then starts it again, as the device would boot), the layout and the time set are only kept (this machine's clock stays).
using System;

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

		/// <summary>Set by Start, cleared by Stop; Refresh stamps LastWatchDogRefresh.</summary>
		public static bool WatchDogRunning;
		public static DateTime LastWatchDogRefresh;
		public static string KeyboardLayout = "00000407";

		public static IntPtr CreateWatchDogTimer(string name, int period, int wait, int action, int param, int flags)
		{
			return new IntPtr(1);
		}

		public static bool StartWatchDogTimer(IntPtr hWatchDog, int flags)
		{
			WatchDogRunning = true;
			LastWatchDogRefresh = DateTime.Now;
			return true;
		}

		public static bool StopWatchDogTimer(IntPtr hWatchDog, int flags)
		{
			WatchDogRunning = false;
			return true;
		}

		public static bool RefreshWatchDogTimer(IntPtr hWatchDog, int flags)
		{
			LastWatchDogRefresh = DateTime.Now;
			return true;
		}

		/// <summary>The date and time the program set last (SetLocalTime of the device).</summary>
		public static DateTime LocalTime;

		public static bool SetLocalTime(DateTime zeit)
		{
			LocalTime = zeit;
			return true;
		}

		public static IntPtr LoadKeyboardLayout(string layoutId, uint flags)
		{
			KeyboardLayout = layoutId;
			return new IntPtr(Convert.ToInt32(layoutId, 16));
		}

		public static void HardReset()
		{
			Environment.Exit(HARD_RESET_EXIT_CODE);
		}
	}
}
