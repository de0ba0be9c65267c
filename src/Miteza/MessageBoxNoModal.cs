/*
 * Shows a bold text message in a small, always-on-top window with no control box, and returns at
 * once instead of blocking like a modal dialog. Show(string) saves the main form's wait-cursor
 * state, turns the wait cursor off, sets the text, shows the form and pumps pending messages so it
 * paints immediately.
 */
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Miteza
{
    public class MessageBoxNoModal : Form
    {
        private System.ComponentModel.IContainer components;
        private MainMenu mainMenu1;
        public TransparentLabel message_label;

        /// <summary>
        /// The primary screen size is read once, at construction, and is used only to place the
        /// window.
        /// </summary>
        private int prscreen_width = Screen.PrimaryScreen.Bounds.Width;
        private int prscreen_height = Screen.PrimaryScreen.Bounds.Height;
        private bool my_wait_cursor_on;

        public MessageBoxNoModal()
        {
            this.Width = 200;
            this.Height = 150;
            InitializeComponent();

            // Uses the size that InitializeComponent leaves after setting ClientSize. The window
            // is centred horizontally, with its top at one third of the free height: a 600-high
            // screen and a 150-high form give Top = 150.
            this.Left = (prscreen_width - Width) / 2;
            this.Top = (prscreen_height - Height) / 3;	//Netter Aufhänger
        }

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Vom Designer generierter Code

        /// <summary>
        /// Erforderliche Methode für die Designerunterstützung.
        /// Der Inhalt der Methode darf nicht mit dem Code-Editor geändert werden.
        /// </summary>
        private void InitializeComponent()
        {
            this.mainMenu1 = new System.Windows.Forms.MainMenu();
            this.message_label = new TransparentLabel();
            this.SuspendLayout();
            // 
            // message_label
            // 
            this.message_label.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.message_label.Location = new System.Drawing.Point(12, 15);
            this.message_label.Name = "message_label";
            this.message_label.Size = new System.Drawing.Size(175, 95);
            this.message_label.TabIndex = 1;
            this.message_label.Text = "message";
            this.message_label.TextAlign = System.Drawing.ContentAlignment.TopRight;
            // 
            // MessageBoxNoModal
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(96F, 96F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi;
            this.ClientSize = new System.Drawing.Size(198, 125);
            this.ControlBox = false;
            this.Controls.Add(this.message_label);
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "MessageBoxNoModal";
            this.Text = "Info";
            this.TopMost = true;
            this.ResumeLayout(false);

        }

        #endregion
        public void Show(string text)
        {
            // Saves the state before the wait cursor is switched off below.
            my_wait_cursor_on = MainForm.GetWaitCursorOn;
            //Mausanzeiger auf normal setzen
            MainForm.CursorWaitOff();

            message_label.Text = text;
            Show();
            // Handles queued window messages so the form is drawn even if the caller keeps the UI
            // thread busy afterward.
            Application.DoEvents();
        }
    }
}
