/*
 * Provides error texts and result grids for the divorce and separation form. Three static
 * factories build Hashtables that map short error codes to Polish messages. DivErrorMessage and
 * SepErrorMessage look a code up in the case-specific divErrorMessages or sepErrorMessages table
 * before the shared errorMessages table, and ErrorMessage joins that text with a field label into
 * one sentence for the user. InitMarriageBreakdownDGV lays out a result grid's columns and buttons
 * and subscribes its click handler. FillMarriageBreakdownDGV then binds a ReportTable built from
 * the header filters to that grid, and the click handlers read the hidden key columns to open or
 * delete one record.
 */
using System;
using System.Linq;
using System.Windows.Forms;
using System.Collections;
using DivorceAndSeparationInputForm.Classes;

namespace DivorceAndSeparationInputForm
{
    public partial class DivorceAndSeparationForm : Form
    {
        /// <summary>
        /// Tworzy opisy błędów walidacji uniwersalnych.
        /// </summary>
        /// <returns></returns>
        private static Hashtable ErrorMessages()
        {
            // Hashtable.Add throws ArgumentException on a repeated key, so each code may appear
            // only once in this table. Lookups use the default string comparison, so codes must
            // match case exactly.
            Hashtable errorMessages = new Hashtable();

            errorMessages.Add("Fsygn", "rok sprawozdawczy nie może być wcześniejszy niż rok sprawy");
            errorMessages.Add("Fdmal", "rok zawarcia małżeństwa nie może być późniejszy niż rok sprawozdawczy");
            errorMessages.Add("FdmalXX", "rok zawarcia małżeństwa nie może być wcześniejszy niż rok 1900");
            errorMessages.Add("FdmXX", "rok urodzenia mężczyzny nie może być wcześniejszy niż rok 1900");
            errorMessages.Add("FdkXX", "rok urodzenia kobiety nie może być wcześniejszy niż rok 1900");
            errorMessages.Add("Lwiekm", "wiek mężczyzny w momencie zawarcia małżeństwa nie może być mniejszy niż 16 lat (jeżeli małżeństwo zostało zawarte przed 1965 rokiem) lub 18 lat (jeżeli w 1965 lub później)");
            errorMessages.Add("Lwiekk", "wiek kobiety w momencie zawarcia małżeństwa nie może być mniejszy niż 14 lat (jeżeli małżeństwo zostało zawarte przed 1965 rokiem) lub 16 lat (jeżeli w 1965 lub później)");
            errorMessages.Add("Ldur", "różnica między datą urodzenia dziecka a datą wydania prawomocnego wyroku musi być mniejsza niż 18 lat");
            errorMessages.Add("Lm-d", "różnica między datą urodzenia matki a datą urodzenia dziecka musi wynosić co najmniej 12 lat");
            errorMessages.Add("Lprzy", "ta sama przyczyna nie może się powtarzać");
            errorMessages.Add("Lzagr", "nie może być jednocześnie zameldowanie mężczyzny i kobiety jako kraj nieustalony (999)");

            return errorMessages;
        }

