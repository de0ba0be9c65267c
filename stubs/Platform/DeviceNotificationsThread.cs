// Stand-in for the hand-held's device notifications. A background thread reports, once at start
// and then on each change (polled every second):
//   COM1/2/3/7/8  present while a device stand-in listens on the port's loopback endpoint
//                 (MITEZA_COM<n>, default 50000+n, see the serial-port replacement); Bluetooth
//                 follows COM7 (the Bluetooth printer's endpoint)
//   SDCard        present while the folder Konstanten.LW_StorageCard exists
//   keyboard/mouse from the platform state file (tastatur=0/1, maus=0/1, default 1); memory
//                 sticks are never present.
using System;
using System.IO;
using System.Threading;

namespace Miteza
{
	public static class DeviceNotificationsThread
	{
		public delegate void Com1StateChangeEventHandler(bool state);
		public delegate void Com2StateChangeEventHandler(bool state);
		public delegate void Com3StateChangeEventHandler(bool state);
		public delegate void Com7StateChangeEventHandler(bool state);
		public delegate void Com8StateChangeEventHandler(bool state);
		public delegate void BTStateChangeEventHandler(bool state);
		public delegate void MemStick1StateChangeEventHandler(bool state);
		public delegate void MemStick2StateChangeEventHandler(bool state);
		public delegate void SDCardStateChangeEventHandler(bool state);
		public delegate void KeyBoardStatechangeEventHandler(bool state);
		public delegate void MouseStateChangeEventHandler(bool state);

		public static event Com1StateChangeEventHandler Com1StateChanged;
		public static event Com2StateChangeEventHandler Com2StateChanged;
		public static event Com3StateChangeEventHandler Com3StateChanged;
		public static event Com7StateChangeEventHandler Com7StateChanged;
		public static event Com8StateChangeEventHandler Com8StateChanged;
		public static event BTStateChangeEventHandler BTStateChanged;
		public static event MemStick1StateChangeEventHandler MemStick1StateChanged;
		public static event MemStick2StateChangeEventHandler MemStick2StateChanged;
		public static event SDCardStateChangeEventHandler SDCardStateChanged;
		public static event KeyBoardStatechangeEventHandler KeyBoardStatechanged;
		public static event MouseStateChangeEventHandler MouseStateChanged;

		private static Thread thread;
		private static volatile bool running;
		private static bool?[] last = new bool?[11];

		public static void StartThread()
		{
			if (running) return;
			running = true;
			Poll();
			thread = new Thread(delegate () { while (running) { Thread.Sleep(1000); if (running) Poll(); } });
			thread.IsBackground = true;
			thread.Start();
		}

		public static void StopThread()
		{
			running = false;
		}

		private static void Poll()
		{
			bool com7 = Listening(7);
			Report(0, Listening(1), s => Com1StateChanged?.Invoke(s));
			Report(1, Listening(2), s => Com2StateChanged?.Invoke(s));
			Report(2, Listening(3), s => Com3StateChanged?.Invoke(s));
			Report(3, com7, s => Com7StateChanged?.Invoke(s));
			Report(4, Listening(8), s => Com8StateChanged?.Invoke(s));
			Report(5, com7, s => BTStateChanged?.Invoke(s));
			Report(6, false, s => MemStick1StateChanged?.Invoke(s));
			Report(7, false, s => MemStick2StateChanged?.Invoke(s));
			Report(8, Directory.Exists(Konstanten.LW_StorageCard), s => SDCardStateChanged?.Invoke(s));
			Report(9, DigitalIO.ReadState("tastatur", true), s => KeyBoardStatechanged?.Invoke(s));
			Report(10, DigitalIO.ReadState("maus", true), s => MouseStateChanged?.Invoke(s));
		}

		private static void Report(int i, bool state, Action<bool> raise)
		{
			if (last[i] == state) return;
			last[i] = state;
			try { raise(state); } catch (Exception) { }
		}

		/// <summary>True while a socket listens on the port's loopback endpoint (read from /proc/net/tcp*).</summary>
		private static bool Listening(int com)
		{
			int port;
			if (!int.TryParse(Environment.GetEnvironmentVariable("MITEZA_COM" + com), out port)) port = 50000 + com;
			string hex = ":" + port.ToString("X4") + " ";
			foreach (string f in new[] { "/proc/net/tcp", "/proc/net/tcp6" })
			{
				try
				{
					foreach (string line in File.ReadAllLines(f))
					{
						string[] p = line.Split(new[] { ' ' }, StringSplitOptions.RemoveEmptyEntries);
						if (p.Length > 3 && p[3] == "0A" && (p[1] + " ").EndsWith(hex)) return true;
					}
				}
				catch (IOException) { }
			}
			return false;
		}
	}
}
