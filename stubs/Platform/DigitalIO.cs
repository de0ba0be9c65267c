// Stand-in for the hand-held's digital I/O lines 0-7 of ports DIO1 and DIO2. Outputs latch (a
// line reads back what was written, shared by every instance of a port). The two inputs come
// from the stand-in's state file (MITEZA_PLATFORM_STATE, default platform-state.txt beside the
// program), read at each access:
//   netz=1       mains present   -> DIO1 line 5 reads true
//   akku_leer=1  battery low     -> DIO2 line 0 reads false
using System;
using System.IO;

namespace Miteza
{
	public class DigitalIO
	{
		private static readonly bool[,] latch = new bool[3, 8];
		private readonly int port;

		public DigitalIO(Win32ApiPInvoke.DigitalIOPort port, Win32ApiPInvoke.DigitalIOAccessMode mode, Win32ApiPInvoke.DigitalIOPortA portA)
		{
			this.port = (int)port;
		}

		public static string StateFile
		{
			get { return Environment.GetEnvironmentVariable("MITEZA_PLATFORM_STATE") ?? Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "platform-state.txt"); }
		}

		/// <summary>Value of key=0/1 in the state file; def when the file or the key is missing.</summary>
		public static bool ReadState(string key, bool def)
		{
			try
			{
				foreach (string line in File.ReadAllLines(StateFile))
				{
					string[] kv = line.Split('=');
					if (kv.Length == 2 && kv[0].Trim() == key) return kv[1].Trim() == "1";
				}
			}
			catch (IOException) { }
			return def;
		}

		private bool Get(int line)
		{
			if (port == 1 && line == 5) return ReadState("netz", true);
			if (port == 2 && line == 0) return !ReadState("akku_leer", false);
			lock (latch) return latch[port, line];
		}

		private void Set(int line, bool value)
		{
			lock (latch) latch[port, line] = value;
		}

		public bool DigitalIOLine0 { get { return Get(0); } set { Set(0, value); } }
		public bool DigitalIOLine1 { get { return Get(1); } set { Set(1, value); } }
		public bool DigitalIOLine5 { get { return Get(5); } set { Set(5, value); } }
		public bool DigitalIOLine6 { get { return Get(6); } set { Set(6, value); } }
		public bool DigitalIOLine7 { get { return Get(7); } set { Set(7, value); } }
	}
}
