/*
 * Drives a serial link on COM3 to a measuring device. Outgoing frames carry an id byte, a
 * big-endian payload length, the payload and a 16-bit sum. OnSerialDataReceived rebuilds incoming
 * bytes into the same layout, checks them and hands them to MessGeraete_Handler_Parse, which
 * stores them in MainForm.myDaten. All protocol state lives in the static mySerDatMessPort, which
 * the send methods, the serial event thread and the EmpfTimer callback all share. Each send keeps
 * its frame in t_buf and arms a one-second timer, whose tick reopens the port and resends, so one
 * SendMessPortDat call makes at most three transmissions. Callers clear acknowledgement bits with
 * ClrNachrOK and poll the bits the parser then sets with SetNachrOK; a flash mode replaces the
 * framing with a two-byte answer read by Flash_OK.
 */
using System;
using System.Threading;
using System.IO;
using System.IO.Ports;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using Microsoft.Win32;
using System.Data.SqlServerCe;


namespace Miteza
{
 /// <summary>
 /// Owns one serial port and one reply timer; the finalizer and IDisposable both release them
 /// through the same Dispose.
 /// </summary>
 public class SeriellerMessPort : IDisposable
 {
  /// <summary>
  /// Set once the timer and port have been released, so any later Dispose call does nothing.
  /// </summary>
  private bool disposed = false;
  /// <summary>
  /// Static, so every instance shares these buffers, flags and acknowledgement bits, while the port
  /// and timer below belong to each instance.
  /// </summary>
  static SerDatMessPort mySerDatMessPort;
  /// <summary>
  /// Null until CreateMessPort succeeds and again after SerMessPortDispose; IsOpen, OpenMessPort
  /// and CloseMessPort check for null.
  /// </summary>
  private System.IO.Ports.SerialPort SerMessPort = null;
  /// <summary>
  /// Reply watchdog, created disarmed in CreateMessPort, armed by each write and stopped by its own
  /// tick or by a finished frame.
  /// </summary>
  private System.Threading.Timer EmpfTimer = null;

  //neuen Treiber aktivieren 
  [DllImport("coredll.dll")]
  static extern uint GetLastError();

  /// <summary>
  /// Windows CE debug output; OpenMessPort reports open failures only through this.
  /// </summary>
  [DllImport("coredll.dll", CharSet = CharSet.Auto)]
  public static extern void OutputDebugString(String message);

  /// <summary>
  /// Loads the driver registered under the given registry key; the constructor calls it after
  /// pointing the key at the alternative DLL.
  /// </summary>
  [DllImport("Coredll.dll", SetLastError = true)]
  public static extern IntPtr ActivateDevice(string lpszDevKey, uint dwClientInfo);
  /// <summary>
  /// Serialises the Send* record methods, Flash_OK, IsOpen and the acknowledgement word; Flash_OK
  /// holds it while polling, so IsOpen and SetNachrOK wait until it returns.
  /// </summary>
  private object thisLock = new object();

  public SeriellerMessPort()
  {
   // An exception anywhere here skips everything after it, including CreateMessPort, and leaves
   // SerMessPort null. One example is OpenSubKey returning null for a missing key.
   try
   {
    // Flags is written as 0 before ActivateDevice loads the DLL named in the key, then written as
    // 4 afterwards.
    if (System.IO.File.Exists(Konstanten.LW_FFSDISK + "pm6_serial.dll"))
    {
     uint devid = 0;
     RegistryKey key = Registry.LocalMachine.OpenSubKey("\\drivers\\builtin\\serial1", true);
     key.SetValue("DLL", "pm6_serial.dll"); //pm6_serial.dll
     key.SetValue("Flags", 0);
     ActivateDevice("\\drivers\\builtin\\serial1", devid); //pm6_serial.dll
     key.SetValue("Flags", 4);
    }
    //nur für den Splash !!!
    Program.frmSplash.IncProgressBar();
    CreateMessPort();
   }
   catch (Exception)
   { }
  }

  ~SeriellerMessPort()
  {
   // Runs the same release path as an explicit Dispose; the disposed flag keeps it from running
   // twice.
   Dispose();
  }

  //IDispose
  public void Dispose()
  {
   if (!this.disposed)
   {
    try
    {
     // Release unmanaged resources here.
     if (EmpfTimer != null)
     {
      // Disarms the timer before it is disposed, so no new OnEmpfTimerTick starts while the port
      // is being torn down.
      EmpfTimer.Change(Timeout.Infinite, Timeout.Infinite);
      System.Threading.Thread.Sleep(250);
      EmpfTimer.Dispose();
      EmpfTimer = null;
     }
     SerMessPortDispose();
     this.disposed = true;
    }
    finally
    {
    }
   }
  }

  /// <summary>
  /// Closes and disposes the port and nulls the field, swallowing errors. A later CreateMessPort
  /// can then build a fresh port, because it acts only when the field is null.
  /// </summary>
  public void SerMessPortDispose()
  {
   try
   {
    if (SerMessPort != null)
    {
     CloseMessPort();
     SerMessPort.Dispose();
     SerMessPort = null;
    }
   }
   catch (Exception)
   { }
  }


  private void StartEmpfTimer()
  {
   // Clearing r_timeout here keeps a timeout from an earlier exchange from counting against the
   // new request.
   mySerDatMessPort.r_timeout = false;
   // First tick after 1000 ms. The period is also 1000 ms, but OnEmpfTimerTick stops the timer
   // first, so each arming yields one tick.
   EmpfTimer.Change(1000, 1000); //Tmeout 1s
  }

  private void StopEmpfTimer()
  {
   EmpfTimer.Change(Timeout.Infinite, Timeout.Infinite);
  }

