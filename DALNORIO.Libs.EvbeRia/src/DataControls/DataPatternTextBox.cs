using System;
using System.ComponentModel;
using System.Windows.Forms;
using System.Text.RegularExpressions;
using System.Data;
using System.Drawing;

namespace DALNORIO.Libs.EvbeRia.DataControls
{
    /// <summary>
    /// Kontrolka pola tekstowego akceptującego dane w postaci tekstowej 
    /// tylko wtedy, gdy spełniają one ustawiony wzorzec (wyrażenie regularne).
    /// </summary>
    /// <remarks>
    /// Kontrolka umożliwia filtrowanie danych już w trakcie ich wprowadzania 
    /// oraz akceptowanie danych jako <c>null</c>.
    /// </remarks>
    public class DataPatternTextBox : TextBox, IDataFormControl, INotifyPropertyChanged, IControlErrorIcon
    {
        #region IDataFormControl Members

        [Browsable(false)]
        public Control ControlObject
        {
            get { return this; }
        }

        [Browsable(false), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
        public string DictonaryName
        {
            get
            {
                // Always null, and the setter ignores its value.
                return null;
            }
            set
            {
            }
        }

        public void SetDataSource(DataTable table)
        {

        }

        [DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden), Browsable(false)]
        public virtual object Value
        {
            get
            {
                // Returns the committed TextValue, not Text. With AcceptIncomplete false it lags
                // behind Text until Validated.
                return this.TextValue;                
            }
            set
            {
                // AllowNull is checked before AllowEmpty. With both true, which is the default,
                // null and DBNull show NullVal rather than an empty box.
                if (value == null || value == DBNull.Value)
                {
                    if (this.AllowNull)
                    {
                        // Assigning Text raises TextChanged, and ParseValue turns the marker into
                        // a null TextValue. SelectAll lets the next keystroke replace the marker.
                        this.Text = this.NullVal;
                        this.SelectAll();
                    }
                    else if (this.AllowEmpty)
                    {
                        this.Text = string.Empty;
                    }
                    else
                        throw new ArgumentNullException("Value");
                }
                else
                {
                    this.Text = value.ToString();
                }
            }
        }

        private string textValue;

        [DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden), Browsable(false)]
        public string TextValue
        {
            get { return this.textValue; }
            set
            {
                // Listeners are notified only on an actual change; equal strings raise nothing.
                if (this.textValue != value)
                {
                    this.textValue = value;
                    // Raises "Value" rather than "TextValue" because the Value getter returns this
                    // field.
                    this.OnPropertyChanged("Value");
                }
            }
        }

        public void SwitchedTo(bool forward)
        {
            // Selects all content so that typing replaces it.
            this.Select();
            this.SelectAll();
        }

        public event PropertyChangedEventHandler PropertyChanged;
        protected void OnPropertyChanged(string name)
        {
            if (this.PropertyChanged != null)
                this.PropertyChanged(this, new PropertyChangedEventArgs(name));
        }

        public event SwitchEventHandler Switch;
        private bool valid = true;
        private string uncommitedText;

        #endregion

        #region ErrorIcon Members

        /// <summary>
        /// Wartość wskazująca czy ikonka błędu przy kontrolce jest widoczna.
        /// </summary>
        [Description("Widoczność ikonki błedu przy kontrolce"), Category("Error Icon")]
        public bool ErrorIconVisible
        {
            get;
            set;
        }

        /// <summary>
        /// Położenie ikonki błędu w odniesieniu do kontrolki.
        /// </summary>
        [Description("Położenie ikonki błędu w odniesieniu do kontrolki."), Category("Error Icon")]
        public ErrorIconAlignment ErrorIconAlignment
        {
            get;
            set;
        }

        /// <summary>
        /// Wartość przesunięcia (w px) ikonki błędu w odniesieniu do kontrolki.
        /// </summary>
        [Description("Wartość przesunięcia (w px) ikonki błędu w odniesieniu do kontrolki."), Category("Error Icon")]
        public int ErrorIconPadding
        {
            get;
            set;
        }

