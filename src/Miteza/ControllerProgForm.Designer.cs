namespace Miteza
{
	partial class ControllerProgForm
	{
		private System.ComponentModel.IContainer components;
		private TransparentLabel transparentLabel_progressbar;
		public System.Windows.Forms.ProgressBar ProgStart_progressBar;
		private System.Windows.Forms.Timer flash_timer;
		private TransparentLabel transparentLabel_warnung;

		protected override void Dispose(bool disposing)
		{
			if (disposing && (components != null))
			{
				components.Dispose();
			}
			base.Dispose(disposing);
		}

		private void InitializeComponent()
		{
			this.ProgStart_progressBar = new System.Windows.Forms.ProgressBar();
			this.flash_timer = new System.Windows.Forms.Timer();
			this.transparentLabel_warnung = new TransparentLabel();
			this.transparentLabel_progressbar = new TransparentLabel();
			this.SuspendLayout();
			// 
			// ProgStart_progressBar
			// 
			this.ProgStart_progressBar.Location = new System.Drawing.Point(27, 81);
			this.ProgStart_progressBar.Name = "ProgStart_progressBar";
			this.ProgStart_progressBar.Size = new System.Drawing.Size(264, 20);
			// 
			// flash_timer
			// 
			this.flash_timer.Tick += new System.EventHandler(this.flash_timer_Tick);
			// 
			// transparentLabel_warnung
			// 
			this.transparentLabel_warnung.Font = new System.Drawing.Font("Arial", 12F, System.Drawing.FontStyle.Bold);
			this.transparentLabel_warnung.ForeColor = System.Drawing.Color.Red;
			this.transparentLabel_warnung.Location = new System.Drawing.Point(3, 107);
			this.transparentLabel_warnung.Name = "transparentLabel_warnung";
			this.transparentLabel_warnung.Size = new System.Drawing.Size(312, 70);
			this.transparentLabel_warnung.TabIndex = 12;
			this.transparentLabel_warnung.Text = "Achtung! Gerät nicht ausschalten solange dieser Vorgang läuft!";
			this.transparentLabel_warnung.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.transparentLabel_warnung.Visible = false;
			// 
			// transparentLabel_progressbar
			// 
			this.transparentLabel_progressbar.Font = new System.Drawing.Font("Arial", 12F, System.Drawing.FontStyle.Bold);
			this.transparentLabel_progressbar.Location = new System.Drawing.Point(3, 55);
			this.transparentLabel_progressbar.Name = "transparentLabel_progressbar";
			this.transparentLabel_progressbar.Size = new System.Drawing.Size(312, 20);
			this.transparentLabel_progressbar.TabIndex = 10;
			this.transparentLabel_progressbar.Text = "Programm wird initialisiert";
			this.transparentLabel_progressbar.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			// 
			// ControllerProgForm
			// 
			this.AutoScaleDimensions = new System.Drawing.SizeF(96F, 96F);
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi;
			this.AutoScroll = true;
			this.ClientSize = new System.Drawing.Size(638, 455);
			this.ControlBox = false;
			this.Controls.Add(this.transparentLabel_warnung);
			this.Controls.Add(this.transparentLabel_progressbar);
			this.Controls.Add(this.ProgStart_progressBar);
			this.Name = "ControllerProgForm";
			this.Text = "Firmware-Update";
			this.WindowState = System.Windows.Forms.FormWindowState.Maximized;
			this.Activated += new System.EventHandler(this.ControllerProgForm_Activated);
			this.ResumeLayout(false);
		}
	}
}
