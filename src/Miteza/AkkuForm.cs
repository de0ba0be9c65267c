/*
 * Shows a top-most battery warning window and keeps bringing it back while the battery stays low.
 * Clicking Ok, or the window losing focus, hides it and starts timer_form_anzeige. The timer's
 * Tick shows the window again and uses SetAnzeigeZeit to pick the next wait from
 * MainForm.low_batterie1 and low_batterie2. Activating the window stops the timer, so the timer
 * normally runs only while the window is hidden. OnPaintBackground paints a white-to-dark-gray
 * vertical gradient behind the controls.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Data;
using System.Drawing.Drawing2D;
using System.Windows.Forms;

namespace Miteza
{
	/// <summary>
	/// Info-Fenster
	/// </summary>
	public class AkkuForm : Form
	{
		private System.ComponentModel.IContainer components;
		public  System.Windows.Forms.Label label_zeit;
		public  System.Windows.Forms.Label label_msg;
		public System.Windows.Forms.PictureBox pictureBox ;
		public System.Windows.Forms.ImageList imageList;
		private GradientFilledButton gradientFilledButton_ok;
		public System.Windows.Forms.Timer timer_form_anzeige ;

		// Screen-Auflösung einselesen 
		private int prscreen_width = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width ;
		private int prscreen_height = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height ;

		public AkkuForm()
		{
			this.Width = 200;
			this.Height = 150;
			InitializeComponent();
			MainForm.AktiviertJeAnzeige(this, AkkuForm_Activated);
			// Centers the window horizontally and places it a third of the way down the screen; on
			// an 800x600 screen with width 200 and height 150 this gives Left 300 and Top 150.
			this.Left = (prscreen_width - this.Width) / 2;
			this.Top = (prscreen_height - this.Height) / 3;
			//Texte zuweisen 
			this.Text=Program.Texte.GetString("akku_msg_1");	//Titel && Infotext
			label_msg.Text=Program.Texte.GetString("akku_msg_2");
			label_zeit.Text ="";
			// Bilder zuweisen 
			this.pictureBox.Image.Dispose();
			this.pictureBox.Image=this.imageList.Images[0];
		}

		/// <summary>
		/// Draws the gradient into an off-screen bitmap the size of the form, then copies it to the
		/// screen in one DrawImage call; the Graphics and the bitmap are disposed after each paint.
		/// </summary>
		protected override void OnPaintBackground(PaintEventArgs e)
		{
			// Einen Bitmap erzeugen, welcher dieselbe Größe hat
			// wie die Form
			Bitmap bmpRsz = new Bitmap(this.Width, this.Height);
			// Einen Graphics Hintergrund vom Bitmap ableiten
			Graphics h = Graphics.FromImage(bmpRsz);
			// Farbverlauf zeichnen
			GradientFill.Fill(h, ClientRectangle, Color.White, Color.DarkGray, GradientFill.FillDirection.TopToBottom);
			// Hintergrundbild zeichnen
			e.Graphics.DrawImage(bmpRsz, 0, 0);
			h.Dispose();h=null;
			bmpRsz.Dispose();bmpRsz=null;
		}

		~AkkuForm()
		{
			this.Dispose(false);
		}

		void AkkuForm_Load(object sender, System.EventArgs e)
		{
		}

		private void AkkuForm_Activated(object sender, System.EventArgs e)
		{
			this.timer_form_anzeige.Enabled = false ; 
			this.Refresh();
		}

		private void AkkuForm_Deactivate(object sender, System.EventArgs e)
		{
			// Acts only when the timer is idle, so a deactivation during a running wait does not
			// restart it; the hidden window reappears after 1000 ms.
			if (this.Visible && !this.timer_form_anzeige.Enabled )
			{
				this.Hide();
				timer_form_anzeige.Interval = 1000;
				timer_form_anzeige.Enabled = true;
			}
		}

		private void gradientFilledButton_ok_Click(object sender, System.EventArgs e)
		{
			this.Hide();
			// Die Akku-Anzeige auf 2 min. bzw. 10 s einstellen
			SetAnzeigeZeit();
			this.timer_form_anzeige.Enabled=true;
		}

		private void timer_form_anzeige_Tick(object sender, System.EventArgs e)
		{
			// The timer works one-shot here; only the Ok button or a deactivation enables it
			// again.
			this.timer_form_anzeige.Enabled = false ; 
			this.Show();
            SetAnzeigeZeit();
		}

        private void SetAnzeigeZeit()
        {
            // Die Akkuanzeige auf 2 min. bzw. 10 s einstellen.
            if( (MainForm.low_batterie1 == false && MainForm.low_batterie2 == false) || (MainForm.low_batterie1 == true && MainForm.low_batterie2 == false ))
                timer_form_anzeige.Interval = 120000;

            if(MainForm.low_batterie2 == true)
                timer_form_anzeige.Interval = 10000;
        }

		/// <summary>
		/// Disposes the object
		/// </summary>
		/// <remarks>
		/// Called by <b>Dispose</b> and the Destructor.
		/// </remarks>
		protected override void Dispose(bool disposing)
		{
			if(disposing && components != null)
			{
				components.Dispose();
			}
			// imageList is disposed only on an explicit Dispose, not from the finalizer.
			if(disposing)
			{
				this.imageList.Dispose();
			}
			base.Dispose(disposing);
		}

		#region Windows Form Designer generated code
		/// <summary>
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(AkkuForm));
            this.label_msg = new System.Windows.Forms.Label();
            this.label_zeit = new System.Windows.Forms.Label();
            this.pictureBox = new System.Windows.Forms.PictureBox();
            this.imageList = new System.Windows.Forms.ImageList();
            this.timer_form_anzeige = new System.Windows.Forms.Timer();
            this.gradientFilledButton_ok = new Miteza.GradientFilledButton();
            this.SuspendLayout();
            // 
            // label_msg
            // 
            this.label_msg.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.label_msg.Location = new System.Drawing.Point(12, 9);
            this.label_msg.Name = "label_msg";
            this.label_msg.Size = new System.Drawing.Size(175, 35);
            this.label_msg.Text = "Achtung die Akkulaufzeit beträgt noch";
            this.label_msg.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            // 
            // label_zeit
            // 
            this.label_zeit.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.label_zeit.Location = new System.Drawing.Point(81, 62);
            this.label_zeit.Name = "label_zeit";
            this.label_zeit.Size = new System.Drawing.Size(100, 20);
            this.label_zeit.Text = "10 Minuten";
            this.label_zeit.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            // 
            // pictureBox
            // 
            this.pictureBox.Image = ((System.Drawing.Image)(resources.GetObject("pictureBox.Image")));
            this.pictureBox.Location = new System.Drawing.Point(17, 48);
            this.pictureBox.Name = "pictureBox";
            this.pictureBox.Size = new System.Drawing.Size(50, 50);
            // 
            // imageList
            // 
            this.imageList.ImageSize = new System.Drawing.Size(48, 48);
            this.imageList.Images.Clear();
            this.imageList.Images.Add(((System.Drawing.Image)(resources.GetObject("resource"))));
            this.imageList.Images.Add(((System.Drawing.Image)(resources.GetObject("resource1"))));
            this.imageList.Images.Add(((System.Drawing.Image)(resources.GetObject("resource2"))));
            // 
            // timer_form_anzeige
            // 
            this.timer_form_anzeige.Interval = 1000;
            this.timer_form_anzeige.Tick += new System.EventHandler(this.timer_form_anzeige_Tick);
            // 
            // gradientFilledButton_ok
            // 
            this.gradientFilledButton_ok.EndColor = System.Drawing.Color.Blue;
            this.gradientFilledButton_ok.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
            this.gradientFilledButton_ok.Location = new System.Drawing.Point(44, 100);
            this.gradientFilledButton_ok.Name = "gradientFilledButton_ok";
            this.gradientFilledButton_ok.Size = new System.Drawing.Size(112, 24);
            this.gradientFilledButton_ok.StartColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(192)))), ((int)(((byte)(255)))));
            this.gradientFilledButton_ok.TabIndex = 4;
            this.gradientFilledButton_ok.Text = "Ok";
            this.gradientFilledButton_ok.Click += new System.EventHandler(this.gradientFilledButton_ok_Click);
            // 
            // AkkuForm
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(96F, 96F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi;
            this.ClientSize = new System.Drawing.Size(198, 125);
            this.ControlBox = false;
            this.Controls.Add(this.gradientFilledButton_ok);
            this.Controls.Add(this.pictureBox);
            this.Controls.Add(this.label_zeit);
            this.Controls.Add(this.label_msg);
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "AkkuForm";
            this.Text = "Akku-Zustand Stufe 1";
            this.TopMost = true;
            this.Deactivate += new System.EventHandler(this.AkkuForm_Deactivate);
            this.Load += new System.EventHandler(this.AkkuForm_Load);
            this.Activated += new System.EventHandler(this.AkkuForm_Activated);
            this.ResumeLayout(false);
        }
		#endregion
	}
}
