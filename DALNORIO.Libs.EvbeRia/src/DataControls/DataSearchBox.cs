/*
 * A search-as-you-type picker for one key from a dictionary DataTable: text typed in the box is
 * matched against chosen columns, and matching rows are shown in a popup list. Each text change
 * restarts delayTimer, and its tick runs UpdateFilter, which builds a LIKE filter on the sorted
 * DataView and fills a fixed number of reusable SearchListItem rows. While the popup has focus,
 * its key handlers edit the text box and move the highlight through the filtered rows, scrolling
 * by moving row controls. Enter, or a click on an item, writes the item's key to Value, which
 * looks the row up again and shows its name and description. SetDataSource must run before typing
 * or before a non-null Value is set, because both read the DataView and table it stores.
 */
namespace DALNORIO.Libs.EvbeRia.DataControls
{
    using System;
    using System.Collections.Generic;
    using System.ComponentModel;
    using System.Data;
    using System.Drawing;
    using System.Linq;
    using System.Text;
    using System.Windows.Forms;

    using PopupControl;

    /// <summary>
    /// Kontrolka wyszukiwania obiektów w słowniku.
    /// </summary>
    public class DataSearchBox : UserControl, IDataFormControl, INotifyPropertyChanged, IControlErrorIcon
    {
        /// <summary>
        /// Background of unselected list items; each refresh and each highlight move resets items
        /// to this colour.
        /// </summary>
        public static readonly Color ListBackColor = Color.FromArgb(250, 250, 250);

        /// <summary>
        /// Background of the highlighted item, whose position in the filtered view is held in
        /// selectedIndex.
        /// </summary>
        public static readonly Color ListSelectedColor = Color.FromArgb(200, 200, 200);

        /// <summary> Kontrolka popup z backgroundem *
        /// </summary>
        private Popup popup;

        /// <summary>
        /// Grid inside the popup: column 0 holds one SearchListItem per row, and column 1 holds the
        /// scroll track spanning all rows.
        /// </summary>
        private BufferedTableLayoutPanel popuplist;

        /// <summary>
        /// Track of the scroll indicator; its height, minus the thumb height, is the range the
        /// thumb can move over.
        /// </summary>
        private Panel scrollBackgroundPanel;

        /// <summary>
        /// Thumb of the scroll indicator; its Top is recomputed each time the list scrolls by one
        /// row.
        /// </summary>
        private Panel scrollBar;

        /// <summary>
        /// Minimalna liczba znaków wymagana do rozpoczęcia wyszukiwania
        /// </summary>
        private int searchMinLenght = 3;

        /// <summary>
        /// Źródło danych wyszukiwania
        /// </summary>
        private System.Data.DataTable sourceTable;

        /// <summary>
        /// Key of the chosen row as text, or null when nothing is chosen; Value returns it.
        /// </summary>
        private string value;

        /// <summary>
        /// Nazwa kolumny klucza
        /// </summary>
        private string keyColumn = "key";

        /// <summary>
        /// Nazwa kolumny wartości
        /// </summary>
        private string nameColumn = "name";

        /// <summary>
        /// Nazwa kolumny podpowiedzi
        /// </summary>
        private string displayColumn = "display";

        /// <summary>
        /// Nazwa kolumny w której należy wyszukiwać
        /// </summary>
        private string[] searchColumns = new[] { "name" };

        /// <summary>
        /// Only stored and returned by DictonaryName; nothing else in this class reads it.
        /// </summary>
        private string dictionaryTableName;

        /// <summary>
        /// Timer odpowiedzialny za opóźnienie aktualizowania listy wyboru, co zwiększa płynność wpisywania fraz
        /// </summary>
        private Timer delayTimer = new Timer();

        /// <summary>
        /// Position in the filtered, sorted DataView of the highlighted row, not its slot in the
        /// popup.
        /// </summary>
        private int selectedIndex;
        
        /// <summary>
        /// Number of visible slots; the PopupItemsNum setter rebuilds the grid to match it.
        /// </summary>
        private int popupItemsNum;

        /// <summary>
        /// Position in the DataView of the row shown in the top slot; the visible rows run from it
        /// to it plus popupItemsNum minus one.
        /// </summary>
        private int scrollThreshold;

        /// <summary>
        /// Filtered, key-sorted view of sourceTable; UpdateFilter sets its RowFilter, and the key
        /// handlers index into it.
        /// </summary>
        private DataView rows;