  /// <summary>
  /// Runs on the serial port's event thread and rebuilds frames byte by byte in r_buf. r_index is
  /// the write position and r_message_len the expected total length.
  /// </summary>
  private void OnSerialDataReceived(object sender, SerialDataReceivedEventArgs e)
  {
#pragma warning disable CFA0053 // eine von Clodeanalyse nicht erkennbare Fehlermeldung!
#pragma warning disable CFA0054 // eine von Clodeanalyse nicht erkennbare Fehlermeldung!
   try
   {
    // unchecked lets the running sum and the length arithmetic wrap instead of throwing.
    unchecked
    {
     byte rc;
     int bytes = SerMessPort.BytesToRead;
     for (int i = 0; i < bytes; i++)
     {
      // A new frame starts after a finished frame or after InitMessPort. 523 is only a provisional
      // length until both length bytes have arrived.
      if (mySerDatMessPort.r_start == false)
      {
       mySerDatMessPort.r_start = true;
       mySerDatMessPort.r_index = 0;
       mySerDatMessPort.r_message_len = 523;
       mySerDatMessPort.check_sum = 0;
      }
      rc = (byte)SerMessPort.ReadByte();
      // In flash mode the device answers with two bytes and no framing, and the second byte marks
      // the answer ready for Flash_OK.
      if (mySerDatMessPort.flash_flag)
      {
       mySerDatMessPort.r_buf[mySerDatMessPort.r_index++] = rc;
       if (mySerDatMessPort.r_index >= 2)
       {
        StopEmpfTimer();
        mySerDatMessPort.r_ready = true;
        mySerDatMessPort.r_start = false;
       }
      }
      else
      {
       // Frame layout: byte 0 is the message id, bytes 1 and 2 are the payload length high and
       // low, then come the payload and the 16-bit sum high and low.
       mySerDatMessPort.r_buf[mySerDatMessPort.r_index] = rc;
       if (mySerDatMessPort.r_index == 1)
       {
        mySerDatMessPort.r_message_len = (short)((int)rc * 256);
       }
       else
       {
        if (mySerDatMessPort.r_index == 2)
        {
         // Adds 3 header bytes and 2 checksum bytes; length bytes 0x00 and 0x04 give 0*256 + 4 + 5
         // = 9 bytes in all.
         mySerDatMessPort.r_message_len += (short)(rc + 3 + 2);
        }
       }
       // Sums every byte except the last two, so the received checksum stays out of check_sum; in
       // a 9-byte frame, indices 0 to 6 are summed.
       if (mySerDatMessPort.r_index++ < mySerDatMessPort.r_message_len - 2)
       {
        mySerDatMessPort.check_sum += rc;
       }
       // The index > 2 guard keeps the provisional lengths from ending the frame early, and 523
       // caps a runaway frame. With length 9, the byte at index 8 raises r_index to 9 and closes
       // the frame.
       if ((mySerDatMessPort.r_index > 2 && mySerDatMessPort.r_index >= mySerDatMessPort.r_message_len) || mySerDatMessPort.r_index > 523)
       {
        mySerDatMessPort.r_start = false;
        StopEmpfTimer();
        // Any bytes still in the driver buffers after the frame are dropped.
        SerMessPort.DiscardInBuffer();
        SerMessPort.DiscardOutBuffer();
        // Clearing anz_svers stops timer resends for this request whenever a frame finishes,
        // whether or not its checksum passes.
        mySerDatMessPort.anz_svers = 0;
        // Subtracts the sum that was sent, taken from the last two bytes; zero means the computed
        // and received sums agree.
        mySerDatMessPort.check_sum -= (short)((int)mySerDatMessPort.r_buf[mySerDatMessPort.r_index - 2] * 256 + (int)mySerDatMessPort.r_buf[mySerDatMessPort.r_index - 1]);
        // The reply must repeat the id byte of the request held in t_buf. Otherwise it is dropped
        // and r_ready stays false.
        if (mySerDatMessPort.check_sum == 0 && mySerDatMessPort.t_buf[0] == mySerDatMessPort.r_buf[0])
        {
         mySerDatMessPort.r_ready = true;
         MessGeraete_Handler_Parse();
        }
       }
      }
     }
    }
   }
   catch (Exception)
   {
    // Any exception while reading reopens the port and resets the receive state through
    // InitMessPort.
    InitMessPort();
   }
#pragma warning restore CFA0053 // eine von Clodeanalyse nicht erkennbare Fehlermeldung!
#pragma warning restore CFA0054 // eine von Clodeanalyse nicht erkennbare Fehlermeldung!
  }

  private void OnSerialPinChanged(object sender, SerialPinChangedEventArgs e)
  {
   try
   {
    SerialPinChange SerialPinChange1 = e.EventType;
#pragma warning disable CFA0053 // eine von Clodeanalyse nicht erkennbare Fehlermeldung!
#pragma warning disable CFA0054 // eine von Clodeanalyse nicht erkennbare Fehlermeldung!
    // Every case is empty, so a pin change reaches InitMessPort only if reading the event throws.
    switch (SerialPinChange1)
    {
     case SerialPinChange.CDChanged:
      break;
     case SerialPinChange.CtsChanged:
      break;
     case SerialPinChange.DsrChanged:
      break;
     case SerialPinChange.Break:
      break;
    }
#pragma warning restore CFA0053 // eine von Clodeanalyse nicht erkennbare Fehlermeldung!
#pragma warning restore CFA0054 // eine von Clodeanalyse nicht erkennbare Fehlermeldung!
   }
   catch (Exception)
   {
    InitMessPort();
   }
  }

  private void OnSerialErrorReceived(object sender, SerialErrorReceivedEventArgs e)
  {
   try
   {
    try
    {
     SerialError SerialError1 = e.EventType;
#pragma warning disable CFA0053 // eine von Clodeanalyse nicht erkennbare Fehlermeldung!
#pragma warning disable CFA0054 // eine von Clodeanalyse nicht erkennbare Fehlermeldung!
     switch (SerialError1)
     {
      case System.IO.Ports.SerialError.Frame:
       break;
      case System.IO.Ports.SerialError.Overrun:
       break;
      case System.IO.Ports.SerialError.RXOver:
       break;
      case System.IO.Ports.SerialError.RXParity:
       break;
     }
#pragma warning restore CFA0053 // eine von Clodeanalyse nicht erkennbare Fehlermeldung!
#pragma warning restore CFA0054 // eine von Clodeanalyse nicht erkennbare Fehlermeldung!
    }
    catch (Exception)
    { }
   }
   finally
   {
    // Reopens the port after every error event, whatever its type, and drops any half-received
    // frame because InitMessPort clears r_start.
    InitMessPort();
   }
  }

