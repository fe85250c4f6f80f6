/*
 * Provides two WinForms pieces: an extender component that paints a two-color linear gradient
 * behind each Panel it extends, and a TextBox that treats its text as plain text, a whole number,
 * a decimal or true/false. The extender keeps one Paint settings object per panel in a hashtable.
 * That object is created the first time the designer or a setter touches the panel, and the
 * panel's Paint event is hooked at the same moment, so the handler can always look its settings
 * up. The text box shows raw, editable text while focused and filters keys by type. On leaving
 * focus, or when its text is changed while unfocused, it passes the text through value, which
 * turns unusable numbers into 0 and applies DataFormat. MISDataType holds the four kinds plus
 * alias names that resolve to them.
 */
namespace _eClaim.Framework.Components
{
    /// <summary>
    /// The designer matches each ProvideProperty name to a GetName/SetName pair on this class that
    /// takes the extended control. ColorI, ColorII and Orientation are backed by the pairs below.
    /// </summary>
    [System.ComponentModel.ProvideProperty("ColorI", typeof(System.Windows.Forms.Control))]
    [System.ComponentModel.ProvideProperty("ColorII", typeof(System.Windows.Forms.Control))]
    [System.ComponentModel.ProvideProperty("lineColor", typeof(System.Windows.Forms.Control))]
    [System.ComponentModel.ProvideProperty("Orientation", typeof(System.Windows.Forms.Control))]
    [System.ComponentModel.ProvideProperty("GradientFillStyle", typeof(System.Windows.Forms.Control))]
    public class _eClaim_Panel : System.ComponentModel.Component, System.ComponentModel.IExtenderProvider
    {
        private System.ComponentModel.IContainer components;
        private System.Windows.Forms.ErrorProvider ErrProvider;
        /// <summary>
        /// Holds one Paint per extended control, keyed by the control itself. Within this class
        /// only GetPaint adds entries, and it wires the control's Paint event at the same time.
        /// </summary>
        internal System.Collections.Hashtable paintByPanel;

        /// <summary>
        /// Adding itself to the container lets the form's component container dispose it along with
        /// the form.
        /// </summary>
        public _eClaim_Panel(System.ComponentModel.IContainer container) : this()
        {
            if (container != null) container.Add(this);
        }

        public _eClaim_Panel()
        {
            this.ErrProvider = new System.Windows.Forms.ErrorProvider();
            this.paintByPanel = new System.Collections.Hashtable();
            this.InitializeComponent();
        }

        protected override void Dispose(bool disposing)
        {
            try
            {
                if (disposing && this.components != null)
                    this.components.Dispose();
            }
            finally
            {
                base.Dispose(disposing);
            }
        }

        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
        }

        /// <summary>
        /// Asking about a Panel has a side effect: it registers the panel at once, with a fresh
        /// Paint whose colors are Color.Empty. From then on the getters return those stored values
        /// rather than their White fallback. Any other control type returns false and stays
        /// unregistered.
        /// </summary>
        public bool CanExtend(object extendee)
        {
            if (extendee is System.Windows.Forms.Panel)
            {
                this.GetPaint((System.Windows.Forms.Control)extendee);
                return true;
            }
            else
            {
                return false;
            }
        }

        /// <summary>
        /// The Contains check keeps the Paint handler from being attached twice to one control, so
        /// repeated designer queries or setter calls reuse a single settings object and a single
        /// subscription.
        /// </summary>
        private Paint GetPaint(System.Windows.Forms.Control xControl)
        {
            if (this.paintByPanel.Contains(xControl))
                return (Paint)this.paintByPanel[xControl];
            else
            {
                Paint pntObject = new Paint();
                this.paintByPanel.Add(xControl, pntObject);
                xControl.Paint += new System.Windows.Forms.PaintEventHandler(this.Panel_Paint);
                return pntObject;
            }
        }