        #endregion
        /// <summary>
        /// Wartość wskazująca czy kontrolka ma akceptować wartość już w trakcie edycji czy dopiero 
        /// po zatwierdzeniu pola.
        /// </summary>
        [Description("Wartość wskazująca czy kontrolka ma akceptować wartość już w trakcie edycji czy dopiero po zatwierdzeniu pola."), Category("DALNORIO Controls")]
        public bool AcceptIncomplete { get; set; }

        /// <summary>
        /// Wzorzec (wyrażenie regularne) określający jaki ciąg znaków będzie akceptowany przez kontrolkę.
        /// </summary>
        [Description("Wzorzec (wyrażenie regularne) określający jaki ciąg znaków będzie akceptowany przez kontrolkę."), Category("DALNORIO Controls")]
        public string AcceptPattern { get; set; }

        /// <summary>
        /// Wartość wskazująca czy kontrolka akceptuje jako wartość pusty ciąg znaków.
        /// </summary>
        [Description("Wartość wskazująca czy kontrolka akceptuje jako wartość pusty ciąg znaków."), Category("DALNORIO Controls")]
        public bool AllowEmpty { get; set; }

        /// <summary>
        /// Wartość wskazująca czy kontrolka przyjmuje wartość <c>null</c>. Jeśli ustawiono <c>true</c> to 
        /// zastosowana zostanie właściwość NullVal.
        /// </summary>
        [Description("Wartość wskazująca czy kontrolka przyjmuje wartość null. Jeśli ustawiono <c>true</c> to zastosowana zostanie właściwość NullVal."), Category("DALNORIO Controls")]
        public bool AllowNull { get; set; }

        /// <summary>
        /// Wartość wskazująca czy zawartość kontrolki można edytować.
        /// </summary>
        [Browsable(false)]
        public bool Editable { get { return !this.ReadOnly; } set { this.ReadOnly = !value; } }

        /// <summary>
        /// Wartość wskazująca czy po zaakceptowaniu wprowadzonego tekstu ma następić 
        /// automatyczne przejście do następnej kontrolki.
        /// </summary>
        [Description("Wartość wskazująca czy po zaakceptowaniu wprowadzonego tekstu ma następić automatyczne przejście do następnej kontrolki."), Category("DALNORIO Controls")]
        public bool FireCompleted { get; set; }

        /// <summary>
        /// Wzorzec (wyrażenie regularne) określający jaki ciąg znaków możliwy jest do wprowadzenia w pole tekstowe 
        /// kontrolki. 
        /// </summary>
        [Description("Wzorzec (wyrażenie regularne) określający jaki ciąg znaków możliwy jest do wprowadzenia w pole tekstowe kontrolki."), Category("DALNORIO Controls")]
        public string InputPattern { get; set; }

        /// <summary>
        /// Tekst który będzie interpretowany przez kontrolkę jako wartość <c>null</c>.
        /// </summary>
        [Description("Tekst który będzie interpretowany przez kontrolkę jako wartość null."), Category("DALNORIO Controls")]
        public string NullVal { get; set; }

        /// <summary>
        /// Inicjalizuje nową instancję klasy <c>DataPatternTextBox</c>.
        /// </summary>
        public DataPatternTextBox()
        {
            this.AllowEmpty = true;
            this.AllowNull = true;
            this.NullVal = "n";
            this.FireCompleted = false;
            this.AcceptIncomplete = true;
            this.Font = new Font("Courier New", 10f);
            this.Multiline = false;
            this.BorderStyle = BorderStyle.Fixed3D;
            this.TextChanged += new EventHandler(DataPatternTextBox_TextChanged);
            this.Validating += new CancelEventHandler(DataPatternTextBox_Validating);
            this.KeyPress += new KeyPressEventHandler(DataPatternTextBox_KeyPress);
            this.KeyDown += new KeyEventHandler(DataPatternTextBox_KeyDown);
            this.Enter += new EventHandler(DataPatternTextBox_Enter);
            this.Validated += new EventHandler(DataPatternTextBox_Validated);
            // Runs after the handlers are attached, so a TextChanged raised here already goes
            // through ParseValue.
            this.Value = string.Empty;


            this.ErrorIconAlignment = ErrorIconAlignment.MiddleRight;
            this.ErrorIconPadding = 0;
            this.ErrorIconVisible = false;
        }

