/*
 * Clicks Form1's Button1 and checks that TextBox1 then holds the quotation split by CRLF across
 * two lines.
 */
using System.Windows.Forms;
using Xunit;

namespace out2.Tests
{
    public class Form1Tests
    {
        [Fact]
        public void ButtonShowsTheQuotationOnTwoLines()
        {
            using (var form = new Form1())
            {
                form.Show();
                ((Button)form.Controls["Button1"]).PerformClick();
                Assert.Equal("我思う\r\n故に我あり", form.Controls["TextBox1"].Text);
            }
        }
    }
}
