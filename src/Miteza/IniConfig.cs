/*
 * Exposes the program's settings as static properties that IniXml keeps by name in an XML file. No
 * property passes a name: CallerMemberName supplies the property's own name, so that name is also
 * the XML element name. Renaming a property therefore changes which element it reads and writes.
 * Values come from a dictionary filled once when the class is first used, and every setter
 * rewrites the whole file. A missing or unparsable value reads as "" or 0, and parity and stop
 * bits fall back to None and One.
 */
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.IO.Ports;
using System.Runtime.CompilerServices;
using System.Xml;

namespace Miteza
{
	/// <summary>
	/// Settings of ports, database, tester and system, read from IniConfig.xml beside the program
	/// (Konstanten.PathXMLIniConfig); every change is written back at once.
	/// </summary>
	public static class IniConfig
	{
		/// <summary>
		/// Created when the class is first touched. A file that is missing at that moment leaves
		/// every setting empty until a setter writes one.
		/// </summary>
		private static readonly IniXml ini = new IniXml(Konstanten.PathXMLIniConfig, "IniConfig");

		public static string PortNamePcPort { get { return ini.Get(); } set { ini.Set(value); } }
		public static int BaudratePcPort { get { return ini.Int(); } set { ini.Set(value); } }
		public static int DatenBitsPcPort { get { return ini.Int(); } set { ini.Set(value); } }
		/// <summary>
		/// The setter stores the enum name, for example "Even", which ParityAnalysis parses back.
		/// The port properties below follow the same pattern.
		/// </summary>
		public static Parity ParityPcPort { get { return ParityAnalysis(ini.Get()); } set { ini.Set(value); } }
		public static StopBits StopBitsPcPort { get { return StopBitsAnalysis(ini.Get()); } set { ini.Set(value); } }

		public static string PortNameDruckerPort { get { return ini.Get(); } set { ini.Set(value); } }
		public static int BaudrateDruckerPort { get { return ini.Int(); } set { ini.Set(value); } }
		public static int DatenBitsDruckerPort { get { return ini.Int(); } set { ini.Set(value); } }
		public static Parity ParityDruckerPort { get { return ParityAnalysis(ini.Get()); } set { ini.Set(value); } }
		public static StopBits StopBitsDruckerPort { get { return StopBitsAnalysis(ini.Get()); } set { ini.Set(value); } }
		public static string BTDeviceNameDruckerPort { get { return ini.Get(); } set { ini.Set(value); } }
		public static string BTDeviceAdresseDruckerPort { get { return ini.Get(); } set { ini.Set(value); } }
		public static string BTDevicePinCodeDruckerPort { get { return ini.Get(); } set { ini.Set(value); } }

		public static int BaudrateScanerPort { get { return ini.Int(); } set { ini.Set(value); } }
		public static int DatenBitsScanerPort { get { return ini.Int(); } set { ini.Set(value); } }
		public static Parity ParityScanerPort { get { return ParityAnalysis(ini.Get()); } set { ini.Set(value); } }
		public static StopBits StopBitsScanerPort { get { return StopBitsAnalysis(ini.Get()); } set { ini.Set(value); } }

		public static int BaudrateRFIDPort { get { return ini.Int(); } set { ini.Set(value); } }
		public static int DatenBitsRFIDPort { get { return ini.Int(); } set { ini.Set(value); } }
		public static Parity ParityRFIDPort { get { return ParityAnalysis(ini.Get()); } set { ini.Set(value); } }
		public static StopBits StopBitsRFIDPort { get { return StopBitsAnalysis(ini.Get()); } set { ini.Set(value); } }

		public static string DatebbankPath { get { return ini.Get(); } set { ini.Set(value); } }
		public static string DatenbankName { get { return ini.Get(); } set { ini.Set(value); } }
		public static string DatenbankKundenName { get { return ini.Get(); } set { ini.Set(value); } }
		public static long DatenbankKundenIndex { get { return ini.Long(); } set { ini.Set(value); } }
		public static int DatenbankCountKundenRow { get { return ini.Int(); } set { ini.Set(value); } }
		public static string DatenbankAbteilung { get { return ini.Get(); } set { ini.Set(value); } }
		public static string DatenbankBezeichnung { get { return ini.Get(); } set { ini.Set(value); } }
		public static string DatenbankHersteller { get { return ini.Get(); } set { ini.Set(value); } }
		public static string DatenbankPruefablauf { get { return ini.Get(); } set { ini.Set(value); } }
		public static string DatenbankBenutzerName { get { return ini.Get(); } set { ini.Set(value); } }
		public static string DatenbankBenutzerPasswort { get { return ini.Get(); } set { ini.Set(value); } }
		public static long DatenbankBenutzerIndex { get { return ini.Long(); } set { ini.Set(value); } }

