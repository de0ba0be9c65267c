/*
 * Provides a modal dialog used in place of the standard message box, with gradient-filled buttons
 * and localized captions. The five-argument Show assigns captions and DialogResults from the
 * MessageBoxButtons value, lays out one to three buttons across the form width, focuses the
 * default button, sizes the label for the icon and then calls ShowDialog. OnPaintBackground paints
 * a vertical gradient and draws the chosen icon from imageList with its corner colour made
 * transparent. Show records whether the main form's wait cursor was on and switches it off, and
 * the Deactivate handler switches it back on if it had been on.
 */
using Microsoft.WindowsCE.Forms;
using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;

namespace Miteza
{
    public class MyMessageBox : Form
    {
        /// <summary>
        /// Sizes in pixels; the three widths belong to the one-, two- and three-button layouts
        /// chosen in Show.
        /// </summary>
        private const int button_height = 25;
        private const int button_width1 = 100;
        private const int button_width2 = 90;
        private const int button_width3 = 68;
        private const int button_to_border = 5;
        /// <summary>
        /// Icon margin from the top-left corner, also reused as the gap on either side of the
        /// message label.
        /// </summary>
        private const int image_x = 10;
        private const int image_y = 10;
        private const int text_to_others = 10;

        /// <summary>
        /// Read once when the instance is created and used only to place the form on the primary
        /// screen.
        /// </summary>
        private int prscreen_width = Screen.PrimaryScreen.Bounds.Width;
        private int prscreen_height = Screen.PrimaryScreen.Bounds.Height;

        private System.ComponentModel.IContainer components;
        private TransparentLabel message_label;
        private GradientFilledButton gradientFilledButton1;
        private GradientFilledButton gradientFilledButton2;
        private GradientFilledButton gradientFilledButton3;
        private ImageList imageList;
        /// <summary>
        /// Set by Show before ShowDialog so that painting picks the right image from imageList.
        /// </summary>
        private MessageBoxIcon icon_to_show = MessageBoxIcon.Asterisk;
        /// <summary>
        /// These captions are public, so a caller can replace any of them before calling Show,
        /// which reads them at call time.
        /// </summary>
        public string hinweis_text = Program.Texte.GetString("myMessage_frm_hinweis_str");
        public string ok_text = Program.Texte.GetString("myMessage_frm_ok_str");
        public string cancel_text = Program.Texte.GetString("myMessage_frm_cancel_str");
        public string yes_text = Program.Texte.GetString("myMessage_frm_yes_str");
        public string no_text = Program.Texte.GetString("myMessage_frm_no_str");
        public string retry_text = Program.Texte.GetString("myMessage_frm_retrey_str");
        public string ignore_text = Program.Texte.GetString("myMessage_frm_ignore_str");

        /// <summary>
        /// Remembers the main form's wait-cursor state so that MyMessageBox_Deactivate can restore
        /// it.
        /// </summary>
        private bool my_wait_cursor_on;

