using System;
using System.Threading;

namespace Miteza
{
	/// <summary>
	/// Waits for replies of the measuring unit.
	/// </summary>
	public class MyTime
	{
		/// <summary>
		/// Waits until the measuring port has taken the control data (NACH_0_STEUER) or
		/// timeout_ms have passed; true if the data came.
		/// </summary>
		public bool WaitSteuerDat(int timeout_ms)
		{
			DateTime ende = DateTime.Now.AddMilliseconds(timeout_ms);
			while (!MainForm.myMessPort.CheckNachrOk(Daten.NACH_0_STEUER))
			{
				if (DateTime.Now >= ende) return false;
				Thread.Sleep(10);
			}
			return true;
		}
	}
}
