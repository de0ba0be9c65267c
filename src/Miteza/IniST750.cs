namespace Miteza
{
	/// <summary>
	/// Maker's settings of the device (setting bits, country code, keyboard layout), read from
	/// IniST750.xml beside the program (Konstanten.PathXMLIniST750); every change is written back.
	/// </summary>
	public static class IniST750
	{
		private static readonly IniXml ini = new IniXml(Konstanten.PathXMLIniST750, "IniST750");

		public static uint IniST750Einstellungen { get { return (uint)ini.Long(); } set { ini.Set(value); } }
		public static uint IniST750LandesCode { get { return (uint)ini.Long(); } set { ini.Set(value); } }
		public static uint IniST750TastaturLayout { get { return (uint)ini.Long(); } set { ini.Set(value); } }
	}
}