		public static string PrueferFirma { get { return ini.Get(); } set { ini.Set(value); } }
		public static string PrueferPLZOrt { get { return ini.Get(); } set { ini.Set(value); } }
		public static string PrueferAuftragsNr { get { return ini.Get(); } set { ini.Set(value); } }
		public static string PrueferPruefer { get { return ini.Get(); } set { ini.Set(value); } }

		public static string SystemPasswort { get { return ini.Get(); } set { ini.Set(value); } }
		public static string SystemSprache { get { return ini.Get(); } set { ini.Set(value); } }
		/// <summary>
		/// The cast to ushort is unchecked, so a stored 70000 reads back as 4464.
		/// </summary>
		public static ushort SystemTestintervall { get { return (ushort)ini.Long(); } set { ini.Set(value); } }
		/// <summary>
		/// The setter writes "True" or "False" through Convert.ToString. Any other text, including
		/// lower-case "true", reads as false.
		/// </summary>
		public static bool SystemAlleAnzeigen { get { return ini.Get() == "True"; } set { ini.Set(value); } }
		public static DateTime SystemDateNextTest
		{
			// A missing or unparsable entry returns the current time.
			get { DateTime d; return DateTime.TryParse(ini.Get(), CultureInfo.InvariantCulture, DateTimeStyles.None, out d) ? d : DateTime.Now; }
			// The "s" pattern has no time zone and no culture-dependent parts, so the invariant
			// TryParse above can read it back.
			set { ini.Set(value.ToString("s")); }
		}
		public static ushort SystemEinstellung { get { return (ushort)ini.Long(); } set { ini.Set(value); } }

		/// <summary>Parity from its name as the setup lists show it (None, Odd, Even, Mark, Space); None if unknown.</summary>
		public static Parity ParityAnalysis(string text)
		{
			// Matching is case-insensitive and ignores surrounding blanks. Empty text makes
			// Enum.Parse throw, which ends in None. Numeric text is accepted too, so "2" gives
			// Even.
			try { return (Parity)Enum.Parse(typeof(Parity), text.Trim(), true); }
			catch (Exception) { return Parity.None; }
		}

		/// <summary>Stop bits from their name (One, Two, OnePointFive); One if unknown.</summary>
		public static StopBits StopBitsAnalysis(string text)
		{
			// Empty or unknown text makes Enum.Parse throw, and the result is then One.
			try { return (StopBits)Enum.Parse(typeof(StopBits), text.Trim(), true); }
			catch (Exception) { return StopBits.One; }
		}
	}

	/// <summary>
	/// One settings file: &lt;root&gt;&lt;Name&gt;value&lt;/Name&gt;...&lt;/root&gt;, read once, written whole on each change.
	/// </summary>
	internal class IniXml
	{
		private readonly string path, root;
		/// <summary>
		/// This dictionary is the only in-memory copy of the file and doubles as the lock for reads
		/// and writes.
		/// </summary>
		private readonly Dictionary<string, string> werte = new Dictionary<string, string>();

		public IniXml(string path, string root)
		{
			this.path = path;
			this.root = root;
			// Without a file the dictionary stays empty, every Get returns "", and the first Set
			// creates the file.
			if (!File.Exists(path)) return;
			XmlDocument doc = new XmlDocument();
			doc.Load(path);
			// Only element children are taken, with their InnerText as the value. If a name
			// appears twice, the last one wins.
			foreach (XmlNode n in doc.DocumentElement.ChildNodes)
				if (n is XmlElement) werte[n.Name] = n.InnerText;
		}

		public string Get([CallerMemberName] string name = null)
		{
			lock (werte)
			{
				string v;
				return werte.TryGetValue(name, out v) ? v : "";
			}
		}

		/// <summary>
		/// The narrowing cast is unchecked, so 4294967297 becomes 1.
		/// </summary>
		public int Int([CallerMemberName] string name = null) { return (int)Long(name); }

		public long Long([CallerMemberName] string name = null)
		{
			long l;
			// NumberStyles.Integer allows surrounding blanks and a leading sign. Anything else,
			// including an empty value, gives 0.
			return long.TryParse(Get(name), NumberStyles.Integer, CultureInfo.InvariantCulture, out l) ? l : 0;
		}

		public void Set(object value, [CallerMemberName] string name = null)
		{
			lock (werte)
			{
				// The invariant culture keeps numbers such as 1.5 written with a point, whatever
				// the user's culture.
				werte[name] = Convert.ToString(value, CultureInfo.InvariantCulture);
				XmlDocument doc = new XmlDocument();
				XmlElement r = doc.CreateElement(root);
				doc.AppendChild(r);
				// Elements are written in the dictionary's enumeration order.
				foreach (KeyValuePair<string, string> kv in werte)
					r.AppendChild(doc.CreateElement(kv.Key)).InnerText = kv.Value;
				// Saving inside the lock keeps two setters from writing the file at the same time.
				doc.Save(path);
			}
		}
	}
}
