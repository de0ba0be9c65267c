/*
 * Adds to the Konstanten class the help topic numbers, the bit masks for the measuring unit's
 * status values, the path of the user table and a pair of guest button colours. The topic numbers
 * are not in name order. Apart from NEUANLEGEN, no two topics share a value, so each number
 * selects exactly one help text.
 */
using System;
using System.Drawing;

namespace Miteza
{
	partial class Konstanten
	{
		//****************************************
		// Hilfethemen (HilfeForm); die Zahlen, die die Masken direkt übergeben:
		// 0 allgemein, 4 PC, 7 Scanner, 11 RFID, 16 Drucker, 23 Test, 0x21 Auto,
		// 0x23 neuer Prüfling, 36 Prüfer, 0x25 Kunde, 75 Kalibrierung;
		// Setup: 46 Auswahl, 48-55 Grenzwert-Seiten, 57 Datenbank, 60 neue Datenbank,
		// 61 Kunde, 62 Prüfling, 68 System, 69 Systemdaten
		//****************************************
		public const int ALLGEMEIN = 0;
		/// <summary>
		/// Topics 1 to 3 run in sequence, but the list as a whole skips 5 and 71. A new topic needs
		/// a value checked against the whole list, not just the neighbouring line.
		/// </summary>
		public const int GERAET_IN_BETRIEB = 1;
		public const int MESSUNGEN = 2;
		public const int MESSUNGEN_MANUELL = 3;
		/// <summary>
		/// AUTO is the 0x21 of the header list: 2·16 + 1 = 33.
		/// </summary>
		public const int AUTO = 33;
		public const int PRUEFABLAUF = 6;
		public const int SETUP = 46;
		public const int DATENBANK = 9;
		public const int PC = 4;
		public const int BARCODE_LESER = 7;
		public const int RFID_LESER = 11;
		public const int DRUCKER = 16;
		public const int MESSUNGEN_ALLGEMEIN = 10;
		public const int MESSUNGEN_SICHTKONTROLLE = 12;
		public const int MESSUNGEN_ANSCHLUSSTEST = 13;
		public const int MESSUNGEN_RPE_701_702 = 14;
		public const int MESSUNGEN_RISO_701_702 = 15;
		public const int MESSUNGEN_IABL_701_702 = 17;
		public const int MESSUNGEN_MANUELL_ALLGEMEIN = 23;
		public const int MESSUNGEN_RPE = 18;
		public const int MESSUNGEN_RISO = 19;
		public const int MESSUNGEN_IPE = 20;
		public const int MESSUNGEN_IBER = 21;
		public const int MESSUNGEN_IABL = 22;
		public const int MESSUNGEN_PABL = 24;
		public const int MESSUNGEN_FUNKTIONSPRUEFUNG = 25;
		public const int MESSUNGEN_KABEL = 26;
		public const int MESSUNGEN_SK_MERKER_PELV = 27;
		public const int SUCHEN = 28;
		public const int NEUEN_PRUEFLING = 35;
		public const int NEUER_PRUEFER = 36;
		public const int KUNDEN = 29;
		public const int PRUEFABLAUF_701_SK1 = 30;
		public const int PRUEFABLAUF_701_SK2 = 31;
		public const int PRUEFABLAUF_701_SK3 = 32;
		public const int PRUEFABLAUF_751_SK1 = 34;
		public const int PRUEFABLAUF_751_SK2 = 38;
		public const int GRENZWERTVORGABEN = 39;
		public const int SYSTEM = 68;
		public const int DATENBANK_SETUP = 57;
		public const int EXPERTEN_EINSTELLUNGEN = 42;
		public const int SYSTEM_DATE_TIME = 43;
		public const int SYSTEM_KALIBRIEREN = 75;
		public const int DATENBANK_INHALT = 44;
		public const int DATENBANK_NEUANLEGEN = 45;
		public const int NEUE_DATENBANK = 60;
		/// <summary>
		/// NEUER_KUNDE is the header's 0x25 Kunde (2·16 + 5 = 37) and is a different topic from
		/// KUNDEN 29.
		/// </summary>
		public const int NEUER_KUNDE = 37;
		public const int DATENBANK_BEARBEITEN = 47;
		public const int DATENBANK_KUNDE = 61;
		public const int DATENBANK_PRUEFLING = 62;
		public const int DATENBANK_EMPFEHLUNGEN = 8;
		public const int DB_SICHERN = 40;
		public const int SYSTEM_DAT = 69;
		public const int DEFAULT_WERTE = 41;
		public const int SPRACH_SETUP = 73;
		public const int PASSWORT_SETUP = 74;
		public const int GRENZWERTVORGABEN_EXPERTE = 56;
		public const int PRUEFABLAEUFE_EXPERTE = 76;
		public const int PRUEFLISTE_FIRMA = 58;
		public const int BOOT_KONTROLLER_EXPERTE = 59;
		public const int BOOT_CE_EXPERTE = 77;
		public const int SYSTEM_LOESCHEN = 78;
		public const int BARCODE_SPEZIELLE = 79;
		public const int BARCODE_BEDIENUNG = 63;
		public const int BARCODE_PROGRAMMIERUNG = 64;
		public const int RFID_SPEZIELLE = 65;
		public const int RFID_BEDIENUNG = 66;
		public const int DRUCKER_BATTERIE = 67;
		public const int DRUCKER_ROLLE_WECHSEL = 80;
		public const int DRUCKER_SPEZIELLE = 81;
		public const int DRUCKER_BEDIENUNG = 70;
		// dasselbe Thema wie NEUEN_PRUEFLING (0x23), unter dem Namen, den die Textauswahl liest
		public const int NEUANLEGEN = NEUEN_PRUEFLING;
		public const int NEUAUFNAHME = 72;
		/// <summary>
		/// The eight *_EINSTELLUNGEN values fill 48 to 55 without a gap, matching the setup limit
		/// pages named in the header.
		/// </summary>
		public const int RPE_EINSTELLUNGEN = 48;
		public const int RISO_EINSTELLUNGEN = 49;
		public const int IPE_EINSTELLUNGEN = 50;
		public const int IABL_EINSTELLUNGEN = 51;
		public const int IBER_EINSTELLUNGEN = 52;
		public const int FUNKT_EINSTELLUNGEN = 53;
		public const int PELV_EINSTELLUNGEN = 54;
		public const int KABEL_EINSTELLUNGEN = 55;
		/// <summary>
		/// COM1 holds 82, the highest topic number in the list.
		/// </summary>
		public const int COM1 = 82;

