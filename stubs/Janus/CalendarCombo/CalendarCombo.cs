// Stand-in for Janus.Windows.CalendarCombo (commercial Janus WinForms date combo, not to be had).
// Only the members the program uses: a date box whose text is the date as "dd/MM/yyyy" in the
// current culture's calendar, a drop-down month calendar to pick from, and an empty (null) state.
// The program tells these controls apart by their product name, which comes from this assembly.
using System;
using System.Drawing;
using System.Globalization;
using System.Reflection;
using System.Windows.Forms;

[assembly: AssemblyProduct("Janus CalendarCombo")]

namespace Janus.Windows.CalendarCombo
{
    public enum VisualStyle
    {
        Office2003,
        Office2007
    }

    /// <summary>The month calendar that drops down under a CalendarCombo.</summary>
    public class DropDownCalendar : MonthCalendar
    {
        public VisualStyle VisualStyle { get; set; }
    }

    /// <summary>
    /// Date box: typing a whole date or picking one in the drop-down sets Value; IsNullDate shows
    /// an empty box. ValueChanged is raised when the date or its null state changes.
    /// </summary>
    public class CalendarCombo : TextBox
    {
        private const string DateFormat = "dd/MM/yyyy";

        private DateTime m_Value;
        private bool m_IsNullDate;
        private bool m_Updating;
        private readonly DropDownCalendar m_Calendar;
        private readonly Button m_DropButton;
        private readonly Button m_NullButton;
        private readonly Panel m_DropDown;
        private bool m_ShowNullButton;

        public event EventHandler ValueChanged;

        public CalendarCombo()
        {
            this.m_Value = DateTime.Today;

            this.m_DropButton = new Button();
            this.m_DropButton.Text = "\u25BC";
            this.m_DropButton.Font = new Font("Tahoma", 6f);
            this.m_DropButton.Width = 18;
            this.m_DropButton.Dock = DockStyle.Right;
            this.m_DropButton.TabStop = false;
            this.m_DropButton.Cursor = Cursors.Default;
            this.m_DropButton.Click += new EventHandler(this.DropButton_Click);
            this.Controls.Add(this.m_DropButton);

            this.m_Calendar = new DropDownCalendar();
            this.m_Calendar.MaxSelectionCount = 1;
            this.m_Calendar.DateSelected += new DateRangeEventHandler(this.Calendar_DateSelected);

            this.m_NullButton = new Button();
            this.m_NullButton.Text = "None";
            this.m_NullButton.Dock = DockStyle.Bottom;
            this.m_NullButton.Click += new EventHandler(this.NullButton_Click);
            this.m_NullButton.Visible = false;

            // The drop-down is a panel laid over the form under the box while it is open.
            this.m_DropDown = new Panel();
            this.m_DropDown.BorderStyle = BorderStyle.FixedSingle;
            this.m_DropDown.Visible = false;
            this.m_Calendar.Dock = DockStyle.Top;
            this.m_DropDown.Controls.Add(this.m_NullButton);
            this.m_DropDown.Controls.Add(this.m_Calendar);
            this.m_DropDown.Leave += new EventHandler(this.DropDown_Leave);

            this.ShowText();
        }

        public DropDownCalendar DropDownCalendar
        {
            get { return this.m_Calendar; }
        }

        /// <summary>Shows a button in the drop-down that empties the box.</summary>
        public bool ShowNullButton
        {
            get { return this.m_ShowNullButton; }
            set
            {
                this.m_ShowNullButton = value;
                this.m_NullButton.Visible = value;
            }
        }

        public DateTime Value
        {
            get { return this.m_Value; }
            set
            {
                bool changed = this.m_IsNullDate || value != this.m_Value;
                this.m_Value = value;
                this.m_IsNullDate = false;
                this.ShowText();
                if (changed) this.OnValueChanged(EventArgs.Empty);
            }
        }

        public bool IsNullDate
        {
            get { return this.m_IsNullDate; }
            set
            {
                bool changed = value != this.m_IsNullDate;
                this.m_IsNullDate = value;
                this.ShowText();
                if (changed) this.OnValueChanged(EventArgs.Empty);
            }
        }