        /// <summary>
        /// Inicjuje obiekt klasy <see cref="DataSearchBox"/> 
        /// </summary>
        public DataSearchBox()
        {
            // Creates tbSearchField and lDetailsField, which the rest of the constructor and every
            // handler use.
            this.InitializeComponent();

            // inicjalizacja list - cały kod związany z rysowaniem listy i scrollbara
            this.popuplist = new BufferedTableLayoutPanel();
            this.popuplist.ColumnCount = 2;
            this.popuplist.AutoSize = true;
            this.popuplist.AutoSizeMode = AutoSizeMode.GrowAndShrink;
            this.popuplist.BackColor = ListBackColor;
            this.popuplist.DoubleBuffer = true;
            // The item column takes the remaining width and the scroll column is fixed at 16 px.
            this.popuplist.ColumnStyles.Add(new ColumnStyle(SizeType.Percent, 100f));
            this.popuplist.ColumnStyles.Add(new ColumnStyle(SizeType.Absolute, 16f));
            this.scrollBackgroundPanel = new Panel();
            this.scrollBackgroundPanel.Dock = DockStyle.Fill;
            this.scrollBar = new Panel();
            this.scrollBar.Height = 50;
            this.scrollBar.Width = 10;
            this.scrollBar.Anchor = AnchorStyles.Top;
            this.scrollBar.BackColor = Color.Gray;

            // inicjalizacja popup z obiektem poplist
            this.popup = new Popup(this.popuplist);
            this.popup.HidingAnimation = PopupAnimations.Blend;
            this.popup.ShowingAnimation = PopupAnimations.Blend;

            // The popup takes focus when shown, so typing and arrow keys arrive here instead of at
            // the text box.
            this.popup.KeyDown += this.Popup_KeyDown;
            this.popup.KeyPress += this.Popup_KeyPress;
            this.popup.Padding = new Padding(0);

            // event służący do dopasowywania wymiarów popup i overlay-a do rozmiarów kontrolki
            this.SizeChanged += this.DataSearchBox_SizeChanged;

            // liczba elementów na liście
            this.PopupItemsNum = 10;

            // inicjalizacja timera i przypisanie eventu
            this.delayTimer.Interval = 400;
            // A tick fires 400 ms after the last text change unless PopupTimerDelay changes it,
            // then stops itself and refreshes the list once.
            this.delayTimer.Tick += this.DelayTimer_Tick;
        }

        /// <summary>
        /// Event służący do sygnalizowania wszelkich zmian wglądem kontrolki
        /// </summary>
        public event PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// Event służący do sygnalizowania przemieszczenia się do nowej lub poprzedniej kontrolki
        /// </summary>
        public event SwitchEventHandler Switch;

        /// <summary>
        /// Gets or sets czas oczekiwania na uruchomienie wyszukiwania po wpisaniu frazy 
        /// </summary>
        [Description("Opóźnienie aktualizacji listy po wpisaniu tekstu.")]
        [Category("Search")]
        public int PopupTimerDelay
        {
            get
            {
                // Milliseconds; it takes effect on the next restart of the timer.
                return this.delayTimer.Interval;
            }

            set
            {
                this.delayTimer.Interval = value;
            }
        }

        /// <summary>
        /// Gets or sets liczba elementó listy
        /// </summary>
        [Description("Liczba elementów listy.")]
        [Category("Search")]
        public int PopupItemsNum
        {
            get
            {
                return this.popupItemsNum;
            }

            set
            {
                // Setting the count rebuilds every item control, so any shown results are lost
                // until the next filter run.
                this.popupItemsNum = value;

                // liczba rzędów = liczba elementów listy
                this.popuplist.RowCount = this.popupItemsNum;
                
                // reinicjalizacja i (ponowne wypełnienie) listy
                this.popuplist.Controls.Clear();

                // rozciągnięcie scrollbara na całe listy
                this.popuplist.SetRowSpan(this.scrollBackgroundPanel, this.popupItemsNum);

                // dodanie elemntów zawijarek elementu listy
                for (var i = 0; i < this.popupItemsNum; i++)
                {
                    // dodanie wiersza do j.w.
                    this.popuplist.RowStyles.Add(new RowStyle(SizeType.Percent, 1f));

                    // Items are created once here and reused; UpdateFilter and the scrolling code
                    // only change their values, rows and colours.
                    var li = new SearchListItem();
                    li.Dock = DockStyle.Fill;
                    li.BackColor = ListBackColor;
                    li.Margin = new Padding(0);
                    li.Click += this.Li_Click;
                    li.EnterEvent += this.Li_EnterEvent;

                    // Items are added before the scroll panel, so Controls[0] to Controls[n-1] are
                    // the items in order, which UpdateFilter relies on when indexing by position.
                    this.popuplist.Controls.Add(li, 0, i);
                }

                // Added last, so its index in Controls is popupItemsNum and it never falls in the
                // range UpdateFilter walks.
                this.popuplist.Controls.Add(this.scrollBackgroundPanel, 1, 0);

                // Clearing first keeps a single thumb in the track when the setter runs again.
                this.scrollBackgroundPanel.Controls.Clear();
                this.scrollBackgroundPanel.Controls.Add(this.scrollBar);
            }
        }