  /// <summary>
  /// Runs on a thread-pool thread when no finished frame (in flash mode, no second byte) follows a
  /// write within one second.
  /// </summary>
  private void OnEmpfTimerTick(Object sender)
  {
   try
   {
    StopEmpfTimer();
    if (mySerDatMessPort.flash_flag == false)
    {
     // Reopening first drops the half-received frame; InitMessPort leaves anz_svers alone, so the
     // resend count carries over.
     InitMessPort();
     if (mySerDatMessPort.anz_svers > 0)
     {
      // Rebuilds the frame length from the stored header: 0x00,0x04 gives 4 + 5 = 9. WriteBuffer
      // then lowers anz_svers, so the 3 set by SendMessPortDat allows two resends after the first
      // transmission.
      int laenge = mySerDatMessPort.t_buf[1] * 256;
      laenge += mySerDatMessPort.t_buf[2];
      WriteBuffer(mySerDatMessPort.t_buf, 0, laenge + 3 + 2);
     }
     else
     {
      // With no resends left, r_timeout is raised for this request.
      mySerDatMessPort.r_timeout = true;
     }
    }
    else
    {
     // In flash mode there is no resend. The port is just reset, and r_timeout is raised.
     InitMessPort();
     mySerDatMessPort.r_timeout = true;
    }
   }
   catch (Exception)
   {
    InitMessPort();
   }
  }

  public bool NotBusySend()
  {
   // True only when no transmission is in progress (t_ready) and no received frame is waiting to
   // be parsed (r_ready).
   if (!mySerDatMessPort.t_ready && !mySerDatMessPort.r_ready)
   {
    return true;
   }
   else
   {
    return false;
   }
  }

  /// <summary>
  /// The receive handler sets r_ready; the parser, Flash_OK and WriteString clear it.
  /// </summary>
  public bool R_Ready
  {
   get
   {
    return (mySerDatMessPort.r_ready);
   }
   set
   {
    if (mySerDatMessPort.r_ready != value)
    {
     mySerDatMessPort.r_ready = value;
    }
   }
  }

  /// <summary>
  /// Switches OnSerialDataReceived between framed replies and two-byte flash answers, and changes
  /// what OnEmpfTimerTick does on a timeout.
  /// </summary>
  public bool FlashFlag
  {
   get
   {
    return (mySerDatMessPort.flash_flag);
   }
   set
   {
    if (mySerDatMessPort.flash_flag != value)
    {
     mySerDatMessPort.flash_flag = value;
    }
   }
  }

  /// <summary>
  /// Holds thisLock and polls every 5 ms until the flash answer arrives or the timer raises
  /// r_timeout. It returns true only for the bytes 'O','K' and clears r_ready on both paths.
  /// </summary>
  public bool Flash_OK()
  {
   lock (thisLock)
   {
    while (!mySerDatMessPort.r_ready && !mySerDatMessPort.r_timeout)
    {
     Thread.Sleep(5);
    }
    if (mySerDatMessPort.r_ready && mySerDatMessPort.r_buf[0] == 'O' && mySerDatMessPort.r_buf[1] == 'K')
    {
     mySerDatMessPort.r_ready = false;
     return (true);
    }
    mySerDatMessPort.r_ready = false;
    return (false);
   }
  }

  /// <summary>
  /// Spins without sleeping for up to 0.5 s (20 × 250000 ticks of 100 ns) until no ReadDaten
  /// exchange is busy and no transmission is in progress.
  /// </summary>
  public bool WaitBusyReadDaten()
  {
   long LastCycle;
   LastCycle = DateTime.Now.Ticks + (20L * 250000L);
   do
   {
    if (!mySerDatMessPort.busy && !mySerDatMessPort.t_ready)
    {
     return (true);
    }
   } while (LastCycle > (DateTime.Now.Ticks));
   return (false);
  }

  /// <summary>
  /// Polls every 50 ms for up to 0.5 s until neither a transmission nor an unparsed reply is
  /// pending. On timeout it logs when MainForm.testlauf is set and returns false.
  /// </summary>
  public bool WaitBusy()
  {
   long LastCycle;
   LastCycle = DateTime.Now.Ticks + (20L * 250000L);
   do
   {
    Thread.Sleep(50);
    if (!mySerDatMessPort.t_ready && !mySerDatMessPort.r_ready)
    {
     return (true);
    }
   } while (LastCycle > (DateTime.Now.Ticks));
   if (MainForm.testlauf)
   {
    MainForm.Log("Routine WaitBusy");
   }
   return (false);
  }

  /// <summary>
  /// Spins for up to 0.5 s, then reports whether a received frame is waiting, reading r_ready once
  /// more after the loop.
  /// </summary>
  public bool Wait_R_Ready()
  {
   long LastCycle;
   LastCycle = DateTime.Now.Ticks + (20L * 250000L);
   do
   {
    if (mySerDatMessPort.r_ready)
    {
     break;
    }
   } while (LastCycle > (DateTime.Now.Ticks));
   return (mySerDatMessPort.r_ready);
  }


  /// <summary>
  /// r_timeout is cleared and one resend used up before writing, and t_ready is cleared once the
  /// bytes are out. The watchdog starts only after a successful write; on an exception InitMessPort
  /// resets the flags instead.
  /// </summary>
  private void WriteBuffer(byte[] buffer, int offset, int count)
  {
   try
   {
    mySerDatMessPort.r_timeout = false;
    if (mySerDatMessPort.anz_svers > 0)
    {
     mySerDatMessPort.anz_svers--;
    }
    SerMessPort.Write(buffer, offset, count);
    mySerDatMessPort.t_ready = false;
    StartEmpfTimer();
   }
   catch (Exception)
   {
    InitMessPort();
   }
  }

  /// <summary>
  /// Unframed text path with no resend count. It arms the timer and clears r_ready before writing,
  /// so a fast answer's ready flag is not wiped out afterwards.
  /// </summary>
  public void WriteString(String text)
  {
   StartEmpfTimer();
   mySerDatMessPort.r_ready = false;
   SerMessPort.WriteLine(text);
  }