        private void Panel_Paint(object sender, System.Windows.Forms.PaintEventArgs e)
        {
            // The sender is the control whose Paint event GetPaint hooked, so its entry in
            // paintByPanel already exists.
            System.Windows.Forms.Panel panel = (System.Windows.Forms.Panel)sender;
            Paint paintObject = (Paint)this.paintByPanel[panel];
            System.Drawing.Color color1 = paintObject.ColorI;
            System.Drawing.Color color2 = paintObject.ColorII;
            // This cast works by number because TypeOrientation lists its members in the same
            // order as LinearGradientMode: Horizontal 0, Vertical 1, ForwardDiagonal 2,
            // BackwardDiagonal 3.
            System.Drawing.Drawing2D.LinearGradientMode mode = (System.Drawing.Drawing2D.LinearGradientMode)paintObject.Orientation;
            // The gradient rectangle spans the whole panel from its own origin, so the fill covers
            // the full client area.
            if (panel.Width <= 0 || panel.Height <= 0)
                return;
            // LinearGradientBrush rejects a rectangle with zero width or height, which is why the
            // size check comes first. A collapsed panel simply skips painting.
            System.Drawing.Brush brush = new System.Drawing.Drawing2D.LinearGradientBrush(new System.Drawing.Rectangle(new System.Drawing.Point(0, 0), panel.Size), color1, color2, mode);
            e.Graphics.FillRectangle(brush, new System.Drawing.Rectangle(new System.Drawing.Point(0, 0), panel.Size));
        }

        [System.ComponentModel.Description("สีที่ต้องการไล่สี(สีข้างบน)")]
        [System.ComponentModel.Category("สีที่ใช้")]
        public System.Drawing.Color GetColorI(System.Windows.Forms.Control xControl)
        {
            // Reading does not register the control, so an unregistered control reports White
            // without gaining a paint handler.
            if (this.paintByPanel.Contains(xControl))
                return ((Paint)this.paintByPanel[xControl]).ColorI;
            else
            {
                return System.Drawing.Color.White;
            }
        }

        public void SetColorI(System.Windows.Forms.Control xControl, System.Drawing.Color xValue)
        {
            this.GetPaint(xControl).ColorI = xValue;
        }

        [System.ComponentModel.Description("สีที่ต้องการไล่สี(สีข้างล่าง)")]
        [System.ComponentModel.Category("สีที่ใช้")]
        public System.Drawing.Color GetColorII(System.Windows.Forms.Control xControl)
        {
            if (this.paintByPanel.Contains(xControl))
                return ((Paint)this.paintByPanel[xControl]).ColorII;
            else
            {
                return System.Drawing.Color.White;
            }
        }

        public void SetColorII(System.Windows.Forms.Control xControl, System.Drawing.Color xValue)
        {
            this.GetPaint(xControl).ColorII = xValue;
        }

        [System.ComponentModel.Description("รูปแบบที่ใช้ไล่สี")]
        [System.ComponentModel.Category("สีที่ใช้")]
        public System.Drawing.Drawing2D.LinearGradientMode GetOrientation(System.Windows.Forms.Control xControl)
        {
            // Horizontal matches the zero value that a new Paint's Orientation starts with.
            if (this.paintByPanel.Contains(xControl))
                return (System.Drawing.Drawing2D.LinearGradientMode)((Paint)this.paintByPanel[xControl]).Orientation;
            else
            {
                return System.Drawing.Drawing2D.LinearGradientMode.Horizontal;
            }
        }