        /// <summary>
        /// Tworzy opisy błędów walidacji danych o rozwodach.
        /// </summary>
        /// <returns></returns>
        private static Hashtable DivErrorMessages()
        {
            // Ldpow, Ldwyr and Fdsep also occur in the separation table with different wording;
            // they live in separate Hashtables, so Add does not clash, and the lookup helper
            // decides which wording the user sees.
            Hashtable divErrorMessages = new Hashtable();

            divErrorMessages.Add("Fdwyr", "rok wydania prawomocnego wyroku musi być równy rokowi sprawozdawczemu lub do 4 lat wstecz");
            divErrorMessages.Add("Fdupr", "rok uprawomocnienia wyroku musi być równy rokowi sprawozdawczemu lub do 4 lat wstecz");
            divErrorMessages.Add("Fdpow", "rok wniesienia powództwa nie może być późniejszy niż rok sprawozdawczy");
            divErrorMessages.Add("Fdsep", "data orzeczenia separacji nie może być wcześniejsza niż 1999.12.16");
            divErrorMessages.Add("Ldpow", "data wniesienia powództwa musi być późniejsza od daty zawarcia małżeństwa");
            divErrorMessages.Add("Ldwyr", "data wydania prawomocnego wyroku musi być późniejsza od daty wniesienia powództwa");
            divErrorMessages.Add("Ldupr", "data uprawomocnienia wyroku nie może być wcześniejsza od daty wydania prawomocnego wyroku");
            divErrorMessages.Add("Ldsepm", "data orzeczenia separacji musi być późniejsza od daty zawarcia małżeństwa");
            divErrorMessages.Add("Ldsepp", "data wniesienia powództwa musi być późniejsza od daty orzeczenia separacji");

            return divErrorMessages;
        }
        /// <summary>
        /// Tworzy opisy błędów walidacji danych o separacjach.
        /// </summary>
        /// <returns></returns>
        private static Hashtable SepErrorMessages()
        {
            // Holds only four codes; any other code raised for a separation falls back to the
            // shared table in SepErrorMessage, and a code found in neither table yields no
            // description.
            Hashtable sepErrorMessages = new Hashtable();

            sepErrorMessages.Add("Ldpow", "data wniesienia powództwa/orzeczenia separacji musi być późniejsza od daty zawarcia małżeństwa");
            sepErrorMessages.Add("Ldwyr", "data orzeczenia/zniesienia separacji musi być późniejsza od daty wniesienia powództwa/orzeczenia separacji");
            sepErrorMessages.Add("Fdsep", "data orzeczenia/zniesienia separacji nie może być wcześniejsza niż 1999.12.16 ani późniejsza niż rok sprawozdawczy");
            sepErrorMessages.Add("Fdpow", "data wniesienia powództwa/orzeczenia separacji nie może być późniejsza niż rok sprawozdawczy ani wcześniejsza niż rok 2000");
 
            return sepErrorMessages;
        }

        /// <summary>
        /// Zwraca komunikat błędu walidacji konkretnego rozwodu.
        /// </summary>
        /// <param name="key">Identyfikator (kod) błędu</param>
        /// <see cref="Case">Opis atrybutów</see>
        /// <returns>Komunikat błędu walidacji</returns>
        private static string DivErrorMessage(string key)
        {
            // A null or empty code means no description, which ErrorMessage treats the same as an
            // unknown code.
            if (string.IsNullOrEmpty(key)) return null;
            // The divorce table is searched first, so a code defined both there and in the shared
            // table gets the divorce-specific text.
            if (divErrorMessages.Contains(key)) return divErrorMessages[key] as string;
            if (errorMessages.Contains(key)) return errorMessages[key] as string;
            return null;
        }

        /// <summary>
        /// Zwraca komunikat błędu walidacji konkretnej separacji.
        /// </summary>
        /// <param name="key">Identyfikator (kod) błędu</param>
        /// <see cref="Case">Opis atrybutów</see>
        /// <returns>Komunikat błędu walidacji</returns>
        private static string SepErrorMessage(string key)
        {
            // Same lookup order as DivErrorMessage, with the separation table taking precedence
            // over the shared one; for example Fdsep resolves to the separation wording, which
            // also mentions the reporting year.
            if (string.IsNullOrEmpty(key)) return null;
            if (sepErrorMessages.Contains(key)) return sepErrorMessages[key] as string;
            if (errorMessages.Contains(key)) return errorMessages[key] as string;
            return null;
        }