  private void MessGeraete_Handler_Parse()
  {
   // Called from the receive handler once a frame has passed the checksum and id checks. The id in
   // r_buf[0] picks the record type. The matching MainForm.myDaten method decodes the payload from
   // offset 3, the record is stored, and a bit is set through SetNachrOK.
   if (mySerDatMessPort.r_ready)
   {
    switch (mySerDatMessPort.r_buf[0])
    {
     case 16:
       {
        GerVersDat bDaten = new GerVersDat();
        MainForm.myDaten.WriteGerVersDat(ref mySerDatMessPort.r_buf, 3, ref bDaten, true);
        MainForm.myDaten.SetGerVersDat(bDaten);
        SetNachrOK(262144);
        break;
       }
     case 1:
       {
        SteuerDat bDaten = new SteuerDat();
        MainForm.myDaten.WriteSteuerDat(ref mySerDatMessPort.r_buf, 3, ref bDaten, true);
        MainForm.myDaten.SetSteuerDat(bDaten);
        SetNachrOK(Daten.NACH_0_STEUER);
        break;
       }
     case 2:
       {
        MwDat bDaten = new MwDat();
        MainForm.myDaten.WriteMwDat(ref mySerDatMessPort.r_buf, 3, ref bDaten, true);
        MainForm.myDaten.SetMwDat(bDaten);
        SetNachrOK(Daten.NACH_13_MW);
        break;
       }
     case 3:
       {
        RSLMwDat bDaten = new RSLMwDat();
        MainForm.myDaten.WriteRSLMwDat(ref mySerDatMessPort.r_buf, 3, ref bDaten, true);
        MainForm.myDaten.SetRSLMwDat(bDaten);
        SetNachrOK(Daten.NACH_1_RSL);
        break;
       }
     case 4:
       {
        RIsoMwDat bDaten = new RIsoMwDat();
        MainForm.myDaten.WriteRIsoMwDat(ref mySerDatMessPort.r_buf, 3, ref bDaten, true);
        MainForm.myDaten.SetRIsoMwDat(bDaten);
        SetNachrOK(Daten.NACH_2_RISO);
        break;
       }
     case 5:
       {
        IEAMwDat bDaten = new IEAMwDat();
        MainForm.myDaten.WriteIEAMwDat(ref mySerDatMessPort.r_buf, 3, ref bDaten, true);
        MainForm.myDaten.SetIEAMwDat(bDaten);
        SetNachrOK(Daten.NACH_3_IEA);
        break;
       }
     case 6:
       {
        IABLMwDat bDaten = new IABLMwDat();
        MainForm.myDaten.WriteIABLMwDat(ref mySerDatMessPort.r_buf, 3, ref bDaten, true);
        MainForm.myDaten.SetIABLMwDat(bDaten);
        SetNachrOK(Daten.NACH_4_IABL);
        break;
       }
     case 7:
       {
        IBMwDat bDaten = new IBMwDat();
        MainForm.myDaten.WriteIBMwDat(ref mySerDatMessPort.r_buf, 3, ref bDaten, true);
        MainForm.myDaten.SetIBMwDat(bDaten);
        SetNachrOK(Daten.NACH_5_IB);
        break;
       }
     case 8:
       {
        FunktMwDat bDaten = new FunktMwDat();
        MainForm.myDaten.WriteFunktMwDat(ref mySerDatMessPort.r_buf, 3, ref bDaten, true);
        MainForm.myDaten.SetFunktMwDat(bDaten);
        SetNachrOK(Daten.NACH_6_FUNKT);
        break;
       }
     case 9:
       {
        PelvMwDat bDaten = new PelvMwDat();
        MainForm.myDaten.WritePelvMwDat(ref mySerDatMessPort.r_buf, 3, ref bDaten, true);
        MainForm.myDaten.SetPelvMwDat(bDaten);
        SetNachrOK(Daten.NACH_7_PELV);
        break;
       }
     case 10:
       {
        KabelMwDat bDaten = new KabelMwDat();
        MainForm.myDaten.WriteKabelMwDat(ref mySerDatMessPort.r_buf, 3, ref bDaten, true);
        MainForm.myDaten.SetKabelMwDat(bDaten);
        SetNachrOK(Daten.NACH_8_KABEL);
        break;
       }
     case 11:
       {
        DurchGangMwDat bDaten = new DurchGangMwDat();
        MainForm.myDaten.WriteDurchGangMwDat(ref mySerDatMessPort.r_buf, 3, ref bDaten, true);
        MainForm.myDaten.SetDurchGangMwDat(bDaten);
        SetNachrOK(Daten.NACH_9_DURCH);
        break;
       }

     case 12:
       {
        ShortLN_PEMwDat bDaten = new ShortLN_PEMwDat();
        MainForm.myDaten.WriteShortLN_PEMwDat(ref mySerDatMessPort.r_buf, 3, ref bDaten, true);
        MainForm.myDaten.SetShortLN_PEMwDat(bDaten);
        SetNachrOK(Daten.NACH_10_SHORTLN_PE);
        break;
       }

     case 13:
       {
        Spg_PE_Netz_MwDat bDaten = new Spg_PE_Netz_MwDat();
        MainForm.myDaten.WriteSpgPE_NetzMwDat(ref mySerDatMessPort.r_buf, 3, ref bDaten, true);
        MainForm.myDaten.SetSpgPE_NetzMwDat(bDaten);
        SetNachrOK(Daten.NACH_17_SPG_PE);
        break;
       }

     case 15:
       {
        GwDat bDaten = new GwDat();
        MainForm.myDaten.WriteGwDat(ref mySerDatMessPort.r_buf, 3, ref bDaten, true);
        MainForm.myDaten.SetGwDat(bDaten);
        SetNachrOK(Daten.NACH_14_GW);
        break;
       }

     case 31:
       {
        GwDat bDaten = new GwDat();
        MainForm.myDaten.WriteDefaultGwDat(ref mySerDatMessPort.r_buf, 3, ref bDaten, true);
        MainForm.myDaten.SetDefaultGwDat(bDaten);
        SetNachrOK(Daten.NACH_15_GW);
        break;
       }
     // Several limit-value records share NACH_14_GW, so a caller waiting on that mask cannot tell
     // which of them arrived.
     case 19:
       {
        RSLGwDat bDaten = new RSLGwDat();
        MainForm.myDaten.WriteRSLGwDat(ref mySerDatMessPort.r_buf, 3, ref bDaten, true);
        MainForm.myDaten.SetRSLGwDat(bDaten);
        SetNachrOK(Daten.NACH_14_GW);
        break;
       }
     case 20:
       {
        RIsoGwDat bDaten = new RIsoGwDat();
        MainForm.myDaten.WriteRIsoGwDat(ref mySerDatMessPort.r_buf, 3, ref bDaten, true);
        MainForm.myDaten.SetRIsoGwDat(bDaten);
        SetNachrOK(Daten.NACH_14_GW);
        break;
       }
     case 21:
       {
        IEAGwDat bDaten = new IEAGwDat();
        MainForm.myDaten.WriteIEAGwDat(ref mySerDatMessPort.r_buf, 3, ref bDaten, true);
        MainForm.myDaten.SetIEAGwDat(bDaten);
        SetNachrOK(Daten.NACH_14_GW);
        break;
       }
     case 22:
       {
        IABLGwDat bDaten = new IABLGwDat();
        MainForm.myDaten.WriteIABLGwDat(ref mySerDatMessPort.r_buf, 3, ref bDaten, true);
        MainForm.myDaten.SetIABLGwDat(bDaten);
        SetNachrOK(Daten.NACH_14_GW);
        break;
       }
     case 23:
       {
        IBGwDat bDaten = new IBGwDat();
        MainForm.myDaten.WriteIBGwDat(ref mySerDatMessPort.r_buf, 3, ref bDaten, true);
        MainForm.myDaten.SetIBGwDat(bDaten);
        SetNachrOK(Daten.NACH_14_GW);
        break;
       }
     case 24:
       {
        FunktGwDat bDaten = new FunktGwDat();
        MainForm.myDaten.WriteFunktGwDat(ref mySerDatMessPort.r_buf, 3, ref bDaten, true);
        MainForm.myDaten.SetFunktGwDat(bDaten);
        SetNachrOK(Daten.NACH_14_GW);
        break;
       }
     case 25:
       {
        PelvGwDat bDaten = new PelvGwDat();
        MainForm.myDaten.WritePelvGwDat(ref mySerDatMessPort.r_buf, 3, ref bDaten, true);
        MainForm.myDaten.SetPelvGwDat(bDaten);
        SetNachrOK(Daten.NACH_14_GW);
        break;
       }
     case 26:
       {
        KabelGwDat bDaten = new KabelGwDat();
        MainForm.myDaten.WriteKabelGwDat(ref mySerDatMessPort.r_buf, 3, ref bDaten, true);
        MainForm.myDaten.SetKabelGwDat(bDaten);
        SetNachrOK(Daten.NACH_14_GW);
        break;
       }

     case 47:
       {
        KalibrDat bDaten = new KalibrDat();
        MainForm.myDaten.WriteKalibrDat(ref mySerDatMessPort.r_buf, 3, ref bDaten, true);
        MainForm.myDaten.SetKalibrDat(bDaten);
        SetNachrOK(Daten.NACH_11_KALIB);
        break;
       }

     case 14:
       {
        SysGwDat bDaten = new SysGwDat();
        MainForm.myDaten.WriteSysGwDat(ref mySerDatMessPort.r_buf, 3, ref bDaten, true);
        MainForm.myDaten.SetSysGwDat(bDaten);
        SetNachrOK(Daten.NACH_12_SYSGW);
        break;
       }

     // 129 is 0x81, the id SendSteuerDat sends; replies repeat the request id, so this sets the
     // bit SendSteuerDat polls.
     case 129:
       {
        SetNachrOK(0x10000001);
        break;
       }

     // All these ids set the bit SendComand polls; SendComand sends its id with the top bit set
     // and gets it back in the reply.
     case 176:
     case 177:
     case 178:
     case 179:
     case 180:
     case 181:
     case 182:
     case 183:
     case 190:
     case 191:
     case 249:
     case 250:
     case 251:
     case 252:
     case 253:
     case 254:
     case 255:
       {
        SetNachrOK(0x10000000);
        break;
       }

    }
    // Cleared for every id, unlisted ones too, so NotBusySend and WaitBusy see the link free
    // again.
    mySerDatMessPort.r_ready = false;
   }
  }

