namespace Miteza
{
    partial class HilfeForm
    {
        /// <summary>
        /// Erforderliche Designervariable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Verwendete Ressourcen bereinigen.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Vom Windows Form-Designer generierter Code

        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(HilfeForm));
            this.panel_main_auswahl = new System.Windows.Forms.Panel();
            this.listBox_hilfe_auswahl = new System.Windows.Forms.ListBox();
            this.panel_main_tasten = new System.Windows.Forms.Panel();
            this.gradientFilledButton_bild_text = new GradientFilledButton();
            this.gradientFilledButton_ok = new GradientFilledButton();
            this.gradientFilledButton_right = new GradientFilledButton();
            this.gradientFilledButton_left = new GradientFilledButton();
            this.gradientFilledButton_back = new GradientFilledButton();
            this.textBox_hilfe = new System.Windows.Forms.TextBox();
            this.panel_text_box = new System.Windows.Forms.Panel();
            this.hilfe_pictureBox = new System.Windows.Forms.PictureBox();
            this.panel_main_auswahl.SuspendLayout();
            this.panel_main_tasten.SuspendLayout();
            this.panel_text_box.SuspendLayout();
            this.SuspendLayout();
            // 
            // panel_main_auswahl
            // 
            this.panel_main_auswahl.Controls.Add(this.listBox_hilfe_auswahl);
            this.panel_main_auswahl.Location = new System.Drawing.Point(0, 0);
            this.panel_main_auswahl.Name = "panel_main_auswahl";
            this.panel_main_auswahl.Size = new System.Drawing.Size(320, 178);
            // 
            // listBox_hilfe_auswahl
            // 
            this.listBox_hilfe_auswahl.Dock = System.Windows.Forms.DockStyle.Fill;
            this.listBox_hilfe_auswahl.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
            this.listBox_hilfe_auswahl.Location = new System.Drawing.Point(0, 0);
            this.listBox_hilfe_auswahl.Name = "listBox_hilfe_auswahl";
            this.listBox_hilfe_auswahl.Size = new System.Drawing.Size(320, 170);
            this.listBox_hilfe_auswahl.TabIndex = 4;
            this.listBox_hilfe_auswahl.SelectedIndexChanged += new System.EventHandler(this.listBox_main_auswahl_SelectedIndexChanged);
            // 
            // panel_main_tasten
            // 
            this.panel_main_tasten.Controls.Add(this.gradientFilledButton_bild_text);
            this.panel_main_tasten.Controls.Add(this.gradientFilledButton_ok);
            this.panel_main_tasten.Controls.Add(this.gradientFilledButton_right);
            this.panel_main_tasten.Controls.Add(this.gradientFilledButton_left);
            this.panel_main_tasten.Controls.Add(this.gradientFilledButton_back);
            this.panel_main_tasten.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.panel_main_tasten.Location = new System.Drawing.Point(0, 419);
            this.panel_main_tasten.Name = "panel_main_tasten";
            this.panel_main_tasten.Size = new System.Drawing.Size(638, 36);
            // 
            // gradientFilledButton_bild_text
            // 
            this.gradientFilledButton_bild_text.EndColor = System.Drawing.Color.Blue;
            this.gradientFilledButton_bild_text.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            this.gradientFilledButton_bild_text.Location = new System.Drawing.Point(322, 0);
            this.gradientFilledButton_bild_text.Name = "gradientFilledButton_bild_text";
            this.gradientFilledButton_bild_text.Size = new System.Drawing.Size(80, 36);
            this.gradientFilledButton_bild_text.StartColor = System.Drawing.Color.FromArgb(192, 192, 255);
            this.gradientFilledButton_bild_text.TabIndex = 48;
            this.gradientFilledButton_bild_text.Text = "Bild";
            this.gradientFilledButton_bild_text.Click += new System.EventHandler(this.gradientFilledButton_bild_Click);
            // 
            // gradientFilledButton_ok
            // 
            this.gradientFilledButton_ok.EndColor = System.Drawing.Color.Green;
            this.gradientFilledButton_ok.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            this.gradientFilledButton_ok.Location = new System.Drawing.Point(177, 0);
            this.gradientFilledButton_ok.Name = "gradientFilledButton_ok";
            this.gradientFilledButton_ok.Size = new System.Drawing.Size(70, 36);
            this.gradientFilledButton_ok.StartColor = System.Drawing.Color.FromArgb(192, 255, 192);
            this.gradientFilledButton_ok.TabIndex = 47;
            this.gradientFilledButton_ok.Text = "OK";
            this.gradientFilledButton_ok.Click += new System.EventHandler(this.button_ok_Click);
            // 
            // gradientFilledButton_right
            // 
            this.gradientFilledButton_right.EndColor = System.Drawing.Color.Green;
            this.gradientFilledButton_right.Font = new System.Drawing.Font("Arial", 14F, System.Drawing.FontStyle.Bold);
            this.gradientFilledButton_right.Location = new System.Drawing.Point(247, 0);
            this.gradientFilledButton_right.Name = "gradientFilledButton_right";
            this.gradientFilledButton_right.Size = new System.Drawing.Size(70, 36);
            this.gradientFilledButton_right.StartColor = System.Drawing.Color.FromArgb(192, 255, 192);
            this.gradientFilledButton_right.TabIndex = 46;
            this.gradientFilledButton_right.Text = ">";
            this.gradientFilledButton_right.Click += new System.EventHandler(this.button_rihgt_Click);
            // 
            // gradientFilledButton_left
            // 
            this.gradientFilledButton_left.EndColor = System.Drawing.Color.Green;
            this.gradientFilledButton_left.Font = new System.Drawing.Font("Arial", 14F, System.Drawing.FontStyle.Bold);
            this.gradientFilledButton_left.Location = new System.Drawing.Point(107, 0);
            this.gradientFilledButton_left.Name = "gradientFilledButton_left";
            this.gradientFilledButton_left.Size = new System.Drawing.Size(70, 36);
            this.gradientFilledButton_left.StartColor = System.Drawing.Color.FromArgb(192, 255, 192);
            this.gradientFilledButton_left.TabIndex = 45;
            this.gradientFilledButton_left.Text = "<";
            this.gradientFilledButton_left.Click += new System.EventHandler(this.button_left_Click);
            // 
            // gradientFilledButton_back
            // 
            this.gradientFilledButton_back.EndColor = System.Drawing.Color.Green;
            this.gradientFilledButton_back.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            this.gradientFilledButton_back.Location = new System.Drawing.Point(0, 0);
            this.gradientFilledButton_back.Name = "gradientFilledButton_back";
            this.gradientFilledButton_back.Size = new System.Drawing.Size(107, 36);
            this.gradientFilledButton_back.StartColor = System.Drawing.Color.FromArgb(192, 255, 192);
            this.gradientFilledButton_back.TabIndex = 26;
            this.gradientFilledButton_back.Text = "Zurück";
            this.gradientFilledButton_back.Click += new System.EventHandler(this.button_back_Click);
            // 
            // textBox_hilfe
            // 
            this.textBox_hilfe.BackColor = System.Drawing.SystemColors.Info;
            this.textBox_hilfe.Dock = System.Windows.Forms.DockStyle.Fill;
            this.textBox_hilfe.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
            this.textBox_hilfe.Location = new System.Drawing.Point(0, 0);
            this.textBox_hilfe.Multiline = true;
            this.textBox_hilfe.Name = "textBox_hilfe";
            this.textBox_hilfe.ReadOnly = true;
            this.textBox_hilfe.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.textBox_hilfe.Size = new System.Drawing.Size(320, 178);
            this.textBox_hilfe.TabIndex = 4;
            this.textBox_hilfe.TabStop = false;
            // 
            // panel_text_box
            // 
            this.panel_text_box.Controls.Add(this.textBox_hilfe);
            this.panel_text_box.Location = new System.Drawing.Point(322, 0);
            this.panel_text_box.Name = "panel_text_box";
            this.panel_text_box.Size = new System.Drawing.Size(320, 178);
            // 
            // hilfe_pictureBox
            // 
            this.hilfe_pictureBox.BackColor = System.Drawing.Color.LemonChiffon;
            this.hilfe_pictureBox.Image = ((System.Drawing.Image)(resources.GetObject("hilfe_pictureBox.Image")));
            this.hilfe_pictureBox.Location = new System.Drawing.Point(0, 190);
            this.hilfe_pictureBox.Name = "hilfe_pictureBox";
            this.hilfe_pictureBox.Size = new System.Drawing.Size(320, 180);
            this.hilfe_pictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            // 
            // HilfeForm
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(96F, 96F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi;
            this.ClientSize = new System.Drawing.Size(638, 455);
            this.ControlBox = false;
            this.Controls.Add(this.hilfe_pictureBox);
            this.Controls.Add(this.panel_text_box);
            this.Controls.Add(this.panel_main_tasten);
            this.Controls.Add(this.panel_main_auswahl);
            this.Name = "HilfeForm";
            this.Text = "HilfeForm";
            this.WindowState = System.Windows.Forms.FormWindowState.Maximized;
            this.Deactivate += new System.EventHandler(this.HilfeForm_Deactivate);
            this.Load += new System.EventHandler(this.HilfeForm_Load);
            this.Activated += new System.EventHandler(this.HilfeForm_Activated);
            this.panel_main_auswahl.ResumeLayout(false);
            this.panel_main_tasten.ResumeLayout(false);
            this.panel_text_box.ResumeLayout(false);
            this.ResumeLayout(false);
        }

        #endregion

        private System.Windows.Forms.Panel panel_main_auswahl;
        private System.Windows.Forms.Panel panel_main_tasten;
        private GradientFilledButton gradientFilledButton_back;
        private GradientFilledButton gradientFilledButton_ok;
        private GradientFilledButton gradientFilledButton_right;
        private GradientFilledButton gradientFilledButton_left;
        private System.Windows.Forms.TextBox textBox_hilfe;
        private System.Windows.Forms.Panel panel_text_box;
        private GradientFilledButton gradientFilledButton_bild_text;
        private System.Windows.Forms.PictureBox hilfe_pictureBox;
        private System.Windows.Forms.ListBox listBox_hilfe_auswahl;
    }
}