        /// <summary>
        /// Gets or sets nazwa kolumn w których ma zachodziło wyszukiwanie
        /// </summary>
        [Description("Lista nazw kolumn po których będzie zachodziło wyszukiwanie.")]
        [Category("Search")]
        public string[] SearchColumns
        {
            get
            {
                return this.searchColumns;
            }

            set
            {
                this.searchColumns = value;
            }
        }

        [Category("Search")]
        [Description("Nazwa kolumny z opisami.")]
        public string DisplayColumn
        {
            get
            {
                return this.displayColumn;
            }

            set
            {
                this.displayColumn = value;
            }
        }

        [Category("Search")]
        [Description("Nazwa kolumny z nazwami.")]
        public string NameColumn
        {
            get
            {
                return this.nameColumn;
            }

            set
            {
                this.nameColumn = value;
            }
        }

        /// <summary>
        /// Gets or sets nazwa kolumny klucza
        /// </summary>
        [Description("Nazwa kolumny klucza.")]
        [Category("Search")]
        public string KeyColumn
        {
            get
            {
                return this.keyColumn;
            }

            set
            {
                this.keyColumn = value;
                // Keeps the view's sort in step with the key column, so positions in rows follow
                // key order.
                if (this.rows != null)
                {
                    this.rows.Sort = this.keyColumn;
                }
            }
        }

        /// <summary>
        /// Gets or sets minimalna długość frazy aby zainicjować wyszukiwanie
        /// </summary>
        [Category("Search")]
        [Description("Minimalna długość frazy, która inicjuje wyszukiwanie.")]
        public int SearchMinLenght
        {
            get
            {
                return this.searchMinLenght;
            }

            set
            {
                this.searchMinLenght = value;
            }
        }

        [Category("Search")]
        [Description("Nazwa skojarzonej z kontrolką tabeli słownikowej.")]
        public string DictonaryName
        {
            get
            {
                return this.dictionaryTableName;
            }

            set
            {
                this.dictionaryTableName = value;
            }
        }

        /// <summary>
        /// Gets kontrolka samej siebie
        /// </summary>
        [Browsable(false)]
        public Control ControlObject
        {
            get
            {
                return this;
            }
        }

        /// <summary>
        /// Gets or sets a value indicating whether edytowalość kontrolki
        /// </summary>
        [Description("Czy kontrolka jest edytowalna.")]
        [Category("DALNORIO Controls")]
        public bool Editable
        {
            get
            {
                return !this.tbSearchField.ReadOnly;
            }

            set
            {
                this.tbSearchField.ReadOnly = !value;
            }
        }

        /// <summary>
        /// Gets or sets zwraca lub ustala klucz
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        public object Value
        {
            get
            {
                return this.value;
            }

            set
            {
                // usunięcie przechwyconego od tej kontrolki eventu propagowanego przez zmiany w polu tekstowym
                this.tbSearchField.TextChanged -= this.SearchField_TextChanged;

                // brak przekazanego argumentu lub brak pasujących rekorów w tabeli słownikowej 
                if (value == null)
                {
                    // A null Value clears the text; the details label is left as it was.
                    this.value = null;
                    this.tbSearchField.Text = string.Empty;
                }
                else
                {
                    // Finds the row by key, with single quotes doubled so a key such as O'Neil
                    // gives the expression key = 'O''Neil'.
                    var row = this.sourceTable.Select(string.Format("{0} = '{1}'", this.KeyColumn, value.ToString().Replace("'", "''")));
                    // Accepts only an exact single match; no match or duplicate keys both clear
                    // the selection.
                    if (row.Length == 1)
                    {
                        this.value = value.ToString();
                        this.tbSearchField.Text = row[0][this.NameColumn].ToString();
                        this.lDetailsField.Text = row[0][this.DisplayColumn].ToString();
                    }
                    else
                    {
                        this.value = null;
                        this.tbSearchField.Text = string.Empty;
                        this.lDetailsField.Text = string.Empty;
                    }
                }

                // Raised after every assignment, including one that clears the value, and raised
                // before the TextChanged handler is attached again.
                this.OnPropertyChanged("Value");

                // przywrócenie przechwytywania eventu w polu tekstowym
                this.tbSearchField.TextChanged += this.SearchField_TextChanged;
            }
        }