  public bool IsOpen
  {
   get
   {
    // Waits while Flash_OK or a locked Send* method is running.
    lock (thisLock)
    {
     if (this.SerMessPort != null)
     {
      return this.SerMessPort.IsOpen;
     }
     return false;
    }
   }
  }

  public void OpenMessPort()
  {
   // Opens only an existing, closed port. A failure goes only to debug output, so callers need
   // IsOpen to find out.
   try
   {
    if (SerMessPort != null && !SerMessPort.IsOpen)
    {
     SerMessPort.Open();
    }
   }
   catch (Exception e)
   {
    OutputDebugString("Fehler beim öffnen des SerMessPort: " + e.Message + "\n");
   }
  }

  public void CloseMessPort()
  {
   try
   {
    if (SerMessPort != null)
    {
     if (SerMessPort.IsOpen)
     {
      SerMessPort.Close();
     }
    }
   }
   catch (Exception)
   { }
  }

  public void CreateMessPort()
  {
    try
    {
    // Acts only when no port exists. It sizes both frame buffers, sets COM3 to 57600 baud with 8
    // data bits, even parity and one stop bit, hooks the three handlers, resets the flags and
    // opens the port; the timer starts disarmed.
    if (SerMessPort == null)
    {
      mySerDatMessPort.r_buf = new byte[Konstante.PROTOKOLL_LEN_GROSS + 2];
      mySerDatMessPort.t_buf = new byte[Konstante.PROTOKOLL_LEN_GROSS + 2];
      SerMessPort = new SerialPort("COM3",
                                                     57600,
                                                     Parity.Even,
                                                     8,
                                                     StopBits.One);
      SerMessPort.DataReceived += new SerialDataReceivedEventHandler(OnSerialDataReceived);
      SerMessPort.PinChanged += new SerialPinChangedEventHandler(OnSerialPinChanged);
      SerMessPort.ErrorReceived += new SerialErrorReceivedEventHandler(OnSerialErrorReceived);

      mySerDatMessPort.r_start = false;
      mySerDatMessPort.t_ready = false;
      mySerDatMessPort.r_ready = false;
      mySerDatMessPort.busy = false;
      mySerDatMessPort.flash_flag = false;
      mySerDatMessPort.anz_svers = 0;

      OpenMessPort();
      EmpfTimer = new System.Threading.Timer(new System.Threading.TimerCallback(OnEmpfTimerTick), this, Timeout.Infinite, Timeout.Infinite);
     }
    }
    catch (Exception)
    { }
  }

  public void InitMessPort()
  {
   try
   {
    // Reopens the port and resets the frame, transmit, ready and busy flags, keeping anz_svers,
    // flash_flag and the acknowledgement bits.
    CloseMessPort();
    mySerDatMessPort.r_start = false;
    mySerDatMessPort.t_ready = false;
    mySerDatMessPort.r_ready = false;
    mySerDatMessPort.busy = false;
    OpenMessPort();
   }
   catch (Exception)
   { }
  }

