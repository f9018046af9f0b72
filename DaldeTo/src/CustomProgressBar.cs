/*
 * Paints a progress bar by hand: the themed empty bar when visual styles allow, then a fill
 * rectangle scaled to Value, then a centred label. The label is the Tag text if Tag is set,
 * otherwise the rounded percentage.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace DaldeTo;

public class CustomProgressBar : ProgressBar
{
    public System.Drawing.Brush? PBrush;

    public string? DText;

    public CustomProgressBar()
    {
        base.SetStyle(ControlStyles.UserPaint | ControlStyles.AllPaintingInWmPaint, true);
    }

    protected override void OnPaint(PaintEventArgs e)
    {
        System.Drawing.Rectangle rec = ClientRectangle;
        var width = (double)rec.Width;
        // When Maximum does not exceed Minimum, the fraction is 1.0, so the bar paints full and
        // reads 100%.
        double num = Maximum > Minimum ? (double)(Value - Minimum) / (double)(Maximum - Minimum) : 1.0;
        // Without a Tag, Value 1 of 0..3 gives 33.33, which rounds to 33%.
        string label = this.Tag != null ? $"{Tag}" : $"{checked((int)Math.Round(num * 100.0))}%";
        // The fill is inset 2 pixels on each side, so a 200-pixel-wide control at Value 50 of 100 gives
        // 100 - 4 = 96.
        rec.Width = checked((int)Math.Round(width * num) - 4);
        if (ProgressBarRenderer.IsSupported)
            ProgressBarRenderer.DrawHorizontalBar(e.Graphics, e.ClipRectangle);
        rec.Height = checked(rec.Height - 4);
        // The default brush is stored in the field, so it stays for later paints.
        if (PBrush == null)
            PBrush = System.Drawing.Brushes.LightBlue;

        e.Graphics.FillRectangle(PBrush, 2, 2, rec.Width, rec.Height);

        using (var font = new System.Drawing.Font(System.Drawing.FontFamily.GenericSerif, 10f))
        {
            var size = e.Graphics.MeasureString(label, font);
            var point = new System.Drawing.Point(
                checked((int)(Math.Round(base.Width / 2.0 - size.Width / 2.0)))
              , checked((int)(Math.Round(base.Height / 2.0 - size.Height / 2.0 + 2.0)))
            );
            e.Graphics.DrawString(label, font, System.Drawing.Brushes.Black, point);
        }
    }
}