        /// <summary>
        /// Gets or sets pozycjonowanie ikonki błędu
        /// </summary>
        [Category("Error Icon")]
        [Description("Położenie ikonki błędu w odniesieniu do kontrolki.")]
        public ErrorIconAlignment ErrorIconAlignment { get; set; }

        /// <summary>
        /// Gets or sets wartość paddingu ikonki błędu
        /// </summary>
        [Category("Error Icon")]
        [Description("Wartość przesunięcia (w px) ikonki błędu w odniesieniu do kontrolki.")]
        public int ErrorIconPadding { get; set; }

        /// <summary>
        /// Gets or sets a value indicating whether widoczność ikonki błędu
        /// </summary>
        [Category("Error Icon")]
        [Description("Widoczność ikonki błedu przy kontrolce")]
        public bool ErrorIconVisible { get; set; }

        /// <summary>
        /// Ustala źródło danych wyszukiwania 
        /// </summary>
        /// <param name="table">tabela słownika</param>
        public void SetDataSource(DataTable table)
        {
            // sprawdź czy wszystkie wymagane kolumny są obecne
            if (!table.Columns.Contains(this.KeyColumn))
            {
                // Columns are checked in the order key, display, name, then each search column,
                // and the first missing one is reported.
                throw new ApplicationException(string.Format("Tabela słownikowa [{0}] nie posiada kolumny klucza '{1}'", table.TableName, this.KeyColumn));
            } 
            else if (!table.Columns.Contains(this.DisplayColumn))
            {
                throw new ApplicationException(string.Format("Tabela słownikowa [{0}] nie posiada kolumny opisu '{1}'", table.TableName, this.DisplayColumn));
            }
            else if (!table.Columns.Contains(this.NameColumn))
            {
                throw new ApplicationException(string.Format("Tabela słownikowa [{0}] nie posiada kolumny nazwy '{1}'", table.TableName, this.NameColumn));
            }
            else
            {
                foreach (var column in this.SearchColumns)
                {
                    if (!table.Columns.Contains(column))
                    {
                        throw new ApplicationException(string.Format("Tabela słownikowa [{0}] nie posiada kolumny wyszukiwania '{1}'", table.TableName, column));
                    }
                }
            }

            // The table and view are replaced only after all checks pass, so a failed call leaves
            // the previous source in use.
            this.sourceTable = table;
            this.rows = new DataView(this.sourceTable);
            if(this.keyColumn != null)
            {
                // Sorting by key fixes the order in which the popup and the Up and Down keys walk
                // the results.
                this.rows.Sort = this.keyColumn;
            }
        }

        public void SwitchedTo(bool forward)
        {
            // Called when focus is handed to this control; selecting all lets new typing replace
            // the old phrase.
            this.tbSearchField.Focus();
            this.tbSearchField.SelectAll();
        }

        /// <summary>
        /// Zabezpiecza frazę wstawianą do wyrażenia like filtra
        /// </summary>
        /// <param name="text">Fraza wyszukiwania</param>
        /// <returns>Fraza ze znakami specjalnymi ujętymi w nawiasy</returns>
        private static string EscapeLikeValue(string text)
        {
            // Makes a phrase literal inside LIKE '%...%': wildcards and brackets are wrapped in
            // brackets, and quotes are doubled for the string literal.
            var result = new StringBuilder();
            foreach (var c in text)
            {
                // For example, 50% becomes 50[%], so the percent sign matches itself and not any
                // text.
                if (c == '*' || c == '%' || c == '[' || c == ']')
                {
                    result.Append('[').Append(c).Append(']');
                }
                else if (c == '\'')
                {
                    // For example, O'Neil becomes O''Neil, which keeps the filter's string literal
                    // closed at the right place.
                    result.Append("''");
                }
                else
                {
                    result.Append(c);
                }
            }

            return result.ToString();
        }