  /// <summary>
  /// Expects id, length and payload in the first laenge+3 bytes of buffer. Example:
  /// 0x81,0x00,0x02,0x10,0x20 sums to 179, so 0x00,0xB3 is appended and 7 bytes go out. If WaitBusy
  /// times out, it returns false without sending.
  /// </summary>
  private Boolean SendMessPortDat(byte[] buffer, int laenge)
  {
   int i;
   int pruefsumme;
   byte[] sbuf = new byte[Konstante.PROTOKOLL_LEN_GROSS + 2];

   if (WaitBusy())
   {
    // t_ready marks the transmission in progress until WriteBuffer has written the bytes.
    mySerDatMessPort.t_ready = true;
    pruefsumme = 0;
    for (i = 0; i < (laenge + 3); i++)
    {
     pruefsumme += buffer[i];
     sbuf[i] = buffer[i];
    }
    i = laenge + 3;
    sbuf[i++] = (byte)(pruefsumme >> 8);
    sbuf[i] = (byte)pruefsumme;
    // Three transmissions in all: this one plus two resends by OnEmpfTimerTick.
    mySerDatMessPort.anz_svers = 3;
    // t_buf now refers to this frame, so the timer resends exactly these bytes and the receiver
    // compares reply ids with sbuf[0].
    mySerDatMessPort.t_buf = sbuf;
    WriteBuffer(sbuf, 0, laenge + 3 + 2);
    return true;
   }
   return false;
  }

  public Boolean SendSteuerDat()
  {
   long LastCycle;
   try
   {
    // Repeats the 0x81 frame every 50 ms (plus WaitBusy time) until its reply sets the awaited bit
    // or 0.5 s pass. send_pruef_schleife_stop stays raised meanwhile and is reset in finally on
    // every path.
    if (MainForm.NetzBetriebOn(false))
    {
     MainForm.send_pruef_schleife_stop = true;
     SteuerDat sDaten = new SteuerDat();
     sDaten = MainForm.myDaten.GetSteuerDat();
     byte[] sbuf = new byte[Konstante.PROTOKOLL_LEN_GROSS + 2];

     int send_len = MainForm.myDaten.WriteSteuerDat(ref sbuf, 3, ref sDaten, false);
     sbuf[0] = 0x81;
     // The payload length goes big-endian into bytes 1 and 2, the layout OnSerialDataReceived
     // reads on replies.
     sbuf[1] = (byte)(send_len >> 8);
     sbuf[2] = (byte)(send_len & 0xFF);

     // Calls go through MainForm.myMessPort, so frames are written on that instance's port; the
     // protocol state is static and shared either way.
     MainForm.myMessPort.ClrNachrOK(0x10000001);
     LastCycle = DateTime.Now.Ticks + (20L * 250000L);
     do
     {
      MainForm.myMessPort.SendMessPortDat(sbuf, send_len);
      System.Threading.Thread.Sleep(50);
      if (MainForm.myMessPort.CheckNachrOk(0x10000001))
      {
       break;
      }
     } while (LastCycle > (DateTime.Now.Ticks));
     // Reset so a timeout from one of the attempts does not outlast this call.
     mySerDatMessPort.r_timeout = false;
     return (MainForm.myMessPort.CheckNachrOk(0x10000001));
    }
    else
    {
     return false;
    }
   }
   catch (Exception)
   {
    return false;
   }
   finally
   {
    MainForm.send_pruef_schleife_stop = false;
   }
  }

  public Boolean SendGerVersDat()
  {
   lock (thisLock)
   {
    // Sends the version record with id 0x90 through one SendMessPortDat call and returns without
    // waiting for an acknowledgement bit.
    if (MainForm.NetzBetriebOn(false))
    {
     GerVersDat gDaten = new GerVersDat();
     gDaten = MainForm.myDaten.GetGerVersDat();
     byte[] sbuf = new byte[Konstante.PROTOKOLL_LEN_GROSS + 2];

     int send_len = MainForm.myDaten.WriteGerVersDat(ref sbuf, 3, ref gDaten, false);
     sbuf[0] = 0x90;
     sbuf[1] = (byte)(send_len >> 8);
     sbuf[2] = (byte)(send_len & 0xFF);
     return (MainForm.myMessPort.SendMessPortDat(sbuf, send_len));
    }
    else
    {
     return false;
    }
   }
  }

  public Boolean ReadDaten(bool read, byte nach_kenn, UInt64 maske)
  {
   int nzv;
   try
   {
    Boolean nach_ok = false;
    // Sends id nach_kenn with an empty payload; read forces the exchange even when NetzBetriebOn
    // returns false. With NACH_KEINE it sends once; otherwise it tries up to three times, each
    // waiting up to 0.5 s in 50 ms steps for all maske bits.
    if (MainForm.NetzBetriebOn(false) || read)
    {
     MainForm.send_pruef_schleife_stop = true;

     if (WaitBusyReadDaten())
     {
      long LastCycle;
      byte[] sbuf = new byte[Konstante.PROTOKOLL_LEN_GROSS + 2];
      // busy keeps a second ReadDaten out through WaitBusyReadDaten until this exchange ends.
      mySerDatMessPort.busy = true;
      sbuf[0] = nach_kenn;
      sbuf[1] = 0;
      sbuf[2] = 0;
      if (maske == Daten.NACH_KEINE)
      {
       mySerDatMessPort.r_timeout = false;
       mySerDatMessPort.busy = false;
       // Returning inside try still runs finally, so send_pruef_schleife_stop is reset on this
       // path too.
       return (MainForm.myMessPort.SendMessPortDat(sbuf, 0));
      }
      else
      {
       nzv = 3;
       do
       {
        // Cleared before each attempt, so only a reply parsed after this point can satisfy
        // CheckNachrOk.
        MainForm.myMessPort.ClrNachrOK(maske);
        if (MainForm.myMessPort.SendMessPortDat(sbuf, 0))
        {
         LastCycle = DateTime.Now.Ticks + (20L * 250000L);
         do
         {
          Thread.Sleep(50);
          if (MainForm.myMessPort.CheckNachrOk(maske))
          {
           nach_ok = true;
          }
         } while (LastCycle > (DateTime.Now.Ticks) && !nach_ok);
         if (nach_ok)
         {
          break;
         }
        }
        Thread.Sleep(50);
       } while (--nzv > 0 && MainForm.NetzBetriebOn(false));
       mySerDatMessPort.r_timeout = false;
       mySerDatMessPort.busy = false;
      }
     }
    }
    return (nach_ok);
   }
   catch (Exception)
   {
    return (false);
   }
   finally
   {
    MainForm.send_pruef_schleife_stop = false;
   }
  }