        /// <summary>
        /// Akcja występująca po zatwierdzeniu kontrolki.
        /// Jeśli AcceptIncomplete nie jest ustawione to zatwierdzana jest nowa wartość kontrolki.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        void DataPatternTextBox_Validated(object sender, EventArgs e)
        {
            // Commits only when the last TextChanged parse succeeded. With AcceptIncomplete true
            // the value was already committed while typing.
            if(this.valid && !this.AcceptIncomplete)                            
                this.TextValue = this.uncommitedText;
        }

        /// <summary>
        /// Akcja wywoływana w momencie wejścia w kontrolę.
        /// </summary>
        /// <param name="sender">Obiekt zdarzenia.</param>
        /// <param name="e">Argumenty zdarzenia.</param>
        /// <remarks>Zaznacza całą zawartość pola tekstowego.</remarks>
        private void DataPatternTextBox_Enter(object sender, EventArgs e)
        {
            this.SelectAll();           
        }


        /// <summary>
        /// Akcja występująca w momencie wciśnięcia klawisza.
        /// </summary>
        /// <param name="sender">Obiekt zdarzenia.</param>
        /// <param name="e">Argumenty zdarzenia.</param>
        /// <remarks>Akcja zmiany focusu na sąsiednią kontrolkę.</remarks>
        private void DataPatternTextBox_KeyDown(object sender, KeyEventArgs e)
        {
            switch (e.KeyCode)
            {
                case Keys.Tab:
                    // Shift+Tab switches backward and Tab switches forward.
                    if (this.Switch != null && this.valid)
                        this.Switch(this, !e.Shift);
                    // The key is handled even when the field is invalid or Switch has no handler,
                    // so the key does not act on the field.
                    e.Handled = true;
                    break;
                case Keys.Enter:
                case Keys.Down:                    
                    if (this.Switch != null && this.valid)
                        this.Switch(this, true);
                    e.Handled = true;
                    break;
                case Keys.Up:
                    if (this.Switch != null && this.valid)
                        this.Switch(this, false);
                    e.Handled = true;
                    break;
                // Left and Right keep their default caret movement.
                case Keys.Left:
                    break;
                case Keys.Right:
                    break;                
            }
            
       }

