namespace _eClaim.Framework.Components
{
    /// <summary>
    /// Look-up grid whose KeyDown handlers also receive Enter and Tab, before the grid moves to
    /// another row or cell, so a handler picks the row that was current when the key was pressed.
    /// </summary>
    public class ucInheritedDataGridView : System.Windows.Forms.DataGridView
    {
        protected override bool IsInputKey(System.Windows.Forms.Keys keyData)
        {
            // A plain grid may treat Enter and Tab as dialog keys and move on without raising
            // KeyDown; taking them as input keys sends them through KeyDown first.
            if ((keyData & (System.Windows.Forms.Keys.Control | System.Windows.Forms.Keys.Alt)) == System.Windows.Forms.Keys.None)
            {
                switch (keyData & System.Windows.Forms.Keys.KeyCode)
                {
                    case System.Windows.Forms.Keys.Enter:
                    case System.Windows.Forms.Keys.Tab:
                        return true;
                }
            }

            return base.IsInputKey(keyData);
        }
    }
}