        /// <summary>
        /// Zwraca komunikat błędu, na podstawie informacji o błędzie sprawdzania poprawności.
        /// </summary>
        /// <param name="errorCode">Kod błędu</param>
        /// <param name="paramName">Identyfikator (klucz, nazwa parametru)</param>
        /// <param name="caseType">Typ sprawy</param>
        /// <param name="argNull">Prawda, jeżeli to jest błąd polegający na tym, że wartość jest pusta;
        /// Fałsz, jeżeli wartość nie spełnia warunków walidacji</param>
        /// <returns>Komunikat o błędzie</returns>
        private string ErrorMessage(string paramName, string errorCode, CaseType caseType, bool argNull)
        {
            // Both stay null when caseType is neither Divorce nor Separation, which leads to the
            // generic message with no field name and no description. errorCode must not be null,
            // because only its part before the first Environment.NewLine is used as the code:
            // "Ldwyr" followed by a newline and older text looks up just "Ldwyr".
            string control = null;
            string description = null;

            // usuń wyniki poprzednich walidacji
            errorCode = errorCode.Split(new String[] { Environment.NewLine }, StringSplitOptions.None)[0];

            // wyświetl komunikat zależnie od typu sprawy i typu błędu
            switch (caseType)
            {
                case CaseType.Divorce:
                    {
                        // The divorce label lookup turns the parameter name into a visible field
                        // label; a name it does not know leaves control empty and selects the
                        // unlabeled wording below.
                        control = DivControlLabel(paramName);
                        description = DivErrorMessage(errorCode);
                        break;
                    }
                case CaseType.Separation:
                    {
                        control = SepControlLabel(paramName);
                        description = SepErrorMessage(errorCode);
                        break;
                    }
            }

            // skonstruuj końcowy komunikat
            string message = string.Empty;

            // jeżeli wiemy, jakiego pola dotyczył błąd
            if (!string.IsNullOrEmpty(control))
            {
                // An empty value gets no code description appended, because the descriptions state
                // broken rules rather than missing input.
                if (argNull) message += "Wartość w polu " + control + " nie może być pusta";
                else
                {
                    // With label X, argNull false and code Ldupr, the result is "Podano błędną
                    // wartość w polu X - " followed by the Ldupr text and a period; with an
                    // unknown code the dash part is left out.
                    message += "Podano błędną wartość w polu " + control;
                    if (!string.IsNullOrEmpty(description)) message += " - " + description;
                }
            }
            // jeżeli nie wiemy, jakie pole dotyczyło błędu
            else if (argNull) message += "Nie wypełniono jednego z wymaganych pól";
            else
            {
                // Used when no label was found; the description is still appended, so the user
                // learns which rule failed without knowing which field.
                message += "Podano błędną wartość w jednym z pól";
                if (!string.IsNullOrEmpty(description)) message += " - " + description;
            }
            // The closing period is added on every path, including both unlabeled branches.
            message += ".";

            return message;
        }

        /// <summary>
        /// Rozpoznaje symbole korekt automatycznych.
        /// </summary>
        /// <param name="symbol">Symbol do rozpoznania</param>
        /// <param name="baseVal">Rozpoznana wartość bazowa</param>
        /// <param name="targetVal">Rozpoznana wartość docelowa</param>
        /// <param name="refersTo">Rozpoznany znak, którego dotyczy korekta ('m' lub 'k')</param>
        /// <returns>Czy symbol jest poprawny korektą (bez uwzględnienia <paramref name="refersTo"/> ani <paramref name="targetVal"/>)</returns>
        private bool TryParseEducationAuthomaticCorrection(string symbol, out char baseVal, out char targetVal, out char refersTo)
        {
            // All three outputs are reset to the null character first, so a false result leaves no
            // partial values behind.
            baseVal = targetVal = refersTo = '\0';

            // Accepts exactly nine characters laid out as "wy", sex letter, "(", base character,
            // ")", "->", target character; for example "wym(3)->5" gives refersTo 'm', baseVal '3'
            // and targetVal '5'.
            if (symbol != null && symbol.Length == 9 && symbol.Substring(0, 2) == "wy")
            {
                // The characters at index 4 and index 8 are not checked, so any character is
                // accepted as base or target value.
                if ((symbol[2] == 'm' || symbol[2] == 'k') && symbol[3] == '(')
                {
                    if (symbol[5] == ')' && symbol.Substring(6, 2) == "->")
                    {
                        refersTo = symbol[2];
                        baseVal = symbol[4];
                        targetVal = symbol[8];

                        return true;
                    }
                }
            }

            return false;
        }

