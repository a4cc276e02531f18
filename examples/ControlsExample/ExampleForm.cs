namespace ControlsExample
{
    using System;
    using System.Collections.Generic;
    using System.Data;
    using System.Drawing;
    using System.Windows.Forms;
    using DALNORIO.Libs.EvbeRia;
    using DALNORIO.Libs.EvbeRia.DataControls;

    /// <summary>
    /// One row per control: a label saying what to try, the control, and below them all the
    /// current values. Enter, Tab and the arrows move between the data controls through their
    /// Switch events.
    /// </summary>
    public class ExampleForm : Form
    {
        private readonly BufferedTableLayoutPanel table = new BufferedTableLayoutPanel();
        private readonly List<IDataFormControl> dataControls = new List<IDataFormControl>();
        private readonly Label values = new Label();

        private readonly DataTextBox town = new DataTextBox();
        private readonly DataPatternTextBox postCode = new DataPatternTextBox();
        private readonly DataNumTextBox amount = new DataNumTextBox();
        private readonly DataCalendar judgmentDate = new DataCalendar();
        private readonly DataCheckBoxGroup kindGroup = new DataCheckBoxGroup();
        private readonly DataCheckBox[] kinds = new DataCheckBox[3];
        private readonly MultiCheckBox reasons = new MultiCheckBox();
        private readonly DataSearchBox court = new DataSearchBox();
        private readonly SearchListItem chosenCourt = new SearchListItem();
        private readonly FormatNumericUpDown.FormatNumericUpDown number = new FormatNumericUpDown.FormatNumericUpDown();
        private readonly DALNORIOTreeView tree;
        private string treeSelection = "(brak)";

        public ExampleForm(string connectionString)
        {
            this.Text = "DALNORIO.Libs.EvbeRia i FormatNumericUpDown - przykład";
            this.ClientSize = new Size(760, 820);

            this.table.Dock = DockStyle.Fill;
            this.table.ColumnCount = 2;
            this.table.ColumnStyles.Add(new ColumnStyle(SizeType.Absolute, 300f));
            this.table.ColumnStyles.Add(new ColumnStyle(SizeType.Percent, 100f));
            this.table.Padding = new Padding(8);

            var towns = new DataTable();
            towns.Columns.Add("nazwa");
            foreach (var name in new[] { "Olsztyn", "Olecko", "Elbląg", "Gdańsk", "Gdynia" })
            {
                towns.Rows.Add(name);
            }

            this.town.SetDataSource(towns);
            this.town.Width = 200;
            this.AddRow("DataTextBox: miejscowość (podpowiada po \"Ol\", \"Gd\")", this.town);

            this.postCode.AcceptPattern = "^[0-9]{2}-[0-9]{3}$";
            this.postCode.InputPattern = "^[0-9]{0,2}(-[0-9]{0,3})?$";
            this.postCode.Width = 100;
            this.AddRow("DataPatternTextBox: kod pocztowy NN-NNN (litery odrzuca)", this.postCode);

            this.amount.Width = 140;
            this.AddRow("DataNumTextBox: kwota, np. 1234,5 (kropka daje przecinek)", this.amount);

            this.AddRow("DataCalendar: data wyroku rrrr mm dd", this.judgmentDate);

            var kindPanel = new FlowLayoutPanel { AutoSize = true };
            var kindNames = new[] { "rozwód", "separacja", "unieważnienie" };
            this.kindGroup.OneColumnValue = true;
            for (var i = 0; i < this.kinds.Length; i++)
            {
                this.kinds[i] = new DataCheckBox { Text = kindNames[i], ValueForGroup = i + 1, AutoSize = true };
                this.kinds[i].Group = this.kindGroup;
                this.kinds[i].PropertyChanged += (s, e) => this.ShowValues();
                kindPanel.Controls.Add(this.kinds[i]);
            }

            this.kinds[0].Tag = "rodzaj";
            this.AddRow("DataCheckBox w DataCheckBoxGroup: rodzaj (jedna liczba)", kindPanel);

            var reasonTable = new DataTable();
            reasonTable.Columns.Add("key");
            reasonTable.Columns.Add("display");
            reasonTable.Rows.Add("A", "A - niezgodność charakterów");
            reasonTable.Rows.Add("B", "B - niedochowanie wierności");
            reasonTable.Rows.Add("C", "C - nadużywanie alkoholu");
            reasonTable.Rows.Add("D", "D - nieporozumienia na tle finansowym");
            reasonTable.Rows.Add("E", "E - inne");
            this.reasons.MaxSelected = 3;
            this.reasons.Size = new Size(300, 90);
            this.AddRow("MultiCheckBox: przyczyny, do 3 (klawisze A-E)", this.reasons);
            this.reasons.SetDataSource(reasonTable);

            var courts = new DataTable();
            courts.Columns.Add("key");
            courts.Columns.Add("name");
            courts.Columns.Add("display");
            courts.Rows.Add("1", "Sąd Okręgowy w Olsztynie", "woj. warmińsko-mazurskie, pow. m. Olsztyn");
            courts.Rows.Add("2", "Sąd Okręgowy w Elblągu", "woj. warmińsko-mazurskie, pow. m. Elbląg");
            courts.Rows.Add("3", "Sąd Okręgowy w Gdańsku", "woj. pomorskie, pow. m. Gdańsk");
            courts.Rows.Add("4", "Sąd Okręgowy w Słupsku", "woj. pomorskie, pow. m. Słupsk");
            courts.Rows.Add("5", "Sąd Okręgowy w Warszawie", "woj. mazowieckie, pow. m. st. Warszawa");
            this.court.SearchColumns = new[] { "name", "display" };
            this.court.Size = new Size(360, 50);
            this.court.PopupItemsNum = 4;
            this.court.SetDataSource(courts);
            this.court.PropertyChanged += (s, e) => this.ShowChosenCourt(courts);
            this.AddRow("DataSearchBox: sąd (wpisz np. \"pomor\", strzałki, Enter)", this.court);

            this.chosenCourt.Size = new Size(360, 45);
            this.chosenCourt.SetValue("(nic nie wybrano)", string.Empty, null, 0);
            this.AddRow("SearchListItem: wybrany sąd", this.chosenCourt);

            this.number.IntegerPlaces = 3;
            this.number.Maximum = 999;
            this.number.Value = 7;
            this.number.Width = 80;
            this.number.TextChanged += (s, e) => this.ShowValues();
            this.AddRow("FormatNumericUpDown: numer z zerami wiodącymi", this.number);

            // Procedure drzewo_sadow from tree.sql: courts and their departments.
            this.tree = new DALNORIOTreeView { SourceProc = "drzewo_sadow", SourceValueColumns = new[] { "sad", "wydz" }, SourceDisplayColumns = new[] { "sad_nazwa", "wydz_nazwa" }, AttributeColumns = new[] { "ozn_wydz" }, ConnectionString = connectionString };
            this.tree.Size = new Size(300, 200);
            this.tree.TreeviewSelect += (s, e) =>
            {
                this.treeSelection = string.Join("/", e.Selection) + " (" + e.Attributes["ozn_wydz"] + ")";
                this.ShowValues();
            };
            this.tree.Fill();
            this.AddRow("DALNORIOTreeView: sądy i wydziały z procedury (szukaj np. \"rodzin\")", this.tree);

            this.values.AutoSize = true;
            this.values.Font = new Font("Courier New", 9f);
            this.table.RowStyles.Add(new RowStyle(SizeType.Percent, 100f));
            this.table.Controls.Add(this.values, 0, this.table.RowCount++);
            this.table.SetColumnSpan(this.values, 2);

            this.dataControls.AddRange(new IDataFormControl[] { this.town, this.postCode, this.amount, this.judgmentDate, this.kinds[0], this.kinds[1], this.kinds[2], this.reasons, this.court });
            foreach (var control in this.dataControls)
            {
                control.Switch += this.DataControl_Switch;
                if (control is System.ComponentModel.INotifyPropertyChanged && !(control is DataCheckBox))
                {
                    ((System.ComponentModel.INotifyPropertyChanged)control).PropertyChanged += (s, e) => this.ShowValues();
                }
            }

            this.Controls.Add(this.table);
            this.ShowValues();
        }

        private void AddRow(string text, Control control)
        {
            var label = new Label { Text = text, AutoSize = true, Anchor = AnchorStyles.Left, MaximumSize = new Size(290, 0) };
            var row = this.table.RowCount++;
            this.table.RowStyles.Add(new RowStyle(SizeType.AutoSize));
            this.table.Controls.Add(label, 0, row);
            this.table.Controls.Add(control, 1, row);
        }

        /// <summary>
        /// Moves to the next or previous data control, the way the data-entry forms do.
        /// </summary>
        private void DataControl_Switch(object sender, bool forward)
        {
            var i = this.dataControls.IndexOf((IDataFormControl)sender) + (forward ? 1 : -1);
            if (i >= 0 && i < this.dataControls.Count)
            {
                this.dataControls[i].SwitchedTo(forward);
            }
        }

        private void ShowChosenCourt(DataTable courts)
        {
            var rows = courts.Select(string.Format("key = '{0}'", this.court.Value));
            if (this.court.Value != null && rows.Length == 1)
            {
                this.chosenCourt.SetValue(rows[0]["name"].ToString(), rows[0]["display"].ToString(), rows[0]["key"].ToString(), 0);
            }

            this.ShowValues();
        }

        private void ShowValues()
        {
            this.values.Text = string.Format(
                "Wartości:\n  miejscowość = {0}\n  kod = {1}\n  kwota = {2}\n  data = {3:yyyy-MM-dd}\n  rodzaj = {4}\n  przyczyny = {5}\n  sąd = {6}\n  numer = {7} (tekst \"{8}\")\n  drzewo = {9}",
                this.town.Value,
                this.postCode.Value ?? "(brak)",
                this.amount.Value ?? "(brak)",
                this.judgmentDate.Value ?? "(brak)",
                this.kindGroup.Value,
                this.reasons.Value,
                this.court.Value ?? "(brak)",
                this.number.Value,
                this.number.Text,
                this.treeSelection);
        }
    }
}