  public Boolean SendRSLGwDat(byte nach_kenn)
  {
   lock (thisLock)
   {
    // Every Send*GwDat method follows this pattern: under thisLock, the record goes in at offset
    // 3, the id is nach_kenn with the top bit set, and the length is written big-endian. The frame
    // then goes to SendMessPortDat with no wait for an acknowledgement.
    if (MainForm.NetzBetriebOn(false))
    {
     RSLGwDat gDaten = new RSLGwDat();
     gDaten = MainForm.myDaten.GetRSLGwDat();
     byte[] sbuf = new byte[Konstante.PROTOKOLL_LEN_GROSS + 2];

     int send_len = MainForm.myDaten.WriteRSLGwDat(ref sbuf, 3, ref gDaten, false);
     sbuf[0] = (byte)(nach_kenn | 0x80);
     sbuf[1] = (byte)(send_len >> 8);
     sbuf[2] = (byte)(send_len & 0xFF);
     return (MainForm.myMessPort.SendMessPortDat(sbuf, send_len));
    }
    else
    {
     return false;
    }
   }
  }

  public Boolean SendRIsoGwDat(byte nach_kenn)
  {
   lock (thisLock)
   {
    if (MainForm.NetzBetriebOn(false))
    {
     RIsoGwDat gDaten = new RIsoGwDat();
     gDaten = MainForm.myDaten.GetRIsoGwDat();
     byte[] sbuf = new byte[Konstante.PROTOKOLL_LEN_GROSS + 2];

     int send_len = MainForm.myDaten.WriteRIsoGwDat(ref sbuf, 3, ref gDaten, false);
     sbuf[0] = (byte)(nach_kenn | 0x80);
     sbuf[1] = (byte)(send_len >> 8);
     sbuf[2] = (byte)(send_len & 0xFF);
     return (MainForm.myMessPort.SendMessPortDat(sbuf, send_len));
    }
    else
    {
     return false;
    }
   }
  }

  public Boolean SendIEAGwDat(byte nach_kenn)
  {
   lock (thisLock)
   {
    if (MainForm.NetzBetriebOn(false))
    {
     IEAGwDat gDaten = new IEAGwDat();
     gDaten = MainForm.myDaten.GetIEAGwDat();
     byte[] sbuf = new byte[Konstante.PROTOKOLL_LEN_GROSS + 2];

     int send_len = MainForm.myDaten.WriteIEAGwDat(ref sbuf, 3, ref gDaten, false);
     sbuf[0] = (byte)(nach_kenn | 0x80);
     sbuf[1] = (byte)(send_len >> 8);
     sbuf[2] = (byte)(send_len & 0xFF);
     return (MainForm.myMessPort.SendMessPortDat(sbuf, send_len));
    }
    else
    {
     return false;
    }
   }
  }

  public Boolean SendIABLGwDat(byte nach_kenn)
  {
   lock (thisLock)
   {
    if (MainForm.NetzBetriebOn(false))
    {
     IABLGwDat gDaten = new IABLGwDat();
     gDaten = MainForm.myDaten.GetIABLGwDat();
     byte[] sbuf = new byte[Konstante.PROTOKOLL_LEN_GROSS + 2];

     int send_len = MainForm.myDaten.WriteIABLGwDat(ref sbuf, 3, ref gDaten, false);
     sbuf[0] = (byte)(nach_kenn | 0x80);
     sbuf[1] = (byte)(send_len >> 8);
     sbuf[2] = (byte)(send_len & 0xFF);
     return (MainForm.myMessPort.SendMessPortDat(sbuf, send_len));
    }
    else
    {
     return false;
    }
   }
  }

  public Boolean SendIBGwDat(byte nach_kenn)
  {
   lock (thisLock)
   {
    if (MainForm.NetzBetriebOn(false))
    {
     IBGwDat gDaten = new IBGwDat();
     gDaten = MainForm.myDaten.GetIBGwDat();
     byte[] sbuf = new byte[Konstante.PROTOKOLL_LEN_GROSS + 2];

     int send_len = MainForm.myDaten.WriteIBGwDat(ref sbuf, 3, ref gDaten, false);
     sbuf[0] = (byte)(nach_kenn | 0x80);
     sbuf[1] = (byte)(send_len >> 8);
     sbuf[2] = (byte)(send_len & 0xFF);
     return (MainForm.myMessPort.SendMessPortDat(sbuf, send_len));
    }
    else
    {
     return false;
    }
   }
  }

  public Boolean SendFunktGwDat(byte nach_kenn)
  {
   lock (thisLock)
   {
    if (MainForm.NetzBetriebOn(false))
    {
     FunktGwDat gDaten = new FunktGwDat();
     gDaten = MainForm.myDaten.GetFunktGwDat();
     byte[] sbuf = new byte[Konstante.PROTOKOLL_LEN_GROSS + 2];

     int send_len = MainForm.myDaten.WriteFunktGwDat(ref sbuf, 3, ref gDaten, false);
     sbuf[0] = (byte)(nach_kenn | 0x80);
     sbuf[1] = (byte)(send_len >> 8);
     sbuf[2] = (byte)(send_len & 0xFF);
     return (MainForm.myMessPort.SendMessPortDat(sbuf, send_len));
    }
    else
    {
     return false;
    }
   }
  }

  public Boolean SendPelvGwDat(byte nach_kenn)
  {
   lock (thisLock)
   {
    if (MainForm.NetzBetriebOn(false))
    {
     PelvGwDat gDaten = new PelvGwDat();
     gDaten = MainForm.myDaten.GetPelvGwDat();
     byte[] sbuf = new byte[Konstante.PROTOKOLL_LEN_GROSS + 2];

     int send_len = MainForm.myDaten.WritePelvGwDat(ref sbuf, 3, ref gDaten, false);
     sbuf[0] = (byte)(nach_kenn | 0x80);
     sbuf[1] = (byte)(send_len >> 8);
     sbuf[2] = (byte)(send_len & 0xFF);
     return (MainForm.myMessPort.SendMessPortDat(sbuf, send_len));
    }
    else
    {
     return false;
    }
   }
  }