        /// <summary>
        /// Inicjalizuje zbiorczy formularz wprowadzania/edytowania danych.
        /// </summary>
        /// <param name="dgv">Formularz przeznaczony do zainicjowania</param>
        private void InitMarriageBreakdownDGV(DataGridView dgv, CaseTypeWithSend ct)
        {
            // Columns are never generated from the data source; only the columns added below
            // appear, and each one binds through its DataPropertyName once
            // FillMarriageBreakdownDGV sets the DataSource.
            dgv.AutoGenerateColumns = false;
            dgv.AutoSize = true;
            dgv.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells;
            dgv.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders;
            // Cells cannot be edited in place; user actions on a row go through the button columns
            // added below.
            dgv.EditMode = DataGridViewEditMode.EditProgrammatically;
            dgv.AllowUserToAddRows = false;
            dgv.Dock = DockStyle.Fill;
            dgv.BackgroundColor = System.Drawing.SystemColors.ButtonFace;
            dgv.RowHeadersVisible = false;
            dgv.ShowCellToolTips = true;
            // The grid starts hidden, and nothing in this method makes it visible.
            dgv.Visible = false;

            Hashtable columnNames;
            string[] visibleColumns;
            string[] tableKeyToView;
            string[] wrapColumns;
            // Only the two editing grids get a delete button; the two Send variants leave this
            // false.
            bool allowDelete = false;

            // Opcje zmienne w zależności od typu tabeli
            switch (ct)
            {
                // Divorce and Separation use the same column set, as do the two Send variants,
                // which also wrap some columns. Any other value returns before a single column is
                // added or a handler is subscribed.
                case CaseTypeWithSend.Divorce:
                    columnNames = MarriageBreakdownTable.ColumnHeaders;
                    visibleColumns = MarriageBreakdownTable.VisibleColumns;
                    tableKeyToView = ReportTable.TableKeyToView;
                    wrapColumns = new string[] { };
                    allowDelete = true;
                    break;
                case CaseTypeWithSend.Separation:
                    columnNames = MarriageBreakdownTable.ColumnHeaders;
                    visibleColumns = MarriageBreakdownTable.VisibleColumns;
                    tableKeyToView = ReportTable.TableKeyToView;
                    wrapColumns = new string[] { };
                    allowDelete = true;
                    break;
                case CaseTypeWithSend.DivorceSend:
                    columnNames = MarriageBreakdownSendTable.ColumnHeaders;
                    visibleColumns = MarriageBreakdownSendTable.VisibleColumns;
                    tableKeyToView = ReportTable.TableKeyToView;
                    wrapColumns = MarriageBreakdownSendTable.WrapColumns;
                    break;
                case CaseTypeWithSend.SeparationSend:
                    columnNames = MarriageBreakdownSendTable.ColumnHeaders;
                    visibleColumns = MarriageBreakdownSendTable.VisibleColumns;
                    tableKeyToView = ReportTable.TableKeyToView;
                    wrapColumns = MarriageBreakdownSendTable.WrapColumns;
                    break;
                default:
                    return;
            }

            // Utwórz ukryte kolumny kluczy
            foreach (string name in tableKeyToView)
            {
                // Key columns are hidden but carry the record identity; the click handlers read
                // the first four of them by name to build the case signature.
                DataGridViewTextBoxColumn column =
                    new DataGridViewTextBoxColumn();

                column.Name = name;
                column.DataPropertyName = name;
                column.Visible = false;

                dgv.Columns.Add(column);
            }

            // Utwórz kolumny wyświetlające dane
            foreach (DictionaryEntry entry in columnNames)
            {
                // Name and DataPropertyName both take the Hashtable key, so each key must match a
                // column of the bound table, while the value becomes the header text.
                DataGridViewTextBoxColumn column =
                    new DataGridViewTextBoxColumn();

                column.Name = entry.Key.ToString();
                column.DataPropertyName = entry.Key.ToString();
                column.HeaderText = entry.Value.ToString();
                // Every data column starts hidden. Only the names in visibleColumns are shown
                // below, in that order.
                column.Visible = false;

                dgv.Columns.Add(column);
            }

            // Utwórz przycisk "Edytuj"
            DataGridViewButtonColumn gridViewButtonColumn2 =
                        new DataGridViewButtonColumn();

            // The button column has no DataPropertyName, so it stays unbound and always shows the
            // fixed text "Edytuj".
            gridViewButtonColumn2.Name = "edytuj";
            gridViewButtonColumn2.HeaderText = string.Empty;
            gridViewButtonColumn2.Text = "Edytuj";
            gridViewButtonColumn2.UseColumnTextForButtonValue = true;

            dgv.Columns.Add(gridViewButtonColumn2);
            // Hashtable enumeration order is not defined, so display order is set explicitly: the
            // edit button at position 0, the delete button at 1 when present, and data columns
            // from displayIndex onward.
            dgv.Columns["edytuj"].DisplayIndex = 0;
            int displayIndex = 1;

            // Utwórz przycisk "Usuń"
            if (allowDelete)
            {
                DataGridViewButtonColumn gridViewButtonColumn =
                    new DataGridViewButtonColumn();

                gridViewButtonColumn.Name = "usun";
                gridViewButtonColumn.HeaderText = string.Empty;
                gridViewButtonColumn.Text = "Usuń";
                gridViewButtonColumn.UseColumnTextForButtonValue = true;

                dgv.Columns.Add(gridViewButtonColumn);
                dgv.Columns["usun"].DisplayIndex = 1;
                // With the delete button the first data column gets display index 2, otherwise 1.
                displayIndex++;
            }

            // Ustal poprawny DisplayIndex dla pozostałych widocznych kolumn z danymi
            foreach (string name in visibleColumns)
            {
                // Each name here must be a key of columnNames, since only those data columns exist
                // in the grid. The array order is the on-screen order; for example, the third name
                // lands at display index 4 in an editing grid.
                dgv.Columns[name].Visible = true;
                dgv.Columns[name].DisplayIndex = displayIndex;
                displayIndex++;
            }

            // Przenieś zawartość pewnych kolumn do 2. wiersza komórki
            foreach (string name in wrapColumns)
            {
                // Combined with AllCellsExceptHeaders row sizing, rows grow in height to show the
                // wrapped lines of these columns.
                dgv.Columns[name].DefaultCellStyle.WrapMode = DataGridViewTriState.True;
            }

            // Each call adds the columns and this subscription again, so a grid should go through
            // this method once; otherwise its columns repeat and the handler runs twice per click.
            switch (ct)
            {
                case CaseTypeWithSend.Divorce:
                    dgv.CellClick += new DataGridViewCellEventHandler(divorceDGV_CellClick);
                    break;
                case CaseTypeWithSend.Separation:
                    dgv.CellClick += new DataGridViewCellEventHandler(separationDGV_CellClick);
                    break;
                case CaseTypeWithSend.DivorceSend:
                    dgv.CellClick += new DataGridViewCellEventHandler(divorceSendDGV_CellClick);
                    break;
                case CaseTypeWithSend.SeparationSend:
                    dgv.CellClick += new DataGridViewCellEventHandler(separationSendDGV_CellClick);
                    break;
            }
        }

