/*
 * Sends printer commands as strings through MainForm.myDruckerPort, one WriteString call per
 * command. WriteString translates German umlauts, ß and Ω into single-byte printer codes before
 * sending the text. The other methods send fixed control sequences, some carrying a numeric
 * parameter as one character. Several methods send nothing.
 */
using System;

namespace Miteza
{
	/// <summary>
	/// Drucker Ansteuerung AP 1300
	/// </summary>
	public class DruckerAP1300
	{
		public void Init()
		{
			//Initialiserung des Druckers
			MainForm.myDruckerPort.WriteString("\x1B@");
			MainForm.myDruckerPort.WriteString("\x1BX"+Convert.ToChar(4)+"9600,N,8,1");
			MainForm.myDruckerPort.WriteString("\x1BX"+"\x0B\xB4"+"\x00");
		}

		/// <summary>
		/// Druckerstatus
		/// </summary>
		public void GetStatus()
		{
			MainForm.myDruckerPort.WriteString("\x1D\x05");
		}

		/// <summary>
		/// Fragt den Druckerstatus an und bedient den Watchdog.
		/// </summary>
		public bool WaitBusy()
		{
			// Sends the same status request as GetStatus and refreshes the watchdog; no reply is
			// read and false is returned.
			MainForm.myDruckerPort.WriteString("\x1D\x05");
			MainForm.RefreshWatchDog();
			return false ;
		}


		public void WriteString(string text)
	    {
			//Zeichen Übersetzen
			string lasText = text.Replace('Ä','\x8E');
			// No replacement target equals a later source character, so the order of these calls
			// does not matter; all other characters pass through unchanged.
			lasText = lasText.Replace('ä','\x84');
			lasText = lasText.Replace('Ö','\x99');
			lasText = lasText.Replace('ö','\x94');
			lasText = lasText.Replace('Ü','\x9A');
			lasText = lasText.Replace('ü','\x81');
			lasText = lasText.Replace('ß','\xE1');
			lasText = lasText.Replace('Ω','\xEA');

			MainForm.myDruckerPort.WriteString(lasText);
		}


		public void SetCharGermany()
		{
		}

		public void SetHorizTab(int pos)
		{
			// pos is sent as a single character code, so Convert.ToChar throws OverflowException
			// for a negative pos; the tab character that follows moves printing to the new stop.
			MainForm.myDruckerPort.WriteString("\x1B"+"D"+Convert.ToChar(pos)+"\x00" );
			MainForm.myDruckerPort.WriteString("\x09");
		}

		public void SetLeft()
		{
			MainForm.myDruckerPort.WriteString("\x1B"+"D"+Convert.ToChar(0)+"\x00" );
			MainForm.myDruckerPort.WriteString("\x09");
		}

		public void SetCenter()
		{
		}

		public void SetRight()
		{
		}

		public void SetNormalMode()
		{
			MainForm.myDruckerPort.WriteString("\x1B"+"!"+"\x00");
		}

		public void SetHeightMode()
		{
			MainForm.myDruckerPort.WriteString("\x1B"+"!"+"\x10");
		}

		public void SetNotUnderline()
		{
			MainForm.myDruckerPort.WriteString("\x1B"+"-"+Convert.ToChar(0));
		}

		public void SetUnderline()
		{
			MainForm.myDruckerPort.WriteString("\x1B"+"-"+Convert.ToChar(2));
		}

		public void BarCode(string str)
		{
			// Three setup commands with parameters 100, 2 and 2 come before the data, and a zero
			// character follows the data; SetLeft then resets the tab stop to 0.
			MainForm.myDruckerPort.WriteString("\x1D"+"h"+Convert.ToChar(100));
			MainForm.myDruckerPort.WriteString("\x1D"+"w"+Convert.ToChar(2));
			MainForm.myDruckerPort.WriteString("\x1D"+"H"+Convert.ToChar(2));
			SetCenter();
			MainForm.myDruckerPort.WriteString("\x1D"+"k"+Convert.ToChar(4)+str+"\x00");
			SetLeft();
		}
	}
}
