/*
 * Checks what Form1 paints by calling its OnPaint from a subclass onto a white 300 by 300 bitmap.
 * It then samples pixels: black at the centre, right and top points, and white near a corner.
 */
using System.Drawing;
using System.Windows.Forms;
using Xunit;

namespace func1.Tests
{
    public class Form1Tests
    {
        // Form1 with its painting raised onto a bitmap instead of the screen.
        private class PaintedForm1 : Form1
        {
            public Bitmap PaintOnBitmap()
            {
                var bitmap = new Bitmap(300, 300);
                using (var graphics = Graphics.FromImage(bitmap))
                {
                    graphics.Clear(Color.White);
                    // OnPaint is protected, so only a subclass can call it here; the clip
                    // rectangle spans the whole bitmap.
                    OnPaint(new PaintEventArgs(graphics, new Rectangle(0, 0, 300, 300)));
                }
                return bitmap;
            }
        }

        [Fact]
        public void PaintDrawsTheRingOfCircles()
        {
            using (var form = new PaintedForm1())
            {
                form.Show();
                var bitmap = form.PaintOnBitmap();
                Assert.Equal(Color.Black.ToArgb(), bitmap.GetPixel(150, 150).ToArgb());
                // This and the next point both lie 120 pixels from the centre (150,150).
                Assert.Equal(Color.Black.ToArgb(), bitmap.GetPixel(270, 150).ToArgb());
                Assert.Equal(Color.Black.ToArgb(), bitmap.GetPixel(150, 30).ToArgb());
                // The corner keeps the white fill from Clear.
                Assert.Equal(Color.White.ToArgb(), bitmap.GetPixel(5, 5).ToArgb());
            }
        }
    }
}