        /// <summary>
        /// The date as shown, or "" when the date is null. Setting "" makes the date null; setting
        /// a date text sets Value.
        /// </summary>
        public override string Text
        {
            get { return base.Text; }
            set
            {
                DateTime date;
                if (value == null || value.Trim() == "")
                    this.IsNullDate = true;
                else if (TryParseDate(value, out date))
                    this.Value = date;
                else
                    base.Text = value;
            }
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing) this.m_DropDown.Dispose();
            base.Dispose(disposing);
        }

        protected virtual void OnValueChanged(EventArgs e)
        {
            if (this.ValueChanged != null) this.ValueChanged(this, e);
        }

        protected override void OnTextChanged(EventArgs e)
        {
            base.OnTextChanged(e);
            if (this.m_Updating) return;

            // While typing, only an empty box or a whole date changes the value.
            DateTime date;
            string text = base.Text.Trim();
            if (text == "")
            {
                if (!this.m_IsNullDate)
                {
                    this.m_IsNullDate = true;
                    this.OnValueChanged(EventArgs.Empty);
                }
            }
            else if (DateTime.TryParseExact(text, DateFormat, CultureInfo.CurrentCulture, DateTimeStyles.None, out date))
            {
                if (this.m_IsNullDate || date != this.m_Value)
                {
                    this.m_Value = date;
                    this.m_IsNullDate = false;
                    this.OnValueChanged(EventArgs.Empty);
                }
            }
        }

        protected override void OnLeave(EventArgs e)
        {
            // Text left half typed is read once more as any date form of the culture, else it
            // goes back to the date held.
            DateTime date;
            string text = base.Text.Trim();
            if (text != "" && !DateTime.TryParseExact(text, DateFormat, CultureInfo.CurrentCulture, DateTimeStyles.None, out date)
                && DateTime.TryParse(text, CultureInfo.CurrentCulture, DateTimeStyles.None, out date))
                this.Value = date;
            else
                this.ShowText();
            base.OnLeave(e);
        }

        protected override void OnReadOnlyChanged(EventArgs e)
        {
            this.m_DropButton.Enabled = !this.ReadOnly;
            base.OnReadOnlyChanged(e);
        }

        private static bool TryParseDate(string text, out DateTime date)
        {
            return DateTime.TryParseExact(text.Trim(), DateFormat, CultureInfo.CurrentCulture, DateTimeStyles.None, out date)
                || DateTime.TryParse(text, CultureInfo.CurrentCulture, DateTimeStyles.None, out date);
        }

        private void ShowText()
        {
            string text = this.m_IsNullDate ? "" : this.m_Value.ToString(DateFormat, CultureInfo.CurrentCulture);
            if (base.Text == text) return;
            this.m_Updating = true;
            try
            {
                base.Text = text;
            }
            finally
            {
                this.m_Updating = false;
            }
        }

        private void DropButton_Click(object sender, EventArgs e)
        {
            if (this.ReadOnly) return;
            DateTime shown = this.m_IsNullDate ? DateTime.Today : this.m_Value;
            this.m_Calendar.SetDate(shown);
            Control form = this.TopLevelControl;
            if (form == null) return;
            Size size = this.m_Calendar.PreferredSize;
            this.m_Calendar.Height = size.Height;
            this.m_DropDown.Size = new Size(size.Width + 2, size.Height + 2 + (this.ShowNullButton ? this.m_NullButton.Height : 0));
            form.Controls.Add(this.m_DropDown);
            this.m_DropDown.Location = form.PointToClient(this.PointToScreen(new Point(0, this.Height)));
            this.m_DropDown.BringToFront();
            this.m_DropDown.Visible = true;
            this.m_Calendar.Focus();
        }

        private void Calendar_DateSelected(object sender, DateRangeEventArgs e)
        {
            this.CloseDropDown();
            this.Value = e.Start.Date;
            this.Focus();
        }

        private void DropDown_Leave(object sender, EventArgs e)
        {
            this.m_DropDown.Visible = false;
        }

        private void CloseDropDown()
        {
            this.m_DropDown.Visible = false;
            if (this.m_DropDown.Parent != null) this.m_DropDown.Parent.Controls.Remove(this.m_DropDown);
        }

        private void NullButton_Click(object sender, EventArgs e)
        {
            this.CloseDropDown();
            this.IsNullDate = true;
            this.Focus();
        }
    }
}
