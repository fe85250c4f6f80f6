using System;
using System.Data;
using System.Reflection;
using System.Windows.Forms;
using Xunit;

namespace _eClaim.Framework.Components.Tests
{
    public class ucInheritedDataGridViewTests
    {
        // As in PatientForm: a read-only look-up grid whose KeyDown handler picks the current row
        // when Enter or Tab is pressed.
        [Theory]
        [InlineData(Keys.Enter)]
        [InlineData(Keys.Tab)]
        public void KeyReachesKeyDownWithTheCurrentRow(Keys key)
        {
            DataTable dt = new DataTable();
            dt.Columns.Add("code");
            dt.Columns.Add("name");
            dt.Rows.Add("A01", "first");
            dt.Rows.Add("B02", "second");
            dt.Rows.Add("C03", "third");

            using (Form form = new Form())
            {
                ucInheritedDataGridView grid = new ucInheritedDataGridView();
                grid.AllowUserToAddRows = false;
                grid.ReadOnly = true;
                grid.SelectionMode = DataGridViewSelectionMode.FullRowSelect;
                form.Controls.Add(grid);
                Keys pressed = Keys.None;
                int pickedRow = -1;
                grid.KeyDown += (sender, e) =>
                {
                    pressed = e.KeyCode;
                    pickedRow = grid.CurrentRow.Index;
                };

                form.Show();
                grid.DataSource = dt;
                Application.DoEvents();
                grid.CurrentCell = grid.Rows[1].Cells[0];
                grid.Focus();

                Press(grid, key);

                Assert.Equal(key, pressed);
                Assert.Equal(1, pickedRow);
            }
        }

        // Delivers a key press as the message loop does: the pre-processing (dialog keys) first,
        // then the window procedure unless that consumed it. (SendKeys needs an active window,
        // which a display without a window manager never has.)
        private static void Press(Control control, Keys key)
        {
            Message m = Message.Create(control.Handle, 0x100, (IntPtr)(int)key, IntPtr.Zero);
            if (control.PreProcessControlMessage(ref m) == PreProcessControlState.MessageProcessed)
                return;
            typeof(Control).GetMethod("WndProc", BindingFlags.Instance | BindingFlags.NonPublic)
                .Invoke(control, new object[] { m });
        }
    }
}