        private void DataSearchBox_SizeChanged(object sender, EventArgs e)
        {
            // Popup height is one control height per item, e.g. 55 px times 10 items gives 550 px.
            this.popup.Width = this.Width;
            this.popup.Height = this.Height * this.popupItemsNum;
        }

        private void Popup_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Read-only mode ignores typed characters, so the phrase can't change from the popup.
            if (!this.tbSearchField.ReadOnly)
            {
                var selectionStart = this.tbSearchField.SelectionStart;

                // Printable characters only; Backspace and Delete are handled in Popup_KeyDown.
                if (!char.IsControl(e.KeyChar))
                {
                    // Replaces the selected text with the character, as the text box itself would;
                    // the Text change restarts the delay timer, so the list refreshes after the
                    // pause.
                    this.tbSearchField.Text = tbSearchField.Text.Remove(this.tbSearchField.SelectionStart, this.tbSearchField.SelectionLength).Insert(this.tbSearchField.SelectionStart, e.KeyChar.ToString());
                    // The caret is restored from the position saved before the Text change, which
                    // would otherwise move it, e.g. typing at caret 2 leaves it at 3.
                    this.tbSearchField.Select(selectionStart + 1, 0);
                    e.Handled = true;
                }
            }
        }

        private void Popup_KeyDown(object sender, KeyEventArgs e)
        {
            if (!this.tbSearchField.ReadOnly)
            {
                var selectionStart = this.tbSearchField.SelectionStart;
                // Every key is treated as consumed unless the default branch hands it back.
                e.Handled = true;

                switch (e.KeyCode)
                {
                    // Mirrors text box editing while focus stays in the popup; each Text change
                    // restarts the delay timer.
                    case Keys.Back:
                        // klawisz backspace i zaznaczenie - usuń zaznaczone
                        if (this.tbSearchField.SelectionLength > 0)
                        {
                            this.tbSearchField.Text = this.tbSearchField.Text.Remove(this.tbSearchField.SelectionStart, this.tbSearchField.SelectionLength);
                            this.tbSearchField.Select(selectionStart, 0);
                        }

                        // na brzegach nie ma czego usuwać
                        else if (this.tbSearchField.SelectionStart > 0)
                        {
                            // Removes the character before the caret, e.g. in abc with the caret
                            // at 2 the result is ac with the caret at 1.
                            this.tbSearchField.Text = this.tbSearchField.Text.Remove(this.tbSearchField.SelectionStart - 1, 1);
                            this.tbSearchField.Select(selectionStart - 1, 0);
                        }

                        break;
                    case Keys.Delete:
                        // klawisz delete i zaznaczenie - usuń zaznaczone
                        if (this.tbSearchField.SelectionLength > 0)
                        {
                            this.tbSearchField.Text = this.tbSearchField.Text.Remove(this.tbSearchField.SelectionStart, this.tbSearchField.SelectionLength);
                            this.tbSearchField.Select(selectionStart, 0);
                        }

                        // na brzegach nie ma czego usuwać
                        else if (this.tbSearchField.SelectionStart < this.tbSearchField.Text.Length)
                        {
                            // Removes the character after the caret, which stays where it was.
                            this.tbSearchField.Text = this.tbSearchField.Text.Remove(this.tbSearchField.SelectionStart, 1);
                            this.tbSearchField.Select(selectionStart, 0);
                        }

                        break;
                    case Keys.Left:
                        // puszaj się po frazie za pomoca strzałek - w obrębie pola tekstowego
                        if (this.tbSearchField.SelectionStart > 0)
                        {
                            this.tbSearchField.Select(selectionStart - 1, 0);
                        }

                        break;
                    case Keys.Right:
                        // puszaj się po frazie za pomoca strzałek - w obrębie pola tekstowego
                        if (this.tbSearchField.SelectionStart < this.tbSearchField.Text.Length)
                        {
                            this.tbSearchField.Select(selectionStart + 1, 0);
                        }

                        break;
                    case Keys.Up:
                        // Nothing happens when the first filtered row is already highlighted.
                        if (this.selectedIndex > 0)
                        {
                            this.popuplist.SuspendLayout();
                            // The highlight is in the top slot, so the window must move up one row
                            // before the highlight can.
                            if (this.selectedIndex <= this.scrollThreshold)
                            {
                                // scrollowanie listy
                                SearchListItem element = null;
                                // Moves every item down one grid row, and the item in the last row
                                // is taken out to be reused.
                                foreach (Control control in this.popuplist.Controls)
                                {
                                    if (control is SearchListItem)
                                    {
                                        var row = this.popuplist.GetRow(control);
                                        if (row == this.popupItemsNum - 1)
                                        {
                                            element = (SearchListItem)control;
                                        }
                                        else
                                        {
                                            this.popuplist.SetRow(control, row + 1);
                                        }
                                    }
                                }

                                // The reused item goes to the top and gets the row just above the
                                // window, with the previous index so the highlight can find it by
                                // that index.
                                this.popuplist.SetRow(element, 0);
                                element.SetValue(this.rows[this.selectedIndex - 1][this.NameColumn].ToString(), this.rows[this.selectedIndex - 1][this.DisplayColumn].ToString(), this.rows[this.selectedIndex - 1][this.keyColumn].ToString(), this.selectedIndex - 1);
                                // Then the thumb is placed in proportion: e.g. track 200, thumb
                                // 50, 25 rows, 10 slots and top row 3 give (150 * 3) / 15 = 30 px.
                                this.scrollThreshold--;

                                // update pozycji scrollbar-a
                                this.scrollBar.Top = ((this.scrollBackgroundPanel.Height - this.scrollBar.Height) * this.scrollThreshold) / (this.rows.Count - this.popupItemsNum);
                            }

                            // Finds items by a Name equal to the index as text, so the old and new
                            // highlighted items are found by index and not by slot.
                            this.popuplist.Controls[this.selectedIndex.ToString()].BackColor = ListBackColor;
                            this.selectedIndex--;
                            this.popuplist.Controls[this.selectedIndex.ToString()].BackColor = ListSelectedColor;
                            this.popuplist.ResumeLayout();
                        }

                        break;
                    case Keys.Down:
                        // Stops at the last filtered row.
                        if (this.selectedIndex < this.rows.Count - 1)
                        {
                            this.popuplist.SuspendLayout();

                            // The next row lies below the window, so the list scrolls; this branch
                            // needs more rows than slots, which keeps the divisor of the thumb
                            // position above zero.
                            if (this.selectedIndex + 1 >= this.scrollThreshold + this.popupItemsNum)
                            {
                                // scrollowanie listy
                                SearchListItem element = null;
                                // Moves every item up one grid row, and the item in row 0 is taken
                                // out to be reused at the bottom.
                                foreach (Control control in this.popuplist.Controls)
                                {
                                    if (control is SearchListItem)
                                    {
                                        var row = this.popuplist.GetRow(control);
                                        if (row == 0)
                                        {
                                            element = (SearchListItem)control;
                                        }
                                        else
                                        {
                                            this.popuplist.SetRow(control, row - 1);
                                        }
                                    }
                                }

                                this.popuplist.SetRow(element, this.popupItemsNum - 1);
                                element.SetValue(this.rows[this.selectedIndex + 1][this.NameColumn].ToString(), this.rows[this.selectedIndex + 1][this.DisplayColumn].ToString(), this.rows[this.selectedIndex + 1][this.keyColumn].ToString(), this.selectedIndex + 1);
                                // The top row moves down by one; the thumb Top is worked out with
                                // the same formula as for the Up key.
                                this.scrollThreshold++;

                                // update pozycji scrollbar-a
                                this.scrollBar.Top = ((this.scrollBackgroundPanel.Height - this.scrollBar.Height) * this.scrollThreshold) / (this.rows.Count - this.popupItemsNum);                                
                            }

                            // The highlight moves from the old index to the new one only after any
                            // scroll has put the new row on screen.
                            this.popuplist.Controls[this.selectedIndex.ToString()].BackColor = ListBackColor;
                            this.selectedIndex++;
                            this.popuplist.Controls[this.selectedIndex.ToString()].BackColor = ListSelectedColor;
                            this.popuplist.ResumeLayout();
                        }

                        break;
                    case Keys.Return:
                        // Commits the highlighted item's key; the Value setter fills the text and
                        // details and raises PropertyChanged.
                        this.Value = ((SearchListItem)this.popuplist.Controls[this.selectedIndex.ToString()]).Key;
                        this.popup.Hide();

                        break;
                    default:
                        // Other keys are left for the popup's own handling.
                        e.Handled = false;
                        break;
                }
            }
        }

