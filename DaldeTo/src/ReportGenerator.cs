/*
 * Draws a WinForms panel onto a Graphics surface: outlines for its visible child panels and the
 * text of its labels and text boxes, all moved sideways by a shift chosen from an alignment code.
 * PrintPanel works out the shift, outlines each visible direct child Panel and draws that child's
 * text, then draws the outer panel's own text. PanelLabel draws the text, placing each control
 * relative to the origin it is given. Only direct children of the outer panel and of its child
 * panels are visited.
 */
using System;
using System.Drawing;
using System.Drawing.Text;
using System.Linq;
using System.Windows.Forms;

namespace DaldeTo
{
    public class ReportGenerator
    {
        /// <summary>
        /// AlignText 1 centres the panel within the fixed width 793.700787411 and 2 puts it 10
        /// units short of that width's right edge. Any other value leaves it unshifted.
        /// </summary>
        public void PrintPanel(Panel Panel1, ref Graphics canvas, int AlignText)
        {
            int PanelX = default;
            switch (AlignText)
            {
                case 1:
                    {
                        // Example: a 400-wide panel gets round(393.700787411 / 2) = round(196.85)
                        // = 197.
                        PanelX = (int)Math.Round((793.700787411d - Panel1.Width) / 2d);
                        break;
                    }

                case 2:
                    {
                        // Example: a 400-wide panel gets round(383.700787411) = 384.
                        PanelX = (int)Math.Round(793.700787411d - Panel1.Width - 10d);
                        break;
                    }

                default:
                    {
                        PanelX = 0;
                        break;
                    }
            }

            // X and Y form the panel's origin on the canvas, and child positions are added to it.
            float X = Panel1.Location.X + PanelX;
            float Y = Panel1.Location.Y;
            foreach (var Ctrl in Panel1.Controls.OfType<Panel>())
            {
                if (Ctrl.Visible)
                {
                    // The outline takes the child's ForeColor, and the pen is disposed after each
                    // rectangle.
                    var p = new Pen(Ctrl.ForeColor, 1f);
                    var X1 = (int)Math.Round(Ctrl.Location.X + X);
                    var Y1 = (int)Math.Round(Ctrl.Location.Y + Y);
                    var W1 = Ctrl.Width;
                    var H1 = Ctrl.Height;
                    canvas.DrawRectangle(p, X1, Y1, W1, H1);
                    p.Dispose();
                    // The child's text is placed relative to the child's own top-left corner, X1
                    // and Y1.
                    PanelLabel(Ctrl, ref canvas, X1, Y1);
                }
            }

            // The outer panel's text is drawn last, so it lands on top of the child outlines.
            PanelLabel(Panel1, ref canvas, (int)Math.Round(X), (int)Math.Round(Y));
        }

        public void PanelLabel(Panel Panel1, ref Graphics canvas, int xPos, int yPos)
        {
            foreach (var Ctrl in Panel1.Controls)
            {
                // Comparing the exact runtime type name matches Label itself but not classes
                // derived from it.
                if (Ctrl.GetType().ToString() == "System.Windows.Forms.Label")
                {
                    var a = (Label)Ctrl;
                    if (a.Visible)
                    {
                        int _x = a.Location.X + xPos;
                        int _y = a.Location.Y + yPos;
                        // Centred labels are drawn into their bounds rectangle so the format can
                        // centre them. This test comes before the RightToLeft test, so a centred
                        // right-to-left label is drawn centred.
                        if (a.TextAlign == ContentAlignment.MiddleCenter)
                        {
                            float w1 = a.Width;
                            float h1 = a.Height;
                            var rectF = new RectangleF(_x, _y, w1, h1);
                            var s = new StringFormat { Alignment = StringAlignment.Center };
                            canvas.DrawString(a.Text, a.Font, Brushes.Black, rectF, s);
                            s.Dispose();
                        }
                        else if (a.RightToLeft == RightToLeft.Yes)
                        {
                            float w1 = a.Width;
                            float h1 = a.Height;
                            var rectF = new RectangleF(_x, _y, w1, h1);
                            var s = new StringFormat(StringFormatFlags.DirectionRightToLeft);
                            canvas.DrawString(a.Text, a.Font, Brushes.Black, rectF, s);
                            s.Dispose();
                        }
                        else
                        {
                            // Any other label is drawn at its top-left point, with no bounds to
                            // wrap or clip the text.
                            canvas.DrawString(a.Text, a.Font, Brushes.Black, _x, _y);
                        }
                    }
                }

                // Text boxes get the same handling as labels, keyed on HorizontalAlignment.Center,
                // and all text in both branches uses a black brush whatever the control's
                // ForeColor.
                if (Ctrl.GetType().ToString() == "System.Windows.Forms.TextBox")
                {
                    var a = (TextBox)Ctrl;
                    if (a.Visible)
                    {
                        int _x = a.Location.X + xPos;
                        int _y = a.Location.Y + yPos;
                        if (a.TextAlign == HorizontalAlignment.Center)
                        {
                            float w1 = a.Width;
                            float h1 = a.Height;
                            var rectF = new RectangleF(_x, _y, w1, h1);
                            var s = new StringFormat { Alignment = StringAlignment.Center };
                            canvas.DrawString(a.Text, a.Font, Brushes.Black, rectF, s);
                            s.Dispose();
                        }
                        else if (a.RightToLeft == RightToLeft.Yes)
                        {
                            float w1 = a.Width;
                            float h1 = a.Height;
                            var rectF = new RectangleF(_x, _y, w1, h1);
                            var s = new StringFormat(StringFormatFlags.DirectionRightToLeft);
                            canvas.DrawString(a.Text, a.Font, Brushes.Black, rectF, s);
                            s.Dispose();
                        }
                        else
                        {
                            canvas.DrawString(a.Text, a.Font, Brushes.Black, _x, _y);
                        }
                    }
                }
            }
        }
    }
}