		//****************************************
		// Statusbits des Messgeräts
		//****************************************
		public const byte SK1_701 = 0x01;           // skl_status
		/// <summary>
		/// SK2_702, RISO_DIREKT and IPE_UEBERPRUEFEN are all 0x02. A test such as (status &amp;
		/// 0x02) != 0 means something different depending on which status value it is applied to,
		/// so use each mask only with the status its comment names.
		/// </summary>
		public const byte SK2_702 = 0x02;
		public const byte SK1251 = 0x04;
		/// <summary>
		/// 0x80 is bit 7, the highest bit a byte mask can test.
		/// </summary>
		public const byte USB_MESS_MODUL = 0x80;
		public const byte RISO_DIREKT = 0x02;       // riso_status (Taste Riso 2)
		public const byte RISO_2_ADAPTER = 0x04;    // riso_status (Taste Riso 3)
		public const byte IPE_UEBERPRUEFEN = 0x02;  // mess_status
		/// <summary>
		/// 0x100000 is 1 &lt;&lt; 20, beyond the range of a byte, hence the UInt64 type and the UL
		/// suffix. It cannot be combined with the byte masks above without widening them.
		/// </summary>
		public const UInt64 MESS_SK_MERKER_SK1_PELV = 0x100000UL;  // Prüfablauf PELV

		// Tabelle Benutzer steht in der festen Prüfablauf-Datenbank
		public static string DB_Benutzer_Path { get { return DB_PruefablaufFest; } }

		/// <summary>
		/// Color values cannot be const, so these are writable static fields that any code can
		/// change at run time.
		/// </summary>
		public static Color GastButtonStartColor = Color.White;
		public static Color GastButtonEndColor = Color.DimGray;
	}
}