        /// <summary>
        /// Bazowe metody inicjujące event dotyczący zmiany wartości kontrolki
        /// </summary>
        /// <param name="name">Nazwa obiektu, którego zmiana spowodowała event</param>
        private void OnPropertyChanged(string name)
        {
            // With no subscribers the change is not reported.
            if (this.PropertyChanged != null)
            {
                this.PropertyChanged(this, new PropertyChangedEventArgs(name));
            }
        }
        
        /// <summary>
        /// Metoda wykonywana, gdy ulega zmiana w polu tekstowym
        /// </summary>
        /// <param name="sender">SearchField.</param>
        /// <param name="e">Zdarzenie EventArgs.</param>
        private void SearchField_TextChanged(object sender, EventArgs e)
        {
            // restart timera
            this.delayTimer.Stop();
            // Stop then Start restarts the interval, so quick typing keeps putting the search off
            // until a pause.
            this.delayTimer.Start();
        }

        /// <summary>
        /// Metoda inicjująca aktualizację listy wyboru ze zmienionymi parametrami
        /// </summary>
        /// <param name="sender">delayTimer</param>
        /// <param name="e">Zdarzenie EventArgs</param>
        private void DelayTimer_Tick(object sender, EventArgs e)
        {
            // Stopped first so the filter runs once per pause, not once per interval.
            this.delayTimer.Stop();
            this.UpdateFilter();
        }

