/*
 * A CheckBox that exposes its state through a Value property for data forms, in two modes. Without
 * a group, or with a group whose OneColumnValue is false, Value is a nullable bool mirrored into
 * Checked, and an int counts as checked only when it is 1. With a one-column DataCheckBoxGroup,
 * Value is handed to the group: a checked box reports its own ValueForGroup, otherwise the group's
 * value is returned. CheckedChanged notifies the group and raises PropertyChanged, and Tab,
 * Return, Up and Down are turned into Switch requests for moving between data controls.
 */
using System;
using System.Data;
using System.ComponentModel;
using System.Windows.Forms;
using System.Drawing;


namespace DALNORIO.Libs.EvbeRia.DataControls
{
    
    public class DataCheckBox : CheckBox, IDataFormControl, INotifyPropertyChanged, IControlErrorIcon
    {

        private DataCheckBoxGroup group;

        /// <summary>
        /// Value backing store outside one-column mode; stays null until a bool or int is assigned
        /// or the box is toggled.
        /// </summary>
        private bool? val;

        /// <summary>
        /// Set while the Value setter writes group.Value; a nested Value assignment on this
        /// instance during that time is ignored.
        /// </summary>
        private bool valueLock;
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
        /// Raised with true for the next data control and false for the previous one from
        /// ProcessCmdKey.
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

        public DataCheckBox()
        {
            group = null;
            valueLock = false;
            this.CheckedChanged += new EventHandler(DataCheckBox_CheckedChanged);
            this.ErrorIconAlignment = System.Windows.Forms.ErrorIconAlignment.MiddleRight;
            this.ErrorIconPadding = 0;
            this.ErrorIconVisible = false;
            this.Padding = new Padding(1);
        }

        /// <summary>
        /// Leaves the previous group before joining the new one, so this property keeps the box in
        /// one group at a time; assigning the same group again removes and re-adds it.
        /// </summary>
        [Category("DALNORIO Controls"), Description("Grupa do której należy ta kontrolka.")]
        public DataCheckBoxGroup Group
        {
            get
            {
                return group;
            }
            set
            {
                if (value == null)
                {
                    if (group != null)
                    {
                        group.Remove(this);
                    }
                    group = value;
                }
                else
                {
                    if (group != null)
                    {
                        group.Remove(this);
                    }
                    value.Add(this);
                    group = value;
                }
            }
        }

        /// <summary>
        /// In one-column mode, the number this box reports as Value while it is checked.
        /// </summary>
        [Category("DALNORIO Controls"), Description("Wartość kontrolki w grupie.")]
        public int ValueForGroup
        {
            get;
            set;
        }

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

        [Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public object Value
        {
            get
            {
                // A checked box answers with its own ValueForGroup, e.g. 3, without asking the
                // group; an unchecked one reports group.Value.
                if ((group != null) && group.OneColumnValue)
                {
                    if (Checked)
                        return ValueForGroup;

                    return group.Value;
                        
                }
                else
                {
                    return val;
                }
            }
            set
            {
                // A decimal is truncated to int (2.7 gives 2), DBNull maps to 0, and anything else
                // is unboxed as int?, so null passes through and other types throw
                // InvalidCastException.
                if ((group != null) && group.OneColumnValue)
                {
                    if (!valueLock)
                    {
                        valueLock = true;
                        if (value is decimal)
                        {
                            group.Value = (int)(decimal)value;
                        }
                        else if (value is DBNull)
                        {
                            group.Value = 0;
                        }
                        else
                        {
                            group.Value = (int?) value;
                        }
                        valueLock = false;
                        OnPropertyChanged("Value");
                    }
                }
                else if (value is bool?)
                {
                    // A null value matches neither is test, so null or DBNull outside one-column
                    // mode leaves val and Checked unchanged.
                    bool oldValue = Checked;
                    val = (bool?)value;
                    // Changing Checked runs DataCheckBox_CheckedChanged, which re-enters this
                    // setter with the new bool, finds nothing to change and raises its own
                    // PropertyChanged before the check below runs.
                    if (val.HasValue)
                        Checked = val.Value;
                    else
                        Checked = oldValue;
                    if (Checked != oldValue)
                        OnPropertyChanged("Value");
                } else if (value is int?)
                {
                    bool oldValue = Checked;
                    // Only 1 counts as checked: 0, 2 or -1 all give false. The comparison yields a
                    // plain bool, so val always has a value here.
                    val = (int?)value == 1;
                    if (val.HasValue)
                        Checked = val.Value;
                    else
                        Checked = oldValue;
                    if (Checked != oldValue)
                        OnPropertyChanged("Value");
                }
            }
        }

        public void SwitchedTo(bool forward)
        {
            Select();
        }

        /// <summary>
        /// Navigation keys are consumed and turned into Switch requests; returning true stops the
        /// default Tab handling, and the keys are swallowed even when no Switch handler is
        /// attached.
        /// </summary>
        protected override bool ProcessCmdKey(ref Message msg, Keys keyData)
        {
            switch (keyData)
            {
                case Keys.Tab:
                case Keys.Return:
                case Keys.Down:
                    if (switchEvent != null)
                        switchEvent(this, true);
                    break;
                case Keys.Up:
                case (Keys.Shift | Keys.Tab):
                    if (switchEvent != null)
                        switchEvent(this, false);
                    break;
                default:
                    return base.ProcessCmdKey(ref msg, keyData);
            }
            return true;
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            // A 1-pixel inset border marks focus; the Padding(1) set in the constructor matches
            // its width.
            if (Focused)
            {
                ControlPaint.DrawBorder(e.Graphics, ClientRectangle,
                        Color.Black, 1, ButtonBorderStyle.Inset,
                        Color.Black, 1, ButtonBorderStyle.Inset,
                        Color.Black, 1, ButtonBorderStyle.Inset,
                        Color.Black, 1, ButtonBorderStyle.Inset);
            }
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

        protected void OnPropertyChanged(String name)
        {
            if (this.propertyChanged != null)
            {
                this.propertyChanged(this, new PropertyChangedEventArgs(name));
            }
        }

        /// <summary>
        /// The group is told first, before PropertyChanged goes out. Outside one-column mode the
        /// new state goes through the Value setter so val follows Checked.
        /// </summary>
        private void DataCheckBox_CheckedChanged(object sender, EventArgs e)
        {
            if (group != null) group.Checked(this);
            if ((group != null) && group.OneColumnValue)
            {
                OnPropertyChanged("Value");
            }
            else
            {
                Value = Checked;
                OnPropertyChanged("Value");
            }
        }

        [Browsable(false)]
        public bool Editable
        {
            get
            {
                return true;
            }
            set
            {}
        }

        [Browsable(false)]
        public System.Windows.Forms.Control ControlObject
        {
            get
            {
                return this;
            }
        }

        public void SetDataSource(DataTable table)
        {
           
        }
    }
}
