/*
 * Runs a firmware update from a dialog. The constructor only enables a timer, and the first tick
 * does the work: it asks the user to confirm, then calls Flash_MessContr. Flash_MessContr picks a
 * firmware file by the version the device reports, writes a start entry to two log files and sends
 * command 125. It then sends the file line by line through Flash_SendeString, which repeats each
 * line until the port acknowledges it. The outcome is reported through DialogResult, and the
 * port's FlashFlag is true while lines are being sent.
 */
using System;
using System.IO;
using System.Text;
using System.Windows.Forms;
using System.Drawing.Imaging;
using System.Threading;

namespace Miteza
{
	public partial class ControllerProgForm : Form
	{
		public ControllerProgForm()
		{
			InitializeComponent();

			this.Text = Program.Texte.GetString("flash_frm_str");
			this.Width = 320;
			this.Height = 240;
			transparentLabel_progressbar.Text = Program.Texte.GetString("flash_frm_str_label_progressbar");
			transparentLabel_warnung.Text = Program.Texte.GetString("flash_frm_str_label_warnung");
			transparentLabel_warnung.Visible = false;
			ProgStart_progressBar.Minimum = 1;
			ProgStart_progressBar.Maximum = 2600;
			ProgStart_progressBar.Value = 1;
			ProgStart_progressBar.Visible = true;
			// Deferring the work to the first tick lets the constructor return and the form appear
			// before the confirmation dialog and the blocking update start.
			flash_timer.Enabled = true;
		}

		~ControllerProgForm()
		{
			this.Dispose();
		}

		private void ControllerProgForm_Activated(object sender, EventArgs e)
		{
		}