        /// <summary>
        /// aktualizacja możliwych wyników wyszukiwania w obrębie dostarczonego słownika
        /// </summary>
        private void UpdateFilter()
        {
            // zebranie informacji do obsługi aktualizacji listy
            var focus = this.tbSearchField.ContainsFocus;

            if (this.SearchColumns.Length == 0)
            {
                throw new InvalidOperationException("Nie można przeprowadzić wyszukiwania gdy nie podano przeszukiwanych kolumn");
            }

            // Collects one bracketed group per phrase; the groups are joined with and, so each
            // phrase must match.
            var filters = new StringBuilder();
            var searchString = tbSearchField.Text;

            // utwórz składnię do wyszukania wszystkich wystąpień fraz
            foreach (var s in searchString.Split(new[] { ';', ',' }))
            {
                var phrase = s.Trim();
                // Shorter pieces are skipped, e.g. with a minimum of 3, in abc, de only abc
                // becomes a filter.
                if (phrase.Length >= this.searchMinLenght)
                {
                    var escapedPhrase = EscapeLikeValue(phrase);
                    // Inside a group, a match in any search column is enough: (name like '%abc%'
                    // or display like '%abc%').
                    filters.AppendFormat("({0} like '%{1}%'", this.SearchColumns[0], escapedPhrase);

                    for (var i = 1; i < this.searchColumns.Length; i++)
                    {
                        filters.AppendFormat(" or {0} like '%{1}%'", this.SearchColumns[i], escapedPhrase);
                    }

                    filters.Append(") and ");
                }
            }

            // Removes the trailing five characters " and " left after the last group.
            if (filters.Length >= 5)
            {
                filters.Remove(filters.Length - 5, 5);
            }

            // jeżeli ciąg jest pusty to usuń zaznaczenie
            if (filters.ToString() != string.Empty)
            {
                // An invalid column name or syntax makes the DataView throw here.
                this.rows.RowFilter = filters.ToString();
            }
            else
            {
                // With no usable phrase the popup closes and the previous RowFilter stays in
                // place.
                this.popup.Hide();
                return;
            }

            if (this.rows.Count > 0)
            {
                // Fills each slot from the start of the view, since refreshing always starts with
                // the top row showing.
                for (var i = 0; i < this.popupItemsNum; i++)
                {
                    // Slots past the number of results are hidden, e.g. 4 results leave slots 4 to
                    // 9 hidden.
                    if (this.rows.Count <= i)
                    {
                        this.popuplist.Controls[i].Hide();
                    }
                    else
                    {
                        // Puts each item back at its own row, because earlier scrolling moves
                        // items between rows.
                        this.popuplist.SetRow(this.popuplist.Controls[i], i);
                        ((SearchListItem)this.popuplist.Controls[i]).SetValue(rows[i][this.NameColumn].ToString(), rows[i][this.DisplayColumn].ToString(), rows[i][this.KeyColumn].ToString(), i);
                        this.popuplist.Controls[i].BackColor = ListBackColor;
                        this.popuplist.Controls[i].Show();
                    }
                }

                // Resets the highlight and scroll position to the first result, matching the slots
                // just filled.
                this.popuplist.Controls[0].BackColor = ListSelectedColor;
                this.selectedIndex = 0;
                this.scrollThreshold = 0;
                this.popup.Show(this.tbSearchField);
            }
            else
            {
                this.popup.Hide();
            }
            
            // QUICK FIX: nie porzucać dokumentu przez jakiś event
            if (focus)
            {
                // Gives focus back to the text box after Show or Hide may have taken it.
                this.tbSearchField.Focus();
            }
        }
        