        public MyMessageBox()
        {
            this.Width = 200;
            this.Height = 150;
            InitializeComponent();
            // Uses the size in effect after InitializeComponent; for example, a 240x320 screen and
            // a 200x150 form give Left 20 and Top (320-150)/3 = 56.
            this.Left = (prscreen_width - this.Width) / 2;
            this.Top = (prscreen_height - this.Height) / 3;
            gradientFilledButton1.Height = gradientFilledButton2.Height = gradientFilledButton3.Height = button_height;
            // Buttons sit button_to_border pixels above the bottom of the client area; with a
            // client height of 120, Top is 120-25-5 = 90.
            gradientFilledButton1.Top = gradientFilledButton2.Top = gradientFilledButton3.Top = this.ClientSize.Height - button_height - button_to_border;
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// The four images are added in the order that indices 0 to 3 in OnPaintBackground refer
        /// to.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(MyMessageBox));
            this.imageList = new System.Windows.Forms.ImageList();
            this.gradientFilledButton3 = new Miteza.GradientFilledButton();
            this.gradientFilledButton2 = new Miteza.GradientFilledButton();
            this.gradientFilledButton1 = new Miteza.GradientFilledButton();
            this.message_label = new Miteza.TransparentLabel();
            this.SuspendLayout();
            // 
            // imageList
            // 
            resources.ApplyResources(this.imageList, "imageList");
            this.imageList.Images.Clear();
            this.imageList.Images.Add(((System.Drawing.Image)(resources.GetObject("resource"))));
            this.imageList.Images.Add(((System.Drawing.Image)(resources.GetObject("resource1"))));
            this.imageList.Images.Add(((System.Drawing.Image)(resources.GetObject("resource2"))));
            this.imageList.Images.Add(((System.Drawing.Image)(resources.GetObject("resource3"))));
            // 
            // gradientFilledButton3
            // 
            this.gradientFilledButton3.EndColor = System.Drawing.Color.Blue;
            resources.ApplyResources(this.gradientFilledButton3, "gradientFilledButton3");
            this.gradientFilledButton3.Name = "gradientFilledButton3";
            this.gradientFilledButton3.StartColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(192)))), ((int)(((byte)(255)))));
            // 
            // gradientFilledButton2
            // 
            this.gradientFilledButton2.EndColor = System.Drawing.Color.Blue;
            resources.ApplyResources(this.gradientFilledButton2, "gradientFilledButton2");
            this.gradientFilledButton2.Name = "gradientFilledButton2";
            this.gradientFilledButton2.StartColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(192)))), ((int)(((byte)(255)))));
            // 
            // gradientFilledButton1
            // 
            this.gradientFilledButton1.EndColor = System.Drawing.Color.Blue;
            resources.ApplyResources(this.gradientFilledButton1, "gradientFilledButton1");
            this.gradientFilledButton1.Name = "gradientFilledButton1";
            this.gradientFilledButton1.StartColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(192)))), ((int)(((byte)(255)))));
            // 
            // message_label
            // 
            resources.ApplyResources(this.message_label, "message_label");
            this.message_label.Name = "message_label";
            this.message_label.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            // 
            // MyMessageBox
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(96F, 96F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi;
            resources.ApplyResources(this, "$this");
            this.ControlBox = false;
            this.Controls.Add(this.gradientFilledButton3);
            this.Controls.Add(this.gradientFilledButton2);
            this.Controls.Add(this.gradientFilledButton1);
            this.Controls.Add(this.message_label);
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "MyMessageBox";
            this.TopMost = true;
            this.Deactivate += new System.EventHandler(this.MyMessageBox_Deactivate);
            this.ResumeLayout(false);

        }


        /// <summary>
        /// Shows an OK-only dialog with the localized hint caption and no icon.
        /// </summary>
        public DialogResult Show(string text)
        {
            my_wait_cursor_on = MainForm.GetWaitCursorOn;
            MainForm.CursorWaitOff();
            return Show(text, hinweis_text, MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1);
        }

        /// <summary>
        /// Same as the one-argument form, but with a caller-given caption.
        /// </summary>
        public DialogResult Show(string text, string caption)
        {
            my_wait_cursor_on = MainForm.GetWaitCursorOn;
            MainForm.CursorWaitOff();
            return Show(text, caption, MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1);
        }

        public DialogResult Show(string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon, MessageBoxDefaultButton defaultButton)
        {
            my_wait_cursor_on = MainForm.GetWaitCursorOn;
            MainForm.CursorWaitOff();

            // Assigns captions and results; any value not listed falls through to the OK case.
            switch (buttons)
            {
                case MessageBoxButtons.OK:
                default:
                    gradientFilledButton1.Text = ok_text;
                    gradientFilledButton1.DialogResult = DialogResult.OK;
                    break;

                case MessageBoxButtons.OKCancel:
                    gradientFilledButton1.Text = ok_text;
                    gradientFilledButton1.DialogResult = DialogResult.OK;
                    gradientFilledButton2.Text = cancel_text;
                    gradientFilledButton2.DialogResult = DialogResult.Cancel;
                    break;

                case MessageBoxButtons.RetryCancel:
                    gradientFilledButton1.Text = retry_text;
                    gradientFilledButton1.DialogResult = DialogResult.Retry;
                    gradientFilledButton2.Text = cancel_text;
                    gradientFilledButton2.DialogResult = DialogResult.Cancel;
                    break;

                case MessageBoxButtons.YesNo:
                    gradientFilledButton1.Text = yes_text;
                    gradientFilledButton1.DialogResult = DialogResult.Yes;
                    gradientFilledButton2.Text = no_text;
                    gradientFilledButton2.DialogResult = DialogResult.No;
                    break;

                case MessageBoxButtons.AbortRetryIgnore:
                    gradientFilledButton1.Text = cancel_text;
                    gradientFilledButton1.DialogResult = DialogResult.Cancel;
                    gradientFilledButton2.Text = retry_text;
                    gradientFilledButton2.DialogResult = DialogResult.Retry;
                    gradientFilledButton3.Text = ignore_text;
                    gradientFilledButton3.DialogResult = DialogResult.Ignore;
                    break;

                case MessageBoxButtons.YesNoCancel:
                    gradientFilledButton1.Text = yes_text;
                    gradientFilledButton1.DialogResult = DialogResult.Yes;
                    gradientFilledButton2.Text = no_text;
                    gradientFilledButton2.DialogResult = DialogResult.No;
                    gradientFilledButton3.Text = cancel_text;
                    gradientFilledButton3.DialogResult = DialogResult.Cancel;
                    break;
            }

            // Sets width, visibility and position per button count; each branch sets buttons 2 and
            // 3 visible or hidden, so a reused instance keeps no stale buttons.
            switch (buttons)
            {
                case MessageBoxButtons.OK:
                default:
                    gradientFilledButton1.Width = MyMessageBox.button_width1;
                    gradientFilledButton2.Visible = gradientFilledButton3.Visible = false;
                    // Centres the single button; with Width 200 its Left is (200-100)/2 = 50.
                    gradientFilledButton1.Left = (this.Width - gradientFilledButton1.Width) / 2;
                    break;

                case MessageBoxButtons.OKCancel:
                case MessageBoxButtons.RetryCancel:
                case MessageBoxButtons.YesNo:
                    gradientFilledButton1.Width = gradientFilledButton2.Width = MyMessageBox.button_width2;
                    gradientFilledButton2.Visible = true;
                    gradientFilledButton3.Visible = false;
                    // Two buttons are centred on the quarter and three-quarter points; with Width
                    // 200, step is 50, so the Lefts are 50-45 = 5 and 150-45 = 105.
                    int step = this.Width / 4;
                    gradientFilledButton1.Left = step - gradientFilledButton1.Width / 2;
                    gradientFilledButton2.Left = 3 * step - gradientFilledButton2.Width / 2;
                    break;

                case MessageBoxButtons.YesNoCancel:
                case MessageBoxButtons.AbortRetryIgnore:
                    gradientFilledButton1.Width = gradientFilledButton2.Width = gradientFilledButton3.Width = MyMessageBox.button_width3;
                    gradientFilledButton1.Visible = gradientFilledButton2.Visible = gradientFilledButton3.Visible = true;
                    // Three buttons are centred at one, three and five sixths of the width; with
                    // Width 240, step2 is 40, giving Lefts 6, 86 and 166.
                    int step2 = this.Width / 6;
                    gradientFilledButton1.Left = step2 - gradientFilledButton1.Width / 2;
                    gradientFilledButton2.Left = 3 * step2 - gradientFilledButton2.Width / 2;
                    gradientFilledButton3.Left = 5 * step2 - gradientFilledButton3.Width / 2;
                    break;
            }

            // Any value other than Button2 or Button3 focuses the first button.
            switch (defaultButton)
            {
                case MessageBoxDefaultButton.Button2:
                    gradientFilledButton2.Focus();
                    break;

                case MessageBoxDefaultButton.Button3:
                    gradientFilledButton3.Focus();
                    break;

                default:    // MessageBoxDefaultButton.Button1:
                    gradientFilledButton1.Focus();
                    break;
            }

            this.icon_to_show = icon;
            // Without an icon the label keeps a double margin on both sides; with Width 200 that
            // gives Left 20 and Width 160.
            if (icon == MessageBoxIcon.None)
            {
                message_label.Left = image_x + image_x;
                message_label.Width = this.Width - message_label.Left - image_x - image_x;
            }
            else
            {
                // With an icon the label starts after it; with a 32-pixel image and Width 200,
                // Left is 52 and Width is 200-52-10 = 138.
                message_label.Left = image_x + imageList.ImageSize.Width + image_x;
                message_label.Width = this.Width - message_label.Left - image_x;
            }

            this.Text = caption;
            message_label.Text = text;
            // Blocks until a button whose DialogResult is set closes the dialog, and returns that
            // result.
            return base.ShowDialog();
        }

        /// <summary>
        /// OnPaintBackground
        /// </summary>
        /// <param name="e"></param>
        protected override void OnPaintBackground(PaintEventArgs e)
        {
            // Hintergrund fuellen

            Bitmap drawingBuffer = new Bitmap(this.Width, this.Height);
            // The gradient is drawn into an off-screen bitmap the size of the form and then copied
            // to the screen in one DrawImage call.
            Graphics page = Graphics.FromImage(drawingBuffer);

            // Fills from white at the top to dark gray at the bottom.
            GradientFill.Fill(page, this.ClientRectangle, Color.White, Color.DarkGray, GradientFill.FillDirection.TopToBottom);

            e.Graphics.DrawImage(drawingBuffer, 0, 0);

            page.Dispose();
            drawingBuffer.Dispose();

            // Icon anzeigen

            int image_index ;
            // The indices follow the order of the images added in InitializeComponent; None and
            // any unlisted value give -1, and then no icon is drawn.
            switch (icon_to_show)
            {
                case MessageBoxIcon.Question:
                    image_index = 0;
                    break;

                case MessageBoxIcon.Asterisk:    // MessageBoxIcon.Information:
                    image_index = 1;
                    break;

                case MessageBoxIcon.Exclamation:    // MessageBoxIcon.Warning:
                    image_index = 2;
                    break;

                case MessageBoxIcon.Hand:   // MessageBoxIcon.Stop, MessageBoxIcon.Error:
                    image_index = 3;
                    break;

                default:    // MessageBoxIcon.None:
                    image_index =  -1;
                    break;
            }

            if (image_index >= 0)
            {
                // Copied into a Bitmap so that GetPixel can read its corner colour.
                Bitmap image = new Bitmap(imageList.Images[image_index]);

                System.Drawing.Imaging.ImageAttributes imAtt =
                              new System.Drawing.Imaging.ImageAttributes();

                // The top-left pixel colour is both ends of the key range, so every pixel of
                // exactly that colour is drawn transparent.
                imAtt.SetColorKey(image.GetPixel(0, 0), image.GetPixel(0, 0));
                // Drawn at its own size at (image_x, image_y), which is why Show shifts the label
                // right by imageList.ImageSize.Width.
                Rectangle dr = new Rectangle(image_x, image_y, image.Width, image.Height);
                e.Graphics.DrawImage(image, dr, 0, 0, image.Width, image.Height, GraphicsUnit.Pixel, imAtt);

                image.Dispose();
            }
        }

        /// <summary>
        /// Runs when the form loses activation; turns the wait cursor back on only if it was on
        /// when Show was called.
        /// </summary>
        private void MyMessageBox_Deactivate(object sender, EventArgs e)
        {
            if (my_wait_cursor_on)
            {
                MainForm.CursorWaitOn();
            }
            // Processes pending window messages so that the cursor change and any repaint take
            // effect right away.
            Application.DoEvents();
        }
    }
}
