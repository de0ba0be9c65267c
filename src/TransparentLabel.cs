/*
 * Draws word-wrapped text without painting its own background, so the parent's pixels show through
 * behind it. Each repaint takes two OnPaint calls: the first hides the control, makes the parent
 * repaint the area it covers, then shows it again, and the paint that follows draws the text.
 * Setting Text or TextAlign invalidates the control to start this again. Wrapping scans the text
 * character by character and breaks at the last space or dash once a line grows wider than the
 * client area.
 */
using System;
using System.Windows.Forms;
using System.Drawing;
using System.Xml.Serialization;

namespace Miteza {
public class TransparentLabel : System.Windows.Forms.Control
{
    private System.Drawing.ContentAlignment m_TextAlign = ContentAlignment.TopLeft;
    /// <summary>
    /// Switches OnPaint between the parent-refresh pass and the text-drawing pass.
    /// </summary>
    private bool bPaintOnce;

    //Override the OnPaintBackground event to stop the
    //background from repainting.
    protected override void OnPaintBackground(System.Windows.Forms.PaintEventArgs e)
    {
    }

    //Handle the TextAlign property
    public System.Drawing.ContentAlignment TextAlign
    {
        get { return m_TextAlign; }

        set
        {
            m_TextAlign = value;
            this.Invalidate();
        }
    }

    //Handle the Text property
    public override string Text
    {
        get { return base.Text; }

        set
        {
            base.Text = value;
            this.Invalidate();
        }
    }

    //Override the OnPaint event
    protected override void OnPaint(PaintEventArgs e)
    {
        // This makes the parent paint the client of the transparent control. Quite dirty...
        if (!bPaintOnce)
        {
            bPaintOnce = true;
            // While hidden, Parent.Update repaints the covered region with the parent's content.
            // Making the control visible again causes the second paint, which draws the text.
            this.Visible = false;
            this.Parent.Invalidate(this.Bounds);
            this.Parent.Update();

            this.Visible = true;
            return;
        }
        bPaintOnce = false;

        Graphics LabelG = e.Graphics;
        System.Drawing.Font MyFont = this.Font;
        SolidBrush BrushB = new SolidBrush(this.ForeColor);

        Graphics fmt = CreateGraphics();
        SizeF TextFmt = new SizeF();

        short ii;
        short Start = 0;
        short Ending = -1;
        string StrDisp;

        short yPos = 0;
        // Segments of ten characters or fewer are never measured, so they never cause a break.
        short MaxStrWidth = 10;

        bool DashChar = false;

        for (ii = 0; ii < Text.Length; ii++)
        {
            bool OkToBreak = true;
            // Set the number of characters to display.
            short StrDispLength = Convert.ToInt16(ii - Start + 1);
            if (StrDispLength > MaxStrWidth)
            {
                // Get the string that would fit
                StrDisp = Text.Substring(Start, StrDispLength);
                TextFmt = fmt.MeasureString(StrDisp, Font);

                // Check fit to control
                if (TextFmt.Width < this.ClientSize.Width)
                {
                    OkToBreak = false;
                }
            }
            else { OkToBreak = false; }

            // Find breaking position
            if ((Text[ii] == ' ') || (Text[ii] == '-'))
            {
                // Store last white char
                Ending = ii;

                if (Text[ii] == '-')
                {
                    DashChar = true;
                }
            }

            try
            {
                if ((OkToBreak) || ii == Text.Length - 1)
                {
                    // On the last character, Ending is set one past it so that all remaining text
                    // goes onto the final line.
                    if (ii == Text.Length - 1) { Ending = Convert.ToInt16(ii + 1); }
                    // If a dash has been seen since the last break and the line overflowed, the
                    // character at Ending stays on the line. Otherwise it is cut off, so a space
                    // at the break is dropped.
                    if ((DashChar & OkToBreak) != false && Ending < Text.Length)
                    {
                        StrDisp = Text.Substring(Start, Ending - Start + 1);
                    }
                    else
                    {
                        StrDisp = Text.Substring(Start, Ending - Start);
                    }
                    // The next line begins just after the break character.
                    Start = Convert.ToInt16(Ending + 1);

                    DashChar = false;

                    TextFmt = fmt.MeasureString(StrDisp, Font);
                    switch (TextAlign)
                    {
                        case ContentAlignment.TopCenter:
                            // Centring and right alignment use the full control Width, not
                            // ClientSize.
                            LabelG.DrawString(StrDisp, MyFont, BrushB, (this.Width - (int)TextFmt.Width) / 2, yPos);
                            break;
                        case ContentAlignment.TopRight:
                            LabelG.DrawString(StrDisp, MyFont, BrushB, (this.Width - (int)TextFmt.Width), yPos);
                            break;
                        case ContentAlignment.TopLeft:
                        default:
                            LabelG.DrawString(StrDisp, MyFont, BrushB, 0, yPos);
                            break;
                    }
                    // Each drawn line moves the next one down by its measured height.
                    yPos += Convert.ToInt16(TextFmt.Height);
                }
            }
            catch (Exception) { }
        }
        fmt.Dispose();

        BrushB.Dispose();
    }

}
}