        public void SetOrientation(System.Windows.Forms.Control xControl, System.Drawing.Drawing2D.LinearGradientMode xValue)
        {
            // Converts back to TypeOrientation by the same numeric correspondence that Panel_Paint
            // relies on.
            this.GetPaint(xControl).Orientation = (Paint.TypeOrientation)xValue;
        }
    }

    public class _eClaim_TextBox : System.Windows.Forms.TextBox
    {
        private System.ComponentModel.IContainer components;

        /// <summary>
        /// Holds the text as it was when focus arrived; Escape restores it.
        /// </summary>
        private string oldText;
        private MISDataType m_DataType;
        private string m_DataFormat;
        private bool m_UseUpDownAsTab;
        /// <summary>
        /// Holds the background color saved on focus, so LostFocus can undo the LightCyan
        /// highlight.
        /// </summary>
        private System.Drawing.Color m_defaultColor;

        public _eClaim_TextBox(System.ComponentModel.IContainer container)
            : this()
        {
            if (container != null) container.Add(this);
        }

        protected override void Dispose(bool disposing)
        {
            try
            {
                if (disposing && this.components != null)
                    this.components.Dispose();
            }
            finally
            {
                base.Dispose(disposing);
            }
        }

        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
        }

        public _eClaim_TextBox()
        {
            this.GotFocus += new System.EventHandler(this.MISText_GotFocus);
            this.KeyDown += new System.Windows.Forms.KeyEventHandler(this.MISText_KeyDown);
            this.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.MISText_KeyPress);
            this.LostFocus += new System.EventHandler(this.MISText_LostFocus);
            this.TextChanged += new System.EventHandler(this._SOLNEZA_TextBox_TextChanged);
            this.m_DataType = MISDataType.Text;
            this.m_DataFormat = "";
            this.m_UseUpDownAsTab = true;
            this.Font = new System.Drawing.Font("Tahoma", 9.0f);
        }

        [System.ComponentModel.DefaultValue("")]
        public string DataFormat
        {
            get
            {
                return this.m_DataFormat;
            }

            set
            {
                // Reassigning value from the current text reformats it at once. For example, an
                // Integer box holding "1234" given "#,##0" shows "1,234".
                this.m_DataFormat = value;
                this.value = Text;
            }
        }

        [System.ComponentModel.Browsable(true)]
        public bool UseUpDownAsTab
        {
            get
            {
                return this.m_UseUpDownAsTab;
            }

            set
            {
                this.m_UseUpDownAsTab = value;
            }
        }

        /// <summary>
        /// Parsing uses the VB conversions, so text that will not convert throws here; callers run
        /// it only after value has replaced non-numeric text with "0". A whole number too large for
        /// an Integer becomes 0 in the same way.
        /// </summary>
        private void FormatData()
        {
            // Each assignment to Text that changes it raises TextChanged; while the box is
            // unfocused, that handler runs value's setter again on the new text.
            switch (this.m_DataType)
            {
                case MISDataType.Integer:
                    int intValue;
                    try
                    {
                        // A decimal string is rounded to a whole number with halves going to the
                        // even neighbour, so "2.5" gives 2 and "3.5" gives 4.
                        intValue = Microsoft.VisualBasic.CompilerServices.Conversions.ToInteger(Text);
                    }
                    catch (System.OverflowException)
                    {
                        intValue = 0;
                    }
                    // An empty format gives the general form, for example "1234".
                    Text = intValue.ToString(this.m_DataFormat);
                    break;

                case MISDataType.Double:
                    double dblValue = Microsoft.VisualBasic.CompilerServices.Conversions.ToDouble(Text);
                    // For example, 1234.5 with "#,##0.00" gives "1,234.50" under a culture that
                    // groups with commas and uses a period for decimals.
                    Text = dblValue.ToString(this.m_DataFormat);
                    break;
            }
        }

        [System.ComponentModel.Browsable(false)]
        public object value
        {
            get
            {
                // For the numeric types, reading has a side effect: empty or non-numeric text is
                // overwritten with "0" before it is converted.
                switch (this.m_DataType)
                {
                    case MISDataType.Text:
                        // Empty text reads as DBNull. The comparison is binary, so only a truly
                        // empty string matches.
                        if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(Text, "", false) == 0)
                            return System.DBNull.Value;
                        return Text;

                    case MISDataType.Integer:
                        if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(Text, "", false) == 0)
                            Text = "0";
                        if (Microsoft.VisualBasic.Information.IsNumeric(Text) == false)
                            Text = "0";
                        return Microsoft.VisualBasic.CompilerServices.Conversions.ToInteger(Text);

                    case MISDataType.Double:
                        if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(Text, "", false) == 0)
                            Text = "0";
                        if (Microsoft.VisualBasic.Information.IsNumeric(Text) == false)
                            Text = "0";
                        return Microsoft.VisualBasic.CompilerServices.Conversions.ToDouble(Text);

                    case MISDataType.Boolean:
                        // The match is binary and case-sensitive: "True" reads as true, while
                        // "true" or any other text reads as false.
                        if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(Text, "True", false) == 0)
                            return true;
                        else
                            return false;

                    default:
                        // Reached only by a DataType value outside the four named members, since
                        // every alias equals one of them.
                        return "";
                }
            }

            set
            {
                // Concatenating with "" turns null or DBNull into an empty string, which the
                // numeric branches then replace with "0".
                string tmpData = value + "";
                switch (this.m_DataType)
                {
                    case MISDataType.Text:
                        Text = value + "";
                        break;

                    case MISDataType.Integer:
                    case MISDataType.Double:
                        // Integer and Double share the cleanup here; FormatData then applies the
                        // type-specific parse and format.
                        if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(tmpData, "", false) == 0)
                            tmpData = "0";
                        if (Microsoft.VisualBasic.Information.IsNumeric(tmpData) == false)
                            tmpData = "0";
                        Text = tmpData;
                        FormatData();
                        break;

                    case MISDataType.Boolean:
                        // Anything but an exact "True" is stored as "False". A bool true passed in
                        // becomes "True" through its ToString.
                        if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(tmpData, "True", false) == 0)
                            tmpData = "True";
                        else
                            tmpData = "False";
                        Text = tmpData;
                        break;
                }
            }
        }

        [System.ComponentModel.DefaultValue(typeof(MISDataType), "Text")]
        public MISDataType DataType
        {
            get
            {
                return this.m_DataType;
            }

            set
            {
                // Changing the type re-normalizes the existing text through value. For example,
                // "abc" becomes "0" under Integer and "False" under Boolean.
                this.m_DataType = value;
                switch (this.m_DataType)
                {
                    case MISDataType.Text:
                        TextAlign = System.Windows.Forms.HorizontalAlignment.Left;
                        this.value = Text;
                        break;

                    case MISDataType.Integer:
                        TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
                        this.value = Text;
                        break;

                    case MISDataType.Double:
                        TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
                        this.value = Text;
                        break;

                    case MISDataType.Boolean:
                        TextAlign = System.Windows.Forms.HorizontalAlignment.Left;
                        this.value = Text;
                        break;
                }
            }
        }

        private void MISText_GotFocus(object sender, System.EventArgs e)
        {
            // The text and color are captured before anything below alters them, so Escape and
            // LostFocus restore the state from before this edit.
            this.oldText = Text;
            this.m_defaultColor = this.BackColor;
            this.BackColor = System.Drawing.Color.LightCyan;
            switch (this.m_DataType)
            {
                case MISDataType.Integer:
                    // A bare "0" is cleared so the user types a fresh number instead of appending
                    // digits to the zero.
                    if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(Text, "0", false) == 0)
                        Text = "";
                    break;

                case MISDataType.Double:
                    if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(Text, "", false) == 0)
                        Text = "0";
                    // Strips formatting back to plain number text, so "1,234.50" becomes "1234.5".
                    // These writes happen while focused, so the TextChanged handler leaves them
                    // alone.
                    Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.CompilerServices.Conversions.ToDouble(Text));
                    // Selecting everything lets the first keystroke replace the whole value.
                    SelectAll();
                    if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(this.m_DataFormat, "#,##0.00", false) == 0)
                        if (Microsoft.VisualBasic.CompilerServices.Conversions.ToDouble(Text) == 0d)
                            Text = "";
                    break;
            }
        }

        private void MISText_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            // With the option off, the arrow keys keep their normal TextBox behaviour.
            if (this.m_UseUpDownAsTab == false)
                return;

            switch (e.KeyCode)
            {
                case System.Windows.Forms.Keys.Up:
                    // Marking the key handled stops the caret from moving. "+{TAB}" is Shift+Tab,
                    // which moves focus to the previous control in tab order.
                    e.Handled = true;
                    System.Windows.Forms.SendKeys.Send("+{TAB}");
                    break;

                case System.Windows.Forms.Keys.Down:
                    e.Handled = true;
                    System.Windows.Forms.SendKeys.Send("{TAB}");
                    break;
            }
        }

        private void MISText_KeyPress(object sender, System.Windows.Forms.KeyPressEventArgs e)
        {
            // Code 13 is Enter. It is turned into a Tab, so leaving the box triggers LostFocus and
            // its formatting.
            if (Microsoft.VisualBasic.Strings.Asc(e.KeyChar) == 13)
            {
                e.Handled = true;
                System.Windows.Forms.SendKeys.Send("{TAB}");
            }
            else if (Microsoft.VisualBasic.Strings.Asc(e.KeyChar) == 27)
            {
                // Code 27 is Escape. It discards this edit by restoring the text captured when
                // focus arrived.
                e.Handled = true;
                Text = this.oldText;
                SelectAll();
            }
            else
            {
                switch (this.m_DataType)
                {
                    case MISDataType.Integer:
                        {
                            int c = Microsoft.VisualBasic.Strings.Asc(e.KeyChar);
                            // Only the digits '0'–'9' (codes 48–57) and Backspace (8) pass, so a
                            // minus sign or separator cannot be typed, though value can still set
                            // one.
                            if ((c < 48 | c > 57) && c != 8)
                            {
                                e.Handled = true;
                            }
                            break;
                        }

                    case MISDataType.Double:
                        {
                            int c = Microsoft.VisualBasic.Strings.Asc(e.KeyChar);
                            if ((c < 48 | c > 57) && c != 8)
                            {
                                // A period (46) is accepted only while the text has none yet,
                                // which allows a single decimal point.
                                if (c == 46)
                                {
                                    if (Microsoft.VisualBasic.Strings.InStr(Text, ".", Microsoft.VisualBasic.CompareMethod.Binary) > 0)
                                        e.Handled = true;
                                }
                                else
                                    e.Handled = true;
                            }
                            break;
                        }

                    case MISDataType.Boolean:
                        // T or F sets the whole text to "True" or "False". Every other key,
                        // Backspace included, is swallowed.
                        switch (e.KeyChar)
                        {
                            case 'F':
                            case 'f':
                                e.Handled = true;
                                Text = "False";
                                SelectAll();
                                break;

                            case 'T':
                            case 't':
                                e.Handled = true;
                                Text = "True";
                                SelectAll();
                                break;

                            default:
                                e.Handled = true;
                                break;
                        }
                        break;
                }
            }
        }

        private void MISText_LostFocus(object sender, System.EventArgs e)
        {
            // Assigning value here normalizes and formats what was typed. For example, a Double
            // box with "#,##0.00" turns "1234.5" into "1,234.50", and an empty Integer box becomes
            // "0".
            this.BackColor = this.m_defaultColor;
            value = Text;
        }

        private void _SOLNEZA_TextBox_TextChanged(object sender, System.EventArgs e)
        {
            // Skipping while focused keeps typing from being reformatted mid-edit. A Text
            // assignment made while unfocused is formatted immediately.
            if (Focused)
                return;

            value = Text;
        }
    }
}
namespace _eClaim.Framework.Components
{