  public Boolean SendKabelGwDat(byte nach_kenn)
  {
   lock (thisLock)
   {
    if (MainForm.NetzBetriebOn(false))
    {
     KabelGwDat gDaten = new KabelGwDat();
     gDaten = MainForm.myDaten.GetKabelGwDat();
     byte[] sbuf = new byte[Konstante.PROTOKOLL_LEN_GROSS + 2];

     int send_len = MainForm.myDaten.WriteKabelGwDat(ref sbuf, 3, ref gDaten, false);
     sbuf[0] = (byte)(nach_kenn | 0x80);
     sbuf[1] = (byte)(send_len >> 8);
     sbuf[2] = (byte)(send_len & 0xFF);
     return (MainForm.myMessPort.SendMessPortDat(sbuf, send_len));
    }
    else
    {
     return false;
    }
   }
  }

  public Boolean SendSysGwDat(byte nach_kenn)
  {
   lock (thisLock)
   {
    // Unlike most senders, this makes no NetzBetriebOn check.
    SysGwDat gDaten = new SysGwDat();
    gDaten = MainForm.myDaten.GetSysGwDat();
    byte[] sbuf = new byte[Konstante.PROTOKOLL_LEN_GROSS + 2];

    int send_len = MainForm.myDaten.WriteSysGwDat(ref sbuf, 3, ref gDaten, false);
    sbuf[0] = (byte)(nach_kenn | 0x80);
    sbuf[1] = (byte)(send_len >> 8);
    sbuf[2] = (byte)(send_len & 0xFF);
    return (MainForm.myMessPort.SendMessPortDat(sbuf, send_len));
   }
  }

  public Boolean SendGwDat(byte nach_kenn)
  {
   lock (thisLock)
   {
    // Also sent without a NetzBetriebOn check.
    GwDat gDaten = new GwDat();
    gDaten = MainForm.myDaten.GetGwDat();
    byte[] sbuf = new byte[Konstante.PROTOKOLL_LEN_GROSS + 2];

    int send_len = MainForm.myDaten.WriteGwDat(ref sbuf, 3, ref gDaten, false);
    sbuf[0] = (byte)(nach_kenn | 0x80);
    sbuf[1] = (byte)(send_len >> 8);
    sbuf[2] = (byte)(send_len & 0xFF);
    return (MainForm.myMessPort.SendMessPortDat(sbuf, send_len));
   }
  }

  public Boolean SendDefaultGwDat(byte nach_kenn)
  {
   lock (thisLock)
   {
    GwDat gDaten = new GwDat();
    // Serialises the copy from CopyDefaultGwDat rather than the current limits, also without a
    // NetzBetriebOn check.
    gDaten = MainForm.myDaten.CopyDefaultGwDat();
    byte[] sbuf = new byte[Konstante.PROTOKOLL_LEN_GROSS + 2];

    int send_len = MainForm.myDaten.WriteDefaultGwDat(ref sbuf, 3, ref gDaten, false);
    sbuf[0] = (byte)(nach_kenn | 0x80);
    sbuf[1] = (byte)(send_len >> 8);
    sbuf[2] = (byte)(send_len & 0xFF);
    return (MainForm.myMessPort.SendMessPortDat(sbuf, send_len));
   }
  }

  public Boolean SendKalibrDat(byte nach_kenn)
  {
   lock (thisLock)
   {
    if (MainForm.NetzBetriebOn(false))
    {
     KalibrDat gDaten = new KalibrDat();
     gDaten = MainForm.myDaten.GetKalibrDat();
     byte[] sbuf = new byte[Konstante.PROTOKOLL_LEN_GROSS + 2];

     int send_len = MainForm.myDaten.WriteKalibrDat(ref sbuf, 3, ref gDaten, false);
     sbuf[0] = (byte)(nach_kenn | 0x80);
     sbuf[1] = (byte)(send_len >> 8);
     sbuf[2] = (byte)(send_len & 0xFF);
     return (MainForm.myMessPort.SendMessPortDat(sbuf, send_len));
    }
    else
    {
     return false;
    }
   }
  }

  public Boolean SendComand(byte nach_kenn)
  {
   // Takes no lock, unlike the record senders. It resends the bare command every 250 ms plus
   // WaitBusy time until the command bit is set or 22 × 250000 ticks (0.55 s) pass.
   if (MainForm.NetzBetriebOn(false))
   {
    long LastCycle;
    byte[] sbuf = new byte[Konstante.PROTOKOLL_LEN_GROSS + 2];
    sbuf[0] = (byte)(nach_kenn | 0x80);
    sbuf[1] = 0;
    sbuf[2] = 0;
    MainForm.myMessPort.ClrNachrOK(0x10000000);
    LastCycle = DateTime.Now.Ticks + (22L * 250000L);
    do
    {
     MainForm.myMessPort.SendMessPortDat(sbuf, 0);
     System.Threading.Thread.Sleep(250);
     if (MainForm.myMessPort.CheckNachrOk(0x10000000))
     {
      break;
     }
    } while (LastCycle > (DateTime.Now.Ticks));
    mySerDatMessPort.r_timeout = false;
    return (MainForm.myMessPort.CheckNachrOk(0x10000000));
   }
   else
   {
    return (false);
   }
  }

  public void SetNachrOK(UInt64 maske)
  {
   // Called by the parser on the serial event thread; bits are ORed in, so acknowledgements build
   // up until ClrNachrOK.
   lock (thisLock)
   {
    mySerDatMessPort.flag_nach_ok |= maske;
   }
  }

  public void ClrNachrOK(UInt64 maske)
  {
   lock (thisLock)
   {
    // Resets the whole acknowledgement word to zero, not only the bits in maske.
    mySerDatMessPort.flag_nach_ok = 0;
   }
  }

  public Boolean CheckNachrOk(UInt64 maske)
  {
   lock (thisLock)
   {
    // True only when every bit in maske is set; a maske of 0 always gives true.
    if ((mySerDatMessPort.flag_nach_ok & maske) == maske)
    {
     return true;
    }
    return false;
   }
  }
 }


}
