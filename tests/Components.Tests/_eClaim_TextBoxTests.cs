/*
 * Checks that an _eClaim_TextBox of Integer type, left holding an eleven-digit entry, shows "0"
 * once focus moves to another control.
 */
using System.Windows.Forms;
using Xunit;

namespace _eClaim.Framework.Components.Tests
{
    public class _eClaim_TextBoxTests
    {
        // An Integer box that the user leaves holding more digits than an Integer can take.
        [Fact]
        public void IntegerBoxLeftWithElevenDigitsHoldsZero()
        {
            using (Form form = new Form())
            {
                _eClaim_TextBox box = new _eClaim_TextBox();
                box.DataType = MISDataType.Integer;
                TextBox next = new TextBox();
                form.Controls.Add(box);
                form.Controls.Add(next);
                // The form is shown and its messages pumped first, because Focus only takes effect
                // on a visible control whose handle exists.
                form.Show();
                Application.DoEvents();
                box.Focus();
                box.Text = "12345678901";

                next.Focus();
                Application.DoEvents();

                Assert.Equal("0", box.Text);
            }
        }
    }
}