    /// <summary>
    /// Holds the per-panel settings object that _eClaim_Panel stores in paintByPanel and reads on
    /// every Paint event.
    /// </summary>
    public class Paint
    {
        /// <summary>
        /// The member order must match LinearGradientMode, because _eClaim_Panel converts between
        /// the two by number.
        /// </summary>
        public enum TypeOrientation
        {
            Horizontal,
            Vertical,
            ForwardDiagonal,
            BackwardDiagonal
        }

        private System.Drawing.Color colorI_;
        public System.Drawing.Color ColorI
        {
            get
            {
                return this.colorI_;
            }
            set
            {
                this.colorI_ = value;
            }
        }

        private System.Drawing.Color colorII_;
        public System.Drawing.Color ColorII
        {
            get
            {
                return this.colorII_;
            }
            set
            {
                this.colorII_ = value;
            }
        }

        private System.Drawing.Drawing2D.LinearGradientMode gradientFillStyle_;
        /// <summary>
        /// Panel_Paint takes its gradient direction from Orientation, not from this property.
        /// </summary>
        [System.ComponentModel.RefreshProperties(System.ComponentModel.RefreshProperties.Repaint)]
        public System.Drawing.Drawing2D.LinearGradientMode GradientFillStyle
        {
            get
            {
                return this.gradientFillStyle_;
            }
            set
            {
                this.gradientFillStyle_ = value;
            }
        }