        private void Li_EnterEvent(SearchListItem sender)
        {
            // Moves the highlight to the item that raised the event, using the item's stored index
            // and not its slot.
            this.popuplist.Controls[this.selectedIndex.ToString()].BackColor = ListBackColor;
            this.selectedIndex = sender.Index;
            this.popuplist.Controls[this.selectedIndex.ToString()].BackColor = ListSelectedColor;
        }

        private void Li_Click(object sender, EventArgs e)
        {
            // Commits the clicked item's key, the same way as Enter in the popup.
            this.Value = ((SearchListItem)sender).Key;
            this.popup.Hide();
        }

        private void TbSearchFieldKeyDown(object sender, KeyEventArgs e)
        {
            switch (e.KeyCode)
            {
                case Keys.Tab:
                    // Tab moves to the next control and Shift+Tab to the previous one.
                    if(this.Switch != null)
                    {
                        this.Switch(this, !e.Shift);
                    }

                    // Marked handled even without a subscriber, so the text box never acts on
                    // these keys.
                    e.Handled = true;
                    break;
                // Enter and Down move forward and Up moves back, so arrows in the text box do not
                // walk a list.
                case Keys.Return:
                case Keys.Down:
                    if (this.Switch != null)
                    {
                        this.Switch(this, true);
                    }
                    
                    e.Handled = true;
                    break;
                case Keys.Up:
                    if (this.Switch != null)
                    {
                        this.Switch(this, false);
                    }
                    
                    e.Handled = true;
                    break;
            }
        }

        #region Windows Form Designer generated code

        /// <summary>
        /// Metoda wymagana do prawidłowej obsługi kontrolki Designer
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && this.components != null)
            {
                this.components.Dispose();
            }
            base.Dispose(disposing);
        }

        private System.ComponentModel.IContainer components = null;
        private System.Windows.Forms.TextBox tbSearchField;
        private System.Windows.Forms.Label lDetailsField;

        /// <summary>
        /// This method is required for Windows Forms designer support.
        /// Do not change the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.tbSearchField = new System.Windows.Forms.TextBox();
            this.lDetailsField = new System.Windows.Forms.Label();
            this.SuspendLayout();
            // 
            // tbSearchField
            // 
            this.tbSearchField.Dock = System.Windows.Forms.DockStyle.Top;
            this.tbSearchField.Font = new System.Drawing.Font("Courier New", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(238)));
            this.tbSearchField.Location = new System.Drawing.Point(0, 0);
            this.tbSearchField.Margin = new System.Windows.Forms.Padding(0);
            this.tbSearchField.Name = "tbSearchField";
            this.tbSearchField.Size = new System.Drawing.Size(230, 23);
            this.tbSearchField.TabIndex = 0;
            this.tbSearchField.TextChanged += new System.EventHandler(this.SearchField_TextChanged);
            this.tbSearchField.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TbSearchFieldKeyDown);
            // 
            // lDetailsField
            // 
            this.lDetailsField.AutoEllipsis = true;
            this.lDetailsField.Dock = System.Windows.Forms.DockStyle.Fill;
            this.lDetailsField.Font = new System.Drawing.Font("Courier New", 8F);
            this.lDetailsField.ForeColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.lDetailsField.Location = new System.Drawing.Point(0, 23);
            this.lDetailsField.Name = "lDetailsField";
            this.lDetailsField.Size = new System.Drawing.Size(230, 32);
            this.lDetailsField.TabIndex = 1;
            this.lDetailsField.Text = "woj. Warmińsko-mazurskie, pow. m. Olsztyn, gm. M. Olsztyn";
            // 
            // DataSearchBox
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Controls.Add(this.lDetailsField);
            this.Controls.Add(this.tbSearchField);
            this.Name = "DataSearchBox";
            this.Size = new System.Drawing.Size(230, 55);
            this.ResumeLayout(false);
            this.PerformLayout();
        }
        #endregion
    }
}
