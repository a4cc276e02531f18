/*
 * A single-line text box for data forms whose Value is its Text. Tab, Shift+Tab, Enter and the Up
 * and Down arrows raise Switch to ask the form to move focus forward or back, and reaching
 * MaxLength asks to move forward by itself. PropertyChanged reports Value only when the text
 * differs from the last text seen. SetDataSource turns a table's first column into autocomplete
 * suggestions.
 */
namespace DALNORIO.Libs.EvbeRia.DataControls
{
    using System;
    using System.ComponentModel;
    using System.Data;
    using System.Drawing;
    using System.Linq;
    using System.Windows.Forms;

    public class DataTextBox : TextBox, IDataFormControl, INotifyPropertyChanged, IControlErrorIcon
    {
        /// <summary>
        /// Event służący do sygnalizowania wszelkich zmian wglądem kontrolki
        /// </summary>
        public event PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// Event służący do sygnalizowania przemieszczenia się do nowej lub poprzedniej kontrolki
        /// </summary>
        public event SwitchEventHandler Switch;

        /// <summary>
        /// Last text reported through PropertyChanged; it filters out TextChanged events that leave
        /// the text unchanged.
        /// </summary>
        private string oldValue = string.Empty;

        /// <summary>
        /// Inicjuje obiekt klasy <see cref="DataTextBox"/> 
        /// </summary>
        public DataTextBox()
        {
            // The constructor attaches the handlers that give select-on-enter, key navigation and
            // change notification.
            this.Multiline = false;
            this.BorderStyle = BorderStyle.Fixed3D;

            this.Enter += this.DataTextBox_Enter;
            this.TextChanged += this.DataTextBox_TextChanged;
            this.KeyDown += this.DataTextBox_KeyDown;
            this.ErrorIconAlignment = ErrorIconAlignment.MiddleRight;
            this.ErrorIconPadding = 0;
            this.ErrorIconVisible = false;
        }

        [Browsable(false)]
        public Control ControlObject
        {
            get { return this; }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        public string DictonaryName { get; set; }

        [Browsable(false)]
        public bool Editable
        {
            get
            {
                return !ReadOnly;
            }

            set
            {
                ReadOnly = !value;
            }
        }

        [Category("Error Icon")]
        [Description("Położenie ikonki błędu w odniesieniu do kontrolki.")]
        public ErrorIconAlignment ErrorIconAlignment { get; set; }

        [Category("Error Icon")]
        [Description("Wartość przesunięcia (w px) ikonki błędu w odniesieniu do kontrolki.")]
        public int ErrorIconPadding { get; set; }

        [Category("Error Icon")]
        [Description("Widoczność ikonki błedu przy kontrolce")]
        public bool ErrorIconVisible { get; set; }

        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public object Value
        {
            get
            {
                // Returns the text itself, so an empty box yields an empty string and not null.
                return Text;
            }

            set
            {
                // Stored as the value's text; the TextChanged handler then raises PropertyChanged.
                Text = value.ToString();
            }
        }

        /// <summary>
        /// Ustala źródło danych wyszukiwania 
        /// </summary>
        /// <param name="table">tabela słownika</param>
        public void SetDataSource(DataTable table)
        {
            AutoCompleteSource = AutoCompleteSource.CustomSource;
            AutoCompleteMode = AutoCompleteMode.Suggest;

            // Each row adds its first column as text, whatever its name; calling again appends to
            // the existing suggestions.
            foreach (DataRow row in table.Select())
            {
                AutoCompleteCustomSource.Add(row[0].ToString());
            }
        }

        public void SwitchedTo(bool forward)
        {
            Select();
            SelectAll();
        }

        /// <summary>
        /// Bazowe metody inicjujące event dotyczący zmiany wartości kontrolki
        /// </summary>
        /// <param name="name">Nazwa obiektu, którego zmiana spowodowała event</param>
        protected void OnPropertyChanged(string name)
        {
            var handler = PropertyChanged;
            if (handler != null)
            {
                handler(this, new PropertyChangedEventArgs(name));
            }
        }

        private void DataTextBox_Enter(object sender, EventArgs e)
        {
            // Selecting all on entry lets typing replace the old content.
            SelectAll();
        }

        private void DataTextBox_KeyDown(object sender, KeyEventArgs e)
        {
            switch (e.KeyCode)
            {
                case Keys.Tab:
                    if (Switch != null)
                    {
                        Switch(this, !e.Shift);
                    }

                    // Marked handled even without a subscriber, so the text box never acts on
                    // these keys.
                    e.Handled = true;
                    break;
                case Keys.Return:
                case Keys.Down:
                    if (Switch != null)
                    {
                        Switch(this, true);
                    }

                    e.Handled = true;
                    break;
                case Keys.Up:
                    if (Switch != null)
                    {
                        Switch(this, false);
                    }

                    e.Handled = true;
                    break;
            }
        }

        private void DataTextBox_TextChanged(object sender, EventArgs e)
        {
            // Moves forward as soon as the text fills MaxLength, e.g. the fifth digit of a
            // five-digit field.
            if (Text.Length == MaxLength && Switch != null)
            {
                if (Switch != null)
                {
                    Switch(this, true);
                }
            }

            // A Value assignment that leaves Text unchanged raises no notification.
            if(oldValue != Text)
            {
                oldValue = Text;
                OnPropertyChanged("Value");
            }
        }
    }
}