        /// <summary>
        /// Obsługuje naciśnięcie na komórkę "edytuj" lub "usuń" w formularzu edytowania danych rozwodów.
        /// </summary>
        private void divorceDGV_CellClick(object sender, DataGridViewCellEventArgs e)
        {
            // Header clicks arrive with index -1 and are ignored here, as are indices outside the
            // grid.
            if (e.ColumnIndex < 0 || e.ColumnIndex >= divorceDGV.Columns.Count ||
                e.RowIndex < 0 || e.RowIndex >= divorceDGV.Rows.Count) return;
            DataGridViewRow row = divorceDGV.Rows[e.RowIndex];
            // The first four key columns form the case signature; each of those cell values must
            // be non-null, because ToString is called on it.
            string[] keys = ReportTable.TableKeyToView;

            switch (divorceDGV.Columns[e.ColumnIndex].Name)
            {
                case "edytuj":
                    // Passes the signature and the current DivCourt, with true as the last
                    // argument; the grid itself is not changed here.
                    ReadDivorce(row.Cells[keys[0]].Value.ToString(),
                        row.Cells[keys[1]].Value.ToString(),
                        row.Cells[keys[2]].Value.ToString(),
                        row.Cells[keys[3]].Value.ToString(),
                        DivCourt, true);
                    break;
                case "usun":
                    // The confirmation shows the four key values joined by "/", in the same order
                    // as they are passed to the delete call.
                    DialogResult dialogResult = MessageBox.Show(
                        "Czy na pewno usunąć wpis o sygnaturze '" + row.Cells[keys[0]].Value + "/" + row.Cells[keys[1]].Value + "/" + row.Cells[keys[2]].Value + "/" + row.Cells[keys[3]].Value + "'?", String.Empty,
                        MessageBoxButtons.YesNo);
                    if (dialogResult == DialogResult.Yes)
                    {
                        try
                        {
                            // DeleteDataFromDb returns a count that is reported as is; a zero is
                            // shown the same way, with no separate check.
                            int deleted = Divorce.DeleteDataFromDb(
                                row.Cells[keys[0]].Value.ToString(),
                                row.Cells[keys[1]].Value.ToString(),
                                row.Cells[keys[2]].Value.ToString(),
                                row.Cells[keys[3]].Value.ToString(), DivCourt);
                            MessageBox.Show("Liczba usuniętych wpisów: " + deleted);
                            // Re-running the search handler rebuilds the grid from the database,
                            // so the removed row disappears. It is skipped when the delete throws,
                            // and only DbException is caught.
                            divSearchButton_Click(divSearchButton, null); // refresh contents
                        }
                        catch (Classes.Database.DbException) { MessageBox.Show("Wystąpił błąd podczas usuwania wpisu z bazy danych."); }
                    }
                    break;
            }
        }

