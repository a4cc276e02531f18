/*
 * A WinForms text box for a decimal written with a comma, holding Scale fractional digits out of
 * Precision digits in total. Setting Precision, Scale or Signed rebuilds the base class's regexes
 * and MaxLength through UpdatePatterns. Typed '.' becomes ','. Validating normalises the text when
 * focus leaves the control, and Value parses it back using ',' as the decimal separator.
 */
using System;
using System.Windows.Forms;
using System.ComponentModel;
using System.Globalization;
namespace DALNORIO.Libs.EvbeRia.DataControls
{
    public class DataNumTextBox : DataPatternTextBox
    {
        /// <summary>
        /// The last value the Value getter parsed successfully. It is returned when the text fails
        /// to parse, and is 0 before any parse succeeds.
        /// </summary>
        private decimal lastValue;

        private int precision;
        private int scale;
        private bool signed;

        public DataNumTextBox()
        {
            base.AllowEmpty = false;
            base.NullVal = String.Empty;
            // Precision is set while scale is still 0, so the first patterns allow integers only.
            // Setting Scale then allows 8 integer and 2 fractional digits, with MaxLength 11.
            this.Precision = 10;
            this.Scale = 2;
            this.Validating += new CancelEventHandler(this.DataNumTextBox_Validating);
        }
        
        [Category("DALNORIO Controls")]
        [Description("Maksymalna liczba cyfr po przecinku w wartości kontrolki.")]
        public int Precision { get { return precision; } set { precision = value; UpdatePatterns(); } }
                
        [Category("DALNORIO Controls")]
        [Description("Maksymalna liczba cyfr w wartości kontrolki.")]
        public int Scale { get { return scale; } set { scale = value; UpdatePatterns(); } }

        [Category("DALNORIO Controls")]
        [Description("Wartość wskazująca czy kontrolka akceptuje wartości ujemne.")]
        public bool Signed { get { return signed; } set { signed = value; UpdatePatterns(); } }

        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public override object Value
        {
            get
            {
                if(TextValue == null ||( base.AllowEmpty && TextValue.Length == 0) )
                {
                    return null;
                }
                else
                {
                    decimal ret;
                    // The invariant format is cloned so its decimal separator can be set to ','.
                    // Thousands separators are masked out, so "1,234" parses as 1.234.
                    NumberFormatInfo nfi = (NumberFormatInfo)NumberFormatInfo.InvariantInfo.Clone();
                    nfi.NumberDecimalSeparator = ",";
                    if( decimal.TryParse(this.TextValue, NumberStyles.Number & ~NumberStyles.AllowThousands, nfi, out ret)){this.lastValue = ret; return ret;}
                    else{ return lastValue;}
                }
            }
            set
            {
                base.Value = value;
            }
        }

        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public new string AcceptPattern
        {
            get { return base.AcceptPattern; }
            // Assignments are ignored because UpdatePatterns sets the base pattern.
            set { }
        }

        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public new bool AllowEmpty
        {
            get { return base.AllowEmpty; }
            set { }
        }

        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public new string InputPattern
        {
            get { return base.InputPattern; }
            set { }
        }

        protected override char ParseInputKey(char keyIn)
        {
            if (keyIn == '.')
                return ',';
            else
                return keyIn;
        }

        private void DataNumTextBox_Validating(object sender, EventArgs e)
        {
            string input = this.Text;
            if (this.Text == NullVal)
                return;

            if (input.Length > 1)
            {
                // Leading zeros are trimmed and one zero is put back before a leading comma, so
                // "007,5" becomes "7,5" and "00,5" becomes "0,5".
                input = input.TrimStart('0');
                if (input.Length == 0 || input[0] == ','){ input = String.Format("0{0}", input); }
            }
            else if (input.Length != 1 && AllowEmpty ==false)
            {
                // Reached only for empty text that differs from NullVal. The text becomes NullVal
                // when AllowNull is set, otherwise "0".
                if (AllowNull)
                {
                    this.Text = NullVal;
                    return;
                }
                else
                    input = "0";
            }
            int i = input.IndexOf(',');
            if (i == -1 && scale > 0)
            {
                input = String.Format("{0},", input);
                i = input.Length - 1;
            }
            // Pads the fraction to Scale digits when the text is shorter than Precision + 1. With
            // Scale 2, "7" becomes "7," and then "7,00".
            if ( i > -1 && precision + 1 > input.Length)
                {
                    input = input.PadRight(i + scale + 1, '0');
                }

            if (this.Text != input)
            {
                this.Text = input;
            }
        }

        private void UpdatePatterns()
        {
            if (scale > 0)
            {
                // With Precision 10 and Scale 2, the integer part takes 1 to 8 digits and the
                // fraction 1 to 2. InputPattern allows zero digits, so partial entries such as "-"
                // or "5," pass while the user is typing.
                base.AcceptPattern = String.Format("^{0}[0-9]{{1,{1}}}([,][0-9]{{1,{2}}})?$", signed ? "-?" : String.Empty, precision - scale, scale);
                base.InputPattern = String.Format("^{0}[0-9]{{0,{1}}}([,][0-9]{{0,{2}}})?$", signed ? "-?" : String.Empty, precision - scale, scale);
            }
            else
            {
                base.AcceptPattern = String.Format("^{0}[0-9]{{1,{1}}}$", signed ? "-?" : String.Empty, precision);
                base.InputPattern = String.Format("^{0}[0-9]{{0,{1}}}$", signed ? "-?" : String.Empty, precision);
            }

            // Leaves room for every digit, the comma and, when Signed, a minus sign.
            this.MaxLength = precision + 1 + (signed ? 1 : 0);
        }
    }
}
