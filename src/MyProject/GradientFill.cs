using System.Drawing;
using System.Drawing.Drawing2D;

namespace MyProject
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
            return true;
        }
    }
}
