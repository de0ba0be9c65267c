/*
 * Shows a borderless, centred white start window with the device name and version above a progress
 * bar. The bar's range is 0 to 20, and each IncProgressBar call moves it one step.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace Miteza
{
	/// <summary>
	/// Start screen with the device name and a progress bar that each part made at start advances.
	/// </summary>
	public class frmSplash : Form
	{
		public ProgressBar ProgStart_progressBar;
		private Label label_name;

		public frmSplash()
		{
			label_name = new Label();
			ProgStart_progressBar = new ProgressBar();
			FormBorderStyle = FormBorderStyle.None;
			StartPosition = FormStartPosition.CenterScreen;
			ClientSize = new Size(Konstanten.SREEN_WIDTH, Konstanten.SREEN_HIGHT);
			BackColor = Color.White;
			label_name.Bounds = new Rectangle(10, 70, 300, 60);
			label_name.Font = new Font("Arial", 14F, FontStyle.Bold);
			label_name.TextAlign = ContentAlignment.MiddleCenter;
			label_name.Text = Konstanten.Pruefgeraete_Name + "\n" + Konstanten.Pruefgeraete_Version;
			ProgStart_progressBar.Bounds = new Rectangle(20, 180, 280, 20);
			ProgStart_progressBar.Minimum = 0;
			// Twenty steps: calls past the twentieth leave the bar full, because IncProgressBar
			// stops at Maximum.
			ProgStart_progressBar.Maximum = 20;
			Controls.Add(label_name);
			Controls.Add(ProgStart_progressBar);
		}

		public void IncProgressBar()
		{
			// Lets start code keep calling after the splash has closed without touching disposed
			// controls.
			if (IsDisposed) return;
			if (ProgStart_progressBar.Value < ProgStart_progressBar.Maximum)
				ProgStart_progressBar.Value++;
			// Repaints at once, so the bar moves even while start work keeps the UI thread from
			// handling paint messages.
			ProgStart_progressBar.Refresh();
		}
	}
}