        public override string ToString()
        {
            // Returns a fixed label, whatever the colors hold.
            return "GradientFill";
        }

        private System.Drawing.Size linePI;
        private System.Drawing.Size linePII;
        /// <summary>
        /// sizeP and LocationP both read and write linePI, so setting either one changes the value
        /// seen through the other.
        /// </summary>
        public System.Drawing.Size sizeP
        {
            get
            {
                return this.linePI;
            }
            set
            {
                this.linePI = value;
            }
        }

        public System.Drawing.Size LocationP
        {
            get
            {
                return this.linePI;
            }
            set
            {
                this.linePI = value;
            }
        }

        private System.Drawing.Color lineColor_;
        public System.Drawing.Color lineColor
        {
            get
            {
                return this.lineColor_;
            }
            set
            {
                this.lineColor_ = value;
            }
        }

        /// <summary>
        /// A new Paint starts at Horizontal, the zero member.
        /// </summary>
        private TypeOrientation Orientation_;
        public TypeOrientation Orientation
        {
            get
            {
                return this.Orientation_;
            }
            set
            {
                this.Orientation_ = value;
            }
        }
    }

    /// <summary>
    /// Every switch in _eClaim_TextBox tests only the four base members. Each alias below equals
    /// one of them, so it gets the same alignment, key filtering and formatting, for example
    /// Currency behaves exactly like Double.
    /// </summary>
    public enum MISDataType
    {
        Text,
        Integer,
        Double,
        Boolean,

        // Other names the screens' designers use: boxes formatted "#,##0.00" (money, decimals)
        // take Double, count and quantity boxes take Integer. Numeric and Number also appear on a
        // few unformatted count boxes; Double shows those as plain numbers too.
        Numeric = Double,
        Currency = Double,
        Number = Double,
        Decimal = Double,
        eClaim_Currency = Double,
        MoneyIcon = Double,
        DecimalNumber = Double,
        DbData = Double,
        Curency = Double,
        decimal_type = Double,
        IntType = Integer,
        WholeNumber = Integer,
        eClaim_Integer = Integer,
        Int = Integer,
        Numeric_Integer = Integer,
        MISNumeric = Integer,
        DbNumeric = Integer
    }
}
