/*
 * Paints a rectangle with a two-color linear gradient running either horizontally or vertically.
 */
using System.Drawing;
using System.Drawing.Drawing2D;

namespace Miteza
{
    public sealed class GradientFill
    {
        /// <summary>
        /// Direction in which startColor blends into endColor.
        /// </summary>
        public enum FillDirection
        {
            LeftToRight = 0,
            TopToBottom = 1
        }

        public static bool Fill(Graphics gr, Rectangle rc, Color startColor, Color endColor, FillDirection fillDir)
        {
            // A zero or negative width or height draws nothing and returns false.
            if (rc.Width <= 0 || rc.Height <= 0) return false;
            // Any direction other than LeftToRight, including undefined enum values, gives a
            // vertical gradient.
            using (LinearGradientBrush brush = new LinearGradientBrush(rc, startColor, endColor,
                fillDir == FillDirection.LeftToRight ? LinearGradientMode.Horizontal : LinearGradientMode.Vertical))
            {
                gr.FillRectangle(brush, rc);
            }
            // True only after the rectangle was filled.
            return true;
        }
    }
}
