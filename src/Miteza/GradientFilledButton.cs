/*
 * A custom-drawn button: a plain band of the top colour above StartOffset, then a top-to-bottom
 * gradient, a black one-pixel border and centred, word-wrapped text. Every property setter and
 * every change to text or enabled state calls Invalidate, so the change shows on the next OnPaint.
 * Mouse down and up flip the pressed flag, and that flag swaps the two colours. On click, a
 * DialogResult other than None is copied to the containing form before the Click event is raised,
 * so Click handlers already see the form's result.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace Miteza
{
	/// <summary>
	/// Button with a gradient background (StartColor at the top, EndColor at the bottom); pressed,
	/// the colours swap. A DialogResult other than None is handed to the form on click.
	/// </summary>
	public class GradientFilledButton : Control
	{
		private Color startColor = Color.White;
		private Color endColor = Color.DarkGray;
		private bool showTextIn3D = true;
		private int startOffset;
		private bool pressed;

		public GradientFilledButton()
		{
			// UserPaint together with AllPaintingInWmPaint sends all drawing through OnPaint, and
			// OptimizedDoubleBuffer draws off-screen so the repaint on each press does not
			// flicker.
			SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.UserPaint | ControlStyles.OptimizedDoubleBuffer, true);
		}

		public Color StartColor { get { return startColor; } set { startColor = value; Invalidate(); } }
		public Color EndColor { get { return endColor; } set { endColor = value; Invalidate(); } }
		public bool ShowTextIn3D { get { return showTextIn3D; } set { showTextIn3D = value; Invalidate(); } }
		/// <summary>Pixels from the top where the gradient begins; above it StartColor is plain.</summary>
		public int StartOffset { get { return startOffset; } set { startOffset = value; Invalidate(); } }
		public DialogResult DialogResult { get; set; }

		protected override void OnTextChanged(EventArgs e) { base.OnTextChanged(e); Invalidate(); }
		protected override void OnEnabledChanged(EventArgs e) { base.OnEnabledChanged(e); Invalidate(); }

		protected override void OnMouseDown(MouseEventArgs e)
		{
			pressed = true; Invalidate(); base.OnMouseDown(e);
		}

		protected override void OnMouseUp(MouseEventArgs e)
		{
			pressed = false; Invalidate(); base.OnMouseUp(e);
		}

		protected override void OnClick(EventArgs e)
		{
			Form form = FindForm();
			// Setting DialogResult on a form shown with ShowDialog closes that form once the click
			// has been handled.
			if (DialogResult != DialogResult.None && form != null) form.DialogResult = DialogResult;
			base.OnClick(e);
		}

		protected override void OnPaint(PaintEventArgs e)
		{
			Graphics g = e.Graphics;
			// Pressed swaps the ends, so White over DarkGray becomes DarkGray over White.
			Color c1 = pressed ? endColor : startColor, c2 = pressed ? startColor : endColor;
			if (!Enabled) { c1 = Color.LightGray; c2 = Color.Gray; }
			Rectangle rc = ClientRectangle;
			// The offset is clamped to 0..Height-1. For example, -5 becomes 0, and 50 on a
			// 36-pixel button becomes 35, which leaves a one-pixel gradient row.
			int off = Math.Min(Math.Max(startOffset, 0), rc.Height - 1);
			using (SolidBrush b = new SolidBrush(c1)) g.FillRectangle(b, 0, 0, rc.Width, off);
			GradientFill.Fill(g, new Rectangle(0, off, rc.Width, rc.Height - off), c1, c2, GradientFill.FillDirection.TopToBottom);
			g.DrawRectangle(Pens.Black, 0, 0, rc.Width - 1, rc.Height - 1);
			TextFormatFlags f = TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter | TextFormatFlags.WordBreak;
			// The white copy is drawn first, one pixel right and down, so the real text drawn over
			// it keeps a white edge.
			if (showTextIn3D && Enabled)
				TextRenderer.DrawText(g, Text, Font, new Rectangle(1, 1, rc.Width, rc.Height), Color.White, f);
			TextRenderer.DrawText(g, Text, Font, rc, Enabled ? ForeColor : Color.DimGray, f);
		}
	}
}