		private void flash_timer_Tick(object sender, EventArgs e)
		{
			// Turned off first so the update runs once; the dialogs and DoEvents calls below
			// process messages, and an enabled timer could tick again in the middle.
			flash_timer.Enabled = false;
			if (MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_35"), Program.Texte.GetString("msg_str_caption_2"), MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
			{
				transparentLabel_warnung.Visible = true;
				// Lets the warning label paint before the long, blocking update begins.
				Application.DoEvents();
				if (Flash_MessContr())
				{
					transparentLabel_warnung.Visible = false;
					MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_40"), Program.Texte.GetString("msg_str_caption_1"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1);
					Application.DoEvents();
				}
				else
				{
					MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_41"), Program.Texte.GetString("msg_str_caption_1"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1);
					// Success sets DialogResult to OK inside Flash_MessContr; both failure paths
					// here set Abort instead.
					this.DialogResult = DialogResult.Abort;
				}
				// Reset whatever the outcome, because the send loop sets it to true.
				MainForm.myMessPort.FlashFlag = false;
			}
			else
			{
				this.DialogResult = DialogResult.Abort;
			}
		}

		/// <summary>
		/// Returns true only when every line and the closing line were acknowledged. Any exception
		/// is caught, shown as msg_str_64, and gives false.
		/// </summary>
		private bool Flash_MessContr()
		{
			bool retval = false;
			bool error_flag_con = false;
			string sendestring;
			string s = null;
			string sciLog = (Konstanten.Log_FileName + Konstanten.Log_Ext);

			try
			{
				MainForm.RefreshWatchDog();
				if (Directory.Exists(Konstanten.LW_StorageCard))
				{
					// Path.HasExtension looks only at the string, not at whether a file exists.
					if (Path.HasExtension(Konstanten.HEX_Path + Konstanten.HEX_Ext))
					{
						// Below 2.0 the _1 files are used, otherwise the _2 files, and the plain
						// file wins over the TN one. If neither exists, s stays null and
						// msg_str_64 is shown.
						if (MainForm.ReadFirmwareVersion() < 2.0)
						{
							if (File.Exists(Konstanten.HEX_File_1))
							{
								s = Path.GetFileName(Konstanten.HEX_File_1);
							}
							else if (File.Exists(Konstanten.HEX_File_TN_1))
							{
								s = Path.GetFileName(Konstanten.HEX_File_TN_1);
							}
						}
						else
						{
							if (File.Exists(Konstanten.HEX_File_2))
							{
								s = Path.GetFileName(Konstanten.HEX_File_2);
							}
							else if (File.Exists(Konstanten.HEX_File_TN_2))
							{
								s = Path.GetFileName(Konstanten.HEX_File_TN_2);
							}
						}
						if (s != null)
						{
                            string stringLog = "Update " + s + "\r\nStart " + DateTime.Now.ToString() + "\r\n";
							// Each of the two logs is created if missing and appended to
							// otherwise; errors while creating one are ignored.
							if (!File.Exists(Konstanten.AppPathName + sciLog))
							{
								try
								{
									StreamWriter MyFile = File.CreateText(Konstanten.AppPathName + sciLog);
									MyFile.Write(stringLog);
									MyFile.Close();
								}
								catch (Exception)
								{
								}
							}
							else
							{
								MainForm.myTextDatei.Append(Konstanten.AppPathName + sciLog, stringLog);
							}
							if (!File.Exists(Konstanten.HEX_Path + sciLog))
							{
								try
								{
									StreamWriter MyFile = File.CreateText(Konstanten.HEX_Path + sciLog);
									MyFile.Write(stringLog);
									MyFile.Close();
								}
								catch (Exception)
								{
								}
							}
							else
							{
								MainForm.myTextDatei.Append(Konstanten.HEX_Path + sciLog, stringLog);
							}
							// Command 125 goes out before any data, followed by a fixed 2-second
							// pause.
							MainForm.myMessPort.SendComand(125);
							System.Threading.Thread.Sleep(2000);
							// Each pass sends the whole file from its first line; a new pass
							// starts only after an error and a Yes from the user.
							do
							{
								using (StreamReader MyFile = new StreamReader(Konstanten.HEX_Path + s))
								{
									MainForm.myMessPort.FlashFlag = true;
									// The maximum is the file's byte length, but the bar advances
									// by line length without line endings. A 1000-byte file of 10
									// lines of 98 characters plus CRLF advances it by 980.
									ProgStart_progressBar.Maximum = (int)MyFile.BaseStream.Length;
									ProgStart_progressBar.Value = 1;
									error_flag_con = false;
									while (MyFile.Peek() >= 0 && !error_flag_con)
									{
										MainForm.RefreshWatchDog();
										sendestring = MyFile.ReadLine();
										IncProgressBar(sendestring.Length);
										// ReadLine strips the line ending, so CRLF is put back
										// before sending.
										sendestring += "\r\n";
										if (!Flash_SendeString(sendestring))
										{
											error_flag_con = true;
											break;
										}
									}
									MyFile.Close();
								}
								if (!error_flag_con)
								{
									// Sent only after every file line has been acknowledged.
									sendestring = ":00000004FC\r\n";
									if (Flash_SendeString(sendestring))
									{
										this.DialogResult = DialogResult.OK;
										retval = true;
										s = "Ende " + DateTime.Now.ToString() + "\r\n";
										if (File.Exists(Konstanten.AppPathName + sciLog))
										{
											MainForm.myTextDatei.Append(Konstanten.AppPathName + sciLog, s);
										}
										if (File.Exists(Konstanten.HEX_Path + sciLog))
										{
											MainForm.myTextDatei.Append(Konstanten.HEX_Path + sciLog, s);
										}
										// warten bis, Controller "gewechselt" hat ca. 5 Sekunden!
										System.Threading.Thread.Sleep(5000);
										// Leaves the do-while once the update has succeeded.
										break;
									}
									else
									{
										error_flag_con = true;
									}
								}
								if (error_flag_con)
								{
									// No ends the attempts and returns false; Yes starts the file
									// over.
									if (MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_68"), Program.Texte.GetString("msg_str_caption_2"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.No)
									{
										break;
									}
								}
							} while (error_flag_con);
						}
						else
						{
							MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_64"), Program.Texte.GetString("msg_str_caption_1"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1);
						}
					}
				}
				else
				{
					MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_17"), Program.Texte.GetString("msg_str_caption_3"), MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1);
				}
			}
			catch (Exception)
			{
				MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_64"), Program.Texte.GetString("msg_str_caption_1"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1);
			}
			return retval;
		}

		/// <summary>
		/// Writes the line, then checks for an acknowledgement up to 10 times and writes again
		/// after each failed check. If every check fails, the line is written 11 times and the last
		/// write is never checked.
		/// </summary>
		private bool Flash_SendeString(string str)
		{
			bool ret_flag = false;
			MainForm.myMessPort.WriteString(str);
			for (byte i = 10; i > 0; i--)
			{
				Application.DoEvents();
				if (MainForm.myMessPort.Flash_OK())
				{
					ret_flag = true;
					break;
				}
				MainForm.myMessPort.WriteString(str);
			}
			return ret_flag;
		}

		public void IncProgressBar(int pos)
		{
			// Once Value reaches Maximum, further calls change nothing.
			if (ProgStart_progressBar.Value < ProgStart_progressBar.Maximum)
			{
				ProgStart_progressBar.Value += pos;
			}
		}

	}
}
