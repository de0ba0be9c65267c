/*
 * Panel that draws its background as a top-to-bottom gradient from StartColor to EndColor, first
 * into an off-screen bitmap and then onto the screen in one copy.
 */
using System.Windows.Forms;
using System.Drawing;
using System.ComponentModel;

namespace Miteza
{
	public class GradientPanel : Panel
	{
		private Color startColorValue = Color.White;
		private Color endColorValue = Color.DarkGray;
		


		
		//*****************************************


		public GradientPanel()
			{
				InitializeComponent();
			}

		public GradientPanel(IContainer container)
			{
				// Registering with the container lets it dispose this panel together with itself.
				container.Add(this);

				InitializeComponent();
			}

		public Color StartColor
			 {
				 get { return this.startColorValue; }
				 // Invalidate makes a colour change show on the next paint.
				 set { this.startColorValue = value; this.Invalidate(); }
			 }
			
		public Color EndColor
				{
					get { return this.endColorValue; }
					set { this.endColorValue = value; this.Invalidate(); }
				}
		
		/// <summary>
		/// Base is not called, so the default solid fill is replaced by the gradient.
		/// </summary>
		protected override void OnPaintBackground(PaintEventArgs e)
			{
				Bitmap bitmap = new Bitmap(this.Width, this.Height);
				Graphics graphics = Graphics.FromImage((Image)bitmap);

				GradientFill.Fill(graphics, this.ClientRectangle, this.startColorValue, this.endColorValue, GradientFill.FillDirection.TopToBottom);

				e.Graphics.DrawImage((Image)bitmap, new Point(0, 0));
				// A new bitmap and Graphics are made on every paint, so both are released here
				// each time.
				graphics.Dispose();
				((Image)bitmap).Dispose();
			}
		
		
		//*****************************************
		#region Component Designer generated code
		/// <summary> 
		/// Clean up any resources being used.
		/// </summary>
		private IContainer components = null;
		
		protected override void Dispose( bool disposing )
		{
			if( disposing && components != null)
			{
				components.Dispose();
			}
			base.Dispose( disposing );
		}

		#endregion

		private void InitializeComponent()
			{
				this.components = new System.ComponentModel.Container();
			}



	  }


}