        /// <summary>
        /// Obsługuje naciśnięcie na komórkę "edytuj" lub "usuń" w formularzu edytowania danych separacji.
        /// </summary>
        private void separationDGV_CellClick(object sender, DataGridViewCellEventArgs e)
        {
            // Mirrors divorceDGV_CellClick for separationDGV, using SepCourt, Separation and the
            // separation search button.
            if (e.ColumnIndex < 0 || e.ColumnIndex >= separationDGV.Columns.Count ||
                e.RowIndex < 0 || e.RowIndex >= separationDGV.Rows.Count) return;
            DataGridViewRow row = separationDGV.Rows[e.RowIndex];
            string[] keys = ReportTable.TableKeyToView;

            switch (separationDGV.Columns[e.ColumnIndex].Name)
            {
                case "edytuj":
                    ReadSeparation(row.Cells[keys[0]].Value.ToString(),
                        row.Cells[keys[1]].Value.ToString(),
                        row.Cells[keys[2]].Value.ToString(),
                        row.Cells[keys[3]].Value.ToString(),
                        SepCourt, true);
                    break;
                case "usun":
                    DialogResult dialogResult = MessageBox.Show(
                        "Czy na pewno usunąć wpis o sygnaturze '" + row.Cells[keys[0]].Value + "/" + row.Cells[keys[1]].Value + "/" + row.Cells[keys[2]].Value + "/" + row.Cells[keys[3]].Value + "'?", String.Empty,
                        MessageBoxButtons.YesNo);
                    if (dialogResult == DialogResult.Yes)
                    {
                        try
                        {
                            int deleted = Separation.DeleteDataFromDb(
                                row.Cells[keys[0]].Value.ToString(),
                                row.Cells[keys[1]].Value.ToString(),
                                row.Cells[keys[2]].Value.ToString(),
                                row.Cells[keys[3]].Value.ToString(), SepCourt);
                            MessageBox.Show("Liczba usuniętych wpisów: " + deleted);
                            // The refresh runs only after a successful delete; a DbException goes
                            // straight to the error box and leaves the grid as it was.
                            sepSearchButton_Click(sepSearchButton, null); // refresh contents
                        }
                        catch (Classes.Database.DbException) { MessageBox.Show("Wystąpił błąd podczas usuwania wpisu z bazy danych."); }
                    }
                    break;
            }
        }

