/*
 * A date input control built from three digit-only text boxes for year, month and day, plus a
 * DateTimePicker at the same spot with a blank custom format, whose left part is covered by the
 * text-box panel added before it. Digits are filtered in tb_KeyPress, navigation keys go through
 * ProcessKey, and leaving any box rebuilds the date in tb_Leave; picking a date in the drop-down
 * goes through the same Value setter. That setter keeps dateValue, the three boxes and the picker
 * in step and raises PropertyChanged. Moving left out of the year box or right out of the day box
 * raises Switch so the host can move to a neighbouring data control, and SwitchedTo is how focus
 * comes back in.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Globalization;
using System.Windows.Forms;

namespace DALNORIO.Libs.EvbeRia.DataControls
{
    public partial class DataCalendar : UserControl, IDataFormControl, INotifyPropertyChanged, IControlErrorIcon
    {
        /// <summary>
        /// Explicit accessors keep the handlers in propertyChanged so that OnPropertyChanged can
        /// invoke the combined delegate directly.
        /// </summary>
        public event PropertyChangedEventHandler PropertyChanged
        {
            add
            {
                this.propertyChanged = (PropertyChangedEventHandler)Delegate.Combine(this.propertyChanged, value);
            }
            remove
            {
                this.propertyChanged = (PropertyChangedEventHandler)Delegate.Remove(this.propertyChanged, value);
            }
        }
        private PropertyChangedEventHandler propertyChanged;

        /// <summary>
        /// Raised with true to hand focus to the next data control and false for the previous one;
        /// ProcessKey raises it only from the outer edges of the date.
        /// </summary>
        public event SwitchEventHandler Switch
        {
            add
            {
                this.switchEvent = (SwitchEventHandler)Delegate.Combine(this.switchEvent, value);
            }
            remove
            {
                this.switchEvent = (SwitchEventHandler)Delegate.Remove(this.switchEvent, value);
            }
        }

        private SwitchEventHandler switchEvent;

        /// <summary>
        /// Backing store for Value; null means no complete valid date, while the text boxes may
        /// still hold partial input.
        /// </summary>
        private DateTime? dateValue = null;

        public DataCalendar()
        {

            this.TabIndexChanged += new EventHandler(DataCalendar_TabIndexChanged);

            // This call is required by the designer.
            InitializeComponent();

            // Clears the "yyyy", "MM" and "dd" placeholder text set by the designer, so the boxes
            // start empty and tb_Leave finds no parsable date.
            tbDay.Text = string.Empty;
            tbMonth.Text = string.Empty;
            tbYear.Text = string.Empty;


            // KeyDown handles navigation and Backspace, KeyPress handles digits and Leave rebuilds
            // the date; each KeyDown handler tells ProcessKey its box by position, 1 year, 2
            // month, 3 day.
            tbYear.KeyDown += new KeyEventHandler(tbYear_KeyDown);
            tbMonth.KeyDown += new KeyEventHandler(tbMonth_KeyDown);
            tbDay.KeyDown += new KeyEventHandler(tbDay_KeyDown);

            tbYear.KeyPress += new KeyPressEventHandler(tb_KeyPress);
            tbMonth.KeyPress += new KeyPressEventHandler(tb_KeyPress);
            tbDay.KeyPress += new KeyPressEventHandler(tb_KeyPress);

            tbYear.Leave += new EventHandler(tb_Leave);
            tbMonth.Leave += new EventHandler(tb_Leave);
            tbDay.Leave += new EventHandler(tb_Leave);

            // CloseUp fires only when the user closes the drop-down, so the dtpDropDown.Value
            // assignment inside the Value setter does not loop back here.
            dtpDropDown.CloseUp += new EventHandler(dtpDropDown_CloseUp);

            this.ErrorIconAlignment = System.Windows.Forms.ErrorIconAlignment.MiddleRight;
            this.ErrorIconPadding = 0;
            this.ErrorIconVisible = false;
        }

        /// <summary>
        /// Gives every inner box the control's own tab index whenever that index changes.
        /// </summary>
        void DataCalendar_TabIndexChanged(object sender, EventArgs e)
        {
            tbYear.TabIndex = this.TabIndex;
            tbMonth.TabIndex = this.TabIndex;
            tbDay.TabIndex = this.TabIndex;
        }

        void dtpDropDown_CloseUp(object sender, EventArgs e)
        {
            // The picked DateTime goes through the Value setter, which refills the text boxes and
            // raises PropertyChanged only when the date differs.
            this.Value = dtpDropDown.Value;
        }

        #region user input events

        // tell whether the user input was valid
        private bool ProcessKey(Keys key, int focusPosition)
        {
            // Returns true for each key it acts on so the caller marks KeyDown handled; any other
            // key falls through to tb_KeyPress.
            switch (key)
            {
                // press key to move ahead to the next portion of the date
                case Keys.Tab:
                // The queued Right keystroke reaches the focused box's KeyDown and re-enters this
                // method as Keys.Right, so from the day box it ends in Switch(this, true).
                case Keys.Return:
                case Keys.Down:
                    // fake a "Right" key
                    SendKeys.Send("{right}");
                    return true;
                // Up mirrors this with a Left keystroke: back one box, or out of the control from
                // the year box.
                case Keys.Up:
                    SendKeys.Send("{left}");
                    return true;
                // Left and Right are consumed even when no Switch handler is attached, so the
                // caret never moves inside a box with arrow keys.
                case Keys.Left:
                    switch (focusPosition)
                    {
                        case 1:
                            // activate the previous data control
                            if (switchEvent != null)
                                switchEvent(this, false);
                            break;
                        case 2:
                            // put the focus on the year control
                            tbYear.Select();
                            tbYear.SelectAll();
                            break;
                        case 3:
                            // put the focus on the month control
                            tbMonth.Select();
                            tbMonth.SelectAll();
                            break;
                    }
                    return true;
                case Keys.Right:
                    switch (focusPosition)
                    {
                        case 1:
                            // put the focus on the month control
                            tbMonth.Select();
                            tbMonth.SelectAll();
                            break;
                        case 2:
                            // put the focus on the day control
                            tbDay.Select();
                            tbDay.SelectAll();
                            break;
                        case 3:
                            // activate the next data control
                            if (switchEvent != null)
                                switchEvent(this, true);
                            break;
                    }
                    return true;
                // Backspace drops the last character whatever the caret or selection, e.g. month
                // "12" becomes "1"; Value is not updated until the box is left.
                case Keys.Back:
                    switch (focusPosition)
                    {
                        case 1:
                            if (tbYear.Text.Length > 0)
                                // erase the last character
                                tbYear.Text = tbYear.Text.Substring(0, tbYear.Text.Length - 1);
                            tbYear.SelectAll();
                            break;

                        case 2:
                            if (tbMonth.Text.Length > 0)
                                // erase the last character
                                tbMonth.Text = tbMonth.Text.Substring(0, tbMonth.Text.Length - 1);
                            tbMonth.SelectAll();
                            break;

                        case 3:
                            if (tbDay.Text.Length > 0)
                                // erase the last character
                                tbDay.Text = tbDay.Text.Substring(0, tbDay.Text.Length - 1);
                            tbDay.SelectAll();
                            break;
                    }
                    return true;
                default:
                    return false;
            }
        }

        // when data passes through the mask
        private void tb_KeyPress(object sender, KeyPressEventArgs e)
        {
            // The sender is one of the three boxes; the switch below tells them apart by their
            // designer names.
            TextBox tb = (TextBox)sender;

            bool update = false;

            // A full box is emptied before a digit is added, so a completed field starts over:
            // year "2024" plus "1" becomes "1". Non-digit keys leave the text as it is.
            if (tb.Text.Length == tb.MaxLength && e.KeyChar >= '0' && e.KeyChar <= '9')
            {
                tb.Text = string.Empty;
            }

            // The key is appended to the whole text, not inserted at the caret or over a
            // selection; SelectAll below only highlights.
            string value = string.Format("{0}{1}", tb.Text, e.KeyChar.ToString());

            short temp;
            // NumberStyles.None accepts only plain digits, so signs, spaces and control characters
            // such as Backspace fail here and are dropped.
            if (short.TryParse(value, NumberStyles.None, CultureInfo.InvariantCulture, out temp))
            {

                switch (tb.Name)
                {
                    case "tbYear":

                        // Each box accepts only text that stays in range: month "1" then "3" gives
                        // 13 and is rejected, "1" then "2" gives 12; 0 passes so "0" can lead to
                        // "05". Day allows up to 31 in every month, and impossible dates are
                        // caught in tb_Leave.
                        if (temp >= 0 && temp <= 9999)
                        {
                            update = true;
                        }


                        break;
                    case "tbMonth":

                        if (temp >= 0 && temp <= 12)
                        {
                            update = true;
                        }

                        break;
                    case "tbDay":

                        if (temp >= 0 && temp <= 31)
                        {
                            update = true;
                        }
                        break;
                }


                if (update)
                {
                    tb.Text = value;

                    // A box reaching MaxLength (4 for year, 2 for month and day) queues a Right
                    // key, which ProcessKey turns into a move to the next box or the next control.
                    if (value.Length == tb.MaxLength)
                    {
                        SendKeys.Send("{right}");
                    }
                    else
                    {
                        tb.SelectAll();
                    }
                }
            }

            // Always handled, so the text box never inserts characters itself; every typed change
            // goes through the checks above.
            e.Handled = true;
        }

        void tb_Leave(object sender, EventArgs e)
        {
            Int16 year;
            Int16 month;
            Int16 day;

            // Runs when any of the three boxes loses focus, including moves between them. All
            // three must parse; otherwise Value becomes null, which clears all three boxes if a
            // date was set, so emptying one field of a complete date empties the others too.
            if (Int16.TryParse(tbYear.Text, out year) && Int16.TryParse(tbMonth.Text, out month) && Int16.TryParse(tbDay.Text, out day))
            {
                try
                {
                    // The DateTime constructor throws for impossible combinations such as month 0,
                    // year 0 or 31 April; that is caught below and Value becomes null.
                    Value = new DateTime(year, month, day);
                }
                catch (Exception)
                {
                    Value = null;
                }
            }
            else
            {
                Value = null;
            }
        }

        // when a special key is pushed
        void tbDay_KeyDown(object sender, KeyEventArgs e)
        {

            if (ProcessKey(e.KeyCode, 3))
                e.Handled = true;
        }

        void tbMonth_KeyDown(object sender, KeyEventArgs e)
        {
            if (ProcessKey(e.KeyCode, 2))
                e.Handled = true;
        }

        void tbYear_KeyDown(object sender, KeyEventArgs e)
        {
            if (ProcessKey(e.KeyCode, 1))
                e.Handled = true;
        }

        #endregion

        [Category("Error Icon"), Description("Widoczność ikonki błedu przy kontrolce")]
        public bool ErrorIconVisible
        {
            get;
            set;
        }

        [Category("Error Icon"), Description("Położenie ikonki błędu w odniesieniu do kontrolki.")]
        public System.Windows.Forms.ErrorIconAlignment ErrorIconAlignment
        {
            get;
            set;
        }

        [Category("Error Icon"), Description("Wartość przesunięcia (w px) ikonki błędu w odniesieniu do kontrolki.")]
        public int ErrorIconPadding
        {
            get;
            set;
        }

        [Browsable(false)]
        public Control ControlObject
        {
            get
            {
                return this;
            }
        }

        [Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public object Value
        {
            get
            {
                if (dateValue.HasValue)
                    return dateValue;
                return null;
            }
            set
            {
                // Null and DBNull both mean no date; when no date is stored the boxes are left as
                // they are, so partial input survives. Any other value must be a boxed DateTime,
                // since the (DateTime?) cast below throws InvalidCastException for other types.
                if (value == DBNull.Value || value == null)
                {
                    if (dateValue.HasValue)
                    {
                        dateValue = null;
                        OnPropertyChanged("Value");

                        tbYear.Text = string.Empty;
                        tbMonth.Text = string.Empty;
                        tbDay.Text = string.Empty;
                    }
                }
                else if ((DateTime?)value != dateValue)
                {
                    dateValue = (DateTime?)value;
                    // PropertyChanged is raised before the boxes and picker are refreshed, so a
                    // handler reading the text boxes still sees the previous text.
                    OnPropertyChanged("Value");
                    if (dateValue.HasValue)
                    {
                        // Fields are zero-padded to their MaxLength, e.g. 5 March 987 shows
                        // "0987", "03", "05", so tb_KeyPress treats them as full and restarts a
                        // field on its next digit.
                        tbYear.Text = dateValue.Value.Year.ToString().PadLeft(4, '0');
                        tbMonth.Text = dateValue.Value.Month.ToString().PadLeft(2, '0');
                        tbDay.Text = dateValue.Value.Day.ToString().PadLeft(2, '0');
                        // DateTimePicker.Value throws outside MinDate..MaxDate, so such dates only
                        // reach the text boxes and the picker keeps its previous date.
                        if (dateValue.Value >= dtpDropDown.MinDate && dateValue.Value <= dtpDropDown.MaxDate)
                            dtpDropDown.Value = dateValue.Value;
                    }
                }
            }
        }

        protected void OnPropertyChanged(String name)
        {
            if (this.propertyChanged != null)
            {
                this.propertyChanged(this, new PropertyChangedEventArgs(name));
            }
        }

        [Browsable(false)]
        public Boolean Editable
        {
            get
            {
                return true;
            }
            set
            {}
        }

        /// <summary>
        /// Entering forward lands on the year box and backward on the day box, with its text
        /// selected so the next digit restarts it.
        /// </summary>
        public void SwitchedTo(bool forward)
        {
            if (forward)
            {
                tbYear.Select();
                tbYear.SelectAll();
            }
            else
            {
                tbDay.Select();
                tbDay.SelectAll();
            }
        }

        /// <summary>
        /// Follows ActiveControl down nested containers, e.g. form to this control to tbMonth, and
        /// returns the innermost; a non-container argument comes back unchanged, and a container
        /// with no active control yields null.
        /// </summary>
        static public Control FindFocusedControl(Control control)
        {
            var container = control as IContainerControl;
            while (container != null)
            {
                control = container.ActiveControl;
                container = control as IContainerControl;
            }
            return control;
        }

        [Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public string DictonaryName
        {
            get
            {
                return null;
            }
            set
            {}
        }

        public void SetDataSource(DataTable table)
        {
        }
    }
}