        /// <summary>
        /// Akcja wykonywana w momencie pisania tekstu.
        /// </summary>
        /// <param name="sender">Obiekt zdarzenia.</param>
        /// <param name="e">Argumenty zdarzenia.</param>
        /// <remarks>Sprawdza wprowadzane wartości za pomocą ustawionego wzorca.</remarks>
        void DataPatternTextBox_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Control characters such as Backspace bypass the filter. A deletion can leave text
            // that InputPattern would not allow, and ParseValue alone then decides validity.
            if (this.InputPattern != null && this.InputPattern.Length > 0 && !char.IsControl(e.KeyChar) && !this.ReadOnly)
            {
                char keyIn = this.ParseInputKey(e.KeyChar);
                int newPos = this.SelectionStart;
                // Builds the text as it would be after the key replaces the current selection. For
                // example, "abc" with selection start 1 and length 1 plus 'x' gives "axc".
                string proposedValue = this.Text.Remove(this.SelectionStart, this.SelectionLength).Insert(this.SelectionStart, keyIn.ToString());
                try
                {
                    // When the result would equal the null marker, no filtering happens and the
                    // default handling inserts the key. The marker can therefore be typed even if
                    // InputPattern rejects it: with NullVal "n", typing "n" into an empty box.
                    if (this.NullVal == null || !this.AllowNull ||  proposedValue != this.NullVal)
                    {
                        // Constructing the Regex throws for an invalid InputPattern. The catch
                        // below rethrows it out of the KeyPress handler.
                        Regex inputScreen = new Regex(this.InputPattern);
                        if (inputScreen.IsMatch(proposedValue))
                        {
                            this.Text = proposedValue;
                            // newPos is read before Text is replaced, because assigning Text moves
                            // the caret. The caret then goes just after the inserted character:
                            // "12|3" with 'x' becomes "12x|3", caret 3.
                            this.Select(newPos + 1, 0);
                        }
                        // The key is marked handled whether it matched or not. An accepted
                        // character was already inserted by hand above, and a rejected one must be
                        // dropped, so the default insert never runs here.
                        e.Handled = true;
                    }
                }
                catch (Exception)
                {
                    // Marks the key handled before rethrowing, so the character is not inserted.
                    e.Handled = true;
                    throw;
                }
            }

        }

        /// <summary>
        /// Subclasses can substitute the typed character. The returned character is what gets
        /// inserted and matched.
        /// </summary>
        protected virtual char ParseInputKey(char keyIn)
        {
            return keyIn;
        }

        /// <summary>
        /// Zdarzenie występujące w momencie zmiany tekstu w kontrolce.
        /// </summary>
        /// <param name="sender">Obiekt zdarzenia.</param>
        /// <param name="e">Argumenty zdarzenia.</param>
        void DataPatternTextBox_TextChanged(object sender, EventArgs e)
        {            
            // ParseValue fills uncommitedText. The valid flag it returns gates keyboard switching
            // and the Validating cancel.
            this.valid = this.ParseValue(this.Text, out this.uncommitedText);
            if (this.valid)
            {
                if (this.AcceptIncomplete)
                    this.TextValue = this.uncommitedText;
                // Switches forward after any valid change to the text, including one made by
                // setting Value in code.
                if (this.FireCompleted && this.Switch != null)
                    this.Switch(this, true);
            }            
        }

        /// <summary>
        /// Zdarzenie występujące w momencie walidacji kontrolki.
        /// </summary>
        /// <param name="sender">Obiekt zdarzenia.</param>
        /// <param name="e">Argumenty zdarzenia.</param>
        /// <remarks>Anuluje walidację na kontrolce jeśli wprowadzana wartość nie pasuje do wzorca.</remarks>
        void DataPatternTextBox_Validating(object sender, CancelEventArgs e)
        {
            // Cancels only while the control holds focus.
            if (!this.valid && this.ContainsFocus)
                e.Cancel = true;
        }

        /// <summary>
        /// Weryfikacja wartości wprowadzonej w kontrolce. 
        /// </summary>
        /// <param name="inputVal">Wartość wprowadzona w pole tekstowe kontrolki.</param>
        /// <param name="textVal">Wartość wprowadzona w pole tekstowe kontrolki, zatwierdzona przez wzorzec.</param>
        /// <returns>Wartość logiczna weryfikacji wyrażenia regularnego.</returns>
        /// <remarks>Metoda weryfikuje wartość wejściową na podstawie właściwości AcceptPattern,
        /// AllowEmpty oraz AllowNull. Wartość tekstowa jest rozstrzygana na właściwość <c>TextValue</c>,
        /// jako że właściwość <c>Value</c> ma uniwersalny charakter i zwraca (pobiera) typ obiektowy.</remarks>
        private bool ParseValue(string inputVal, out string textVal)
        {
            textVal = null;            

            //Test null
            if (this.AllowNull && inputVal == this.NullVal)
                return true;

            //Test empty
            if (this.AllowEmpty && inputVal.Length == 0)
            {
                textVal = string.Empty;
                return true;
            }

            if (this.AcceptPattern != null && this.AcceptPattern.Length > 0)
            {
                try
                {
                    // A new Regex is built on each call. IsMatch accepts a match anywhere in the
                    // input, so the whole text is constrained only if the pattern is anchored with
                    // ^ and $. An invalid pattern lands in the catch and makes the field invalid.
                    Regex inputTest = new Regex(this.AcceptPattern);
                    if (inputTest.IsMatch(inputVal))
                    {
                        textVal = inputVal;
                        return true;
                    }
                    else
                        return false;
                }
                catch (Exception)
                {
                    return false;
                }
            }
            else
            {
                textVal = inputVal;
                return true;
            }
        }



    }
}