        /// <summary>
        /// Wypełnia tabelę z danymi.
        /// </summary>
        /// <param name="ct">Typ tabeli do wypełnienia</param>
        private void FillMarriageBreakdownDGV(CaseTypeWithSend ct)
        {
            DataGridView dgv;

            ReportTable table;

            #region Przygotuj tabelę z danymi i dgv z kolumnami
            // Each case builds its ReportTable from the matching header controls; the two Send
            // variants share the rep header controls and differ only in table type and target
            // grid.
            switch (ct)
            {
                case CaseTypeWithSend.Divorce:
                    dgv = divorceDGV;
                    // The filter array holds department number, department sign, case number, case
                    // year and court symbol, in that order. An unchecked quarter box passes -1 for
                    // both year and quarter, and an unchecked date passes null.
                    table = new DivorceTable(
                        new string[] { DivHeadCourtDepartmentNumber, 
                            DivHeadCourtDepartmentSign, DivHeadCaseNumber, DivHeadCaseYear, court.Symbol },
                        divHeadReportingQuarterCheck.Checked ? (int)divHeadReportingYear.Value : -1, // rok i kwartał bez uwzględnienia, gdy odznaczone
                        divHeadReportingQuarterCheck.Checked ? divHeadReportingQuarter.SelectedIndex : -1,
                        divHeadJudgmentDate.Checked ? (object)divHeadJudgmentDate.Value : null); // data prawomocności bez uwzględnienia, gdy odznaczone
                    break;
                case CaseTypeWithSend.Separation:
                    dgv = separationDGV;
                    table = new SeparationTable(
                        new string[] { SepHeadCourtDepartmentNumber,
                            SepHeadCourtDepartmentSign, SepHeadCaseNumber, SepHeadCaseYear, court.Symbol },
                        sepHeadReportingQuarterCheck.Checked ? (int)sepHeadReportingYear.Value : -1, // rok i kwartał bez uwzględnienia, gdy odznaczone
                        sepHeadReportingQuarterCheck.Checked ? sepHeadReportingQuarter.SelectedIndex : -1,
                        sepHeadJudgmentDate.Checked ? (object)sepHeadJudgmentDate.Value : null); // data prawomocności bez uwzględnienia, gdy odznaczone
                    break;
                case CaseTypeWithSend.DivorceSend:
                    dgv = divorceSendDGV;
                    // The chained assignment also keeps the new table in divorceSendReport, so it
                    // stays reachable after this method returns.
                    table = divorceSendReport = new DivorceSendTable(
                        new string[] { RepHeadCourtDepartmentNumber,
                            RepHeadCourtDepartmentSign, RepHeadCaseNumber, RepHeadCaseYear, court.Symbol },
                        repHeadReportingQuarterCheck.Checked ? (int)repHeadReportingYear.Value : -1, // rok i kwartał bez uwzględnienia, gdy odznaczone
                        repHeadReportingQuarterCheck.Checked ? repHeadReportingQuarter.SelectedIndex : -1,
                        repHeadJudgmentDate.Checked ? (object)repHeadJudgmentDate.Value : null); // data prawomocności bez uwzględnienia, gdy odznaczone
                    break;
                case CaseTypeWithSend.SeparationSend:
                    dgv = separationSendDGV;
                    // Same as the divorce send case, with the table kept in separationSendReport.
                    table = separationSendReport = new SeparationSendTable(
                        new string[] { RepHeadCourtDepartmentNumber,
                            RepHeadCourtDepartmentSign, RepHeadCaseNumber, RepHeadCaseYear, court.Symbol },
                        repHeadReportingQuarterCheck.Checked ? (int)repHeadReportingYear.Value : -1, // rok i kwartał bez uwzględnienia, gdy odznaczone
                        repHeadReportingQuarterCheck.Checked ? repHeadReportingQuarter.SelectedIndex : -1,
                        repHeadJudgmentDate.Checked ? (object)repHeadJudgmentDate.Value : null); // data prawomocności bez uwzględnienia, gdy odznaczone
                    break;
                default:
                    // Any other type leaves the grid untouched.
                    return;
            }

            #endregion
            #region Wypełnij formularze danymi

            // Wypełnij formularz
            BindingSource bindingSource1 = new BindingSource();

            // Wypełnij formularz danymi z tabel bazodanowych
            try
            {
                // Reading table.Table sits inside the try, so a DbException raised while it is
                // read is caught, and the grid's DataSource is then not reassigned.
                bindingSource1.DataSource = table.Table;
            }
            catch (Classes.Database.DbException)
            {
                MessageBox.Show("Wystąpił błąd podczas czytania danych z bazy. Nie można utworzyć raportu.");
                dgv.Rows.Clear();
                return;
            }

            // Binding through a BindingSource fills the prepared columns by DataPropertyName. The
            // layout from InitMarriageBreakdownDGV is kept, because automatic column generation is
            // off.
            dgv.DataSource = bindingSource1;
            #endregion
        }

        /// <summary>
        /// Ustala zakres wartości<paramref name="dict"/> dla <paramref name="nup"/> i dołącza ja do obiektu jako Tag.
        /// </summary>
        /// <param name="nup">Element NumericUpDown, dla którego ustalony zostanie zakres
        /// i ew. wartość wyliczeniowa</param>
        /// <param name="dict">Słownik wartości (wyliczenie)</param>
        private void SetRangeDictNumericUpDown(NumericUpDown nup, RangeDictionary dict)
        {
            // Minimum is assigned before Maximum; NumericUpDown moves its current Value into the
            // new range whenever either bound changes.
            nup.Minimum = dict.Start;
            nup.Maximum = dict.End;
            // The dictionary is kept in Tag, so code holding only the control can still reach its
            // value list.
            nup.Tag = dict;
        }
    }
}
