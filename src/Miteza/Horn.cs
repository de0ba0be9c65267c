using System;
using System.Windows.Forms;

namespace Miteza
{
	public class Horn
	{
		private static DigitalIO m_myDigitalIOPort1 = new DigitalIO(Win32ApiPInvoke.DigitalIOPort.DIO1, Win32ApiPInvoke.DigitalIOAccessMode.GENERIC_WRITE|Win32ApiPInvoke.DigitalIOAccessMode.GENERIC_READ, Win32ApiPInvoke.DigitalIOPortA.PORTA1);
		
		private static Timer horn_timer=new Timer();

		private static bool m_bHornTouchOn = false;
		private static bool m_bHornErrorOn = false;
		private bool disposed = false;

		public Horn()
		{
			//-----------------------------
			// DigitalerPort1
			//-----------------------------
			m_myDigitalIOPort1.DigitalIOLine6 = false;		//Horn
			//-----------------------------
			m_bHornErrorOn = false;	
			m_bHornTouchOn = false;
			horn_timer.Tick += new EventHandler(horn_timer_Tick);
		}

        ~Horn()
        {
            Dispose();
        }

		public void Dispose()
		{
			if (!disposed)
			{
				disposed = true;
			}
		}

		public bool HornTouchOn
		{
		    get
		    {
				return m_bHornTouchOn;
			}
			set
			{
				if (m_bHornTouchOn !=value)
				{
					if (value == true)
					{ 
						if ((IniConfig.SystemEinstellung & 0x02) == 0x02)
							m_myDigitalIOPort1.DigitalIOLine6 = true;
					}
					else if (m_bHornErrorOn == false)
						m_myDigitalIOPort1.DigitalIOLine6 = false;
					m_bHornTouchOn = value;
				}
			}
		}

		/// <summary>
		/// zeit is in milliseconds; a call while an error sound is running is ignored and does not
		/// extend it. For example, HornErrOn(500) with touch off sounds the horn for 500 ms.
		/// </summary>
		public void HornErrOn(int zeit)
		{
			if (m_bHornErrorOn == false)
			{
				m_bHornErrorOn = true;
				if ((IniConfig.SystemEinstellung & 0x02) == 0x02)
					m_myDigitalIOPort1.DigitalIOLine6 = true;
				horn_timer.Interval = zeit;
				horn_timer.Enabled = true;
			}
		}


		private void horn_timer_Tick(object sender, EventArgs e)
		{
			horn_timer.Enabled = false;
			m_bHornErrorOn = false;
			if (m_bHornTouchOn == false)
				m_myDigitalIOPort1.DigitalIOLine6 = false;
		}
	}
}
