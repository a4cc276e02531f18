/*
 * Tests DataSearchBox, a text field with a pop-up list filtered from a DataTable, and
 * SearchListItem, the row control shown in that list. The Box helper sets a short pop-up delay, a
 * two-character minimum, and the name and display columns to search. Search types text and pumps
 * messages until the delay timer stops and the pop-up shows, and Visible reads the keys of the
 * list items shown. Keys are sent to the pop-up as raw Windows WM_KEYDOWN and WM_CHAR messages
 * through Ui.PreProcess, and some tests check its true result for navigation keys.
 */
using System;
using System.Data;
using System.Windows.Forms;
using DALNORIO.Libs.EvbeRia.DataControls;
using Xunit;

namespace Controls.Tests
{
    public class DataSearchBoxTests
    {
        /// <summary>
        /// Windows message codes for a key press and for a typed character.
        /// </summary>
        private const int WM_KEYDOWN = 0x0100;
        private const int WM_CHAR = 0x0102;

        /// <summary>
        /// Five courts whose names and display texts share phrases such as "Ol", "woj" and "warm".
        /// Row 4 holds a literal "%".
        /// </summary>
        private static DataTable Courts()
        {
            var table = new DataTable("sady");
            table.Columns.Add("key");
            table.Columns.Add("name");
            table.Columns.Add("display");
            table.Rows.Add("1", "Olsztyn", "woj. warmińsko-mazurskie");
            table.Rows.Add("2", "Olecko", "woj. warmińsko-mazurskie, pow. olecki");
            table.Rows.Add("3", "Gdańsk", "woj. pomorskie");
            table.Rows.Add("4", "Sopot 100%", "woj. pomorskie, pow. m. Sopot");
            table.Rows.Add("5", "Warszawa 10", "woj. mazowieckie");
            return table;
        }

        private static DataSearchBox Box(DataTable table)
        {
            // A PopupTimerDelay of 10 keeps the wait short, and a SearchMinLenght of 2 lets two
            // typed characters start a search.
            var box = new DataSearchBox { PopupTimerDelay = 10, SearchMinLenght = 2, SearchColumns = new[] { "name", "display" } };
            box.SetDataSource(table);
            return box;
        }

        /// <summary>
        /// Types into the search field and waits for the list to open; gives the keys listed.
        /// </summary>
        private static string[] Search(DataSearchBox box, string text)
        {
            var field = Ui.Child<TextBox>(box, "tbSearchField");
            var popup = Ui.Field<ToolStripDropDown>(box, "popup");
            var timer = Ui.Field<Timer>(box, "delayTimer");
            field.Focus();
            field.Text = text;
            // Waits until the timer has stopped and the pop-up is open, so the list is not read
            // before filtering has run.
            Assert.True(Ui.PumpUntil(() => !timer.Enabled && popup.Visible));
            return Visible(box);
        }

        private static string[] Visible(DataSearchBox box)
        {
            var list = Ui.Field<Control>(box, "popuplist");
            var keys = new System.Collections.Generic.List<string>();
            foreach (Control item in list.Controls)
            {
                // Only visible SearchListItem children count, so rows the filter has hidden are
                // skipped.
                if (item is SearchListItem && item.Visible)
                {
                    keys.Add(((SearchListItem)item).Key);
                }
            }

            return keys.ToArray();
        }

        [Fact]
        public void FiltersItsListAndPicksAnItemWithTheKeyboard()
        {
            var box = Box(Courts());
            using (Ui.Show(box))
            {
                var popup = Ui.Field<ToolStripDropDown>(box, "popup");

                // "Ol" matches the names Olsztyn and Olecko. Down moves from the first row to the
                // second and Return picks it. Value becomes key 2, the field shows the name, the
                // label shows the display text, and the pop-up closes.
                Assert.Equal(new[] { "1", "2" }, Search(box, "Ol"));

                Assert.True(Ui.PreProcess(popup, WM_KEYDOWN, (int)Keys.Down));
                Assert.True(Ui.PreProcess(popup, WM_KEYDOWN, (int)Keys.Return));

                Assert.Equal("2", box.Value);
                Assert.Equal("Olecko", Ui.Child<TextBox>(box, "tbSearchField").Text);
                Assert.Equal("woj. warmińsko-mazurskie, pow. olecki", Ui.Child<Label>(box, "lDetailsField").Text);
                Assert.False(popup.Visible);
            }
        }

        [Fact]
        public void TypingWhileTheListIsOpenGoesToTheSearchField()
        {
            var box = Box(Courts());
            using (Ui.Show(box))
            {
                var popup = Ui.Field<ToolStripDropDown>(box, "popup");
                var field = Ui.Child<TextBox>(box, "tbSearchField");
                Search(box, "Ol");
                // Puts the caret at the end of "Ol" so the typed character is added after it.
                field.Select(2, 0);

                var timer = Ui.Field<Timer>(box, "delayTimer");
                // A character sent to the pop-up lands in the search field. After the timer, "Ole"
                // narrows the list to Olecko, and Back widens it again.
                Ui.PreProcess(popup, WM_CHAR, 'e');
                Assert.Equal("Ole", field.Text);
                Assert.True(Ui.PumpUntil(() => !timer.Enabled));
                Assert.Equal(new[] { "2" }, Visible(box));
                Ui.PreProcess(popup, WM_KEYDOWN, (int)Keys.Back);
                Assert.Equal("Ol", field.Text);
                Assert.True(Ui.PumpUntil(() => !timer.Enabled));
                Assert.Equal(new[] { "1", "2" }, Visible(box));

                // Escape closes the list without picking anything, so Value stays null.
                Assert.True(Ui.PreProcess(popup, WM_KEYDOWN, (int)Keys.Escape));
                Assert.False(popup.Visible);
                Assert.Null(box.Value);
            }
        }

        [Fact]
        public void EveryPhraseMustMatchAndWildcardsAreTakenLiterally()
        {
            var box = Box(Courts());
            using (Ui.Show(box))
            {
                // "woj. warm" matches rows 1 and 2 through their display text.
                Assert.Equal(new[] { "1", "2" }, Search(box, "woj. warm"));
                // Phrases split by ";" narrow the list together. "warm" alone keeps rows 1 and 2,
                // and "olecki" leaves only row 2.
                Assert.Equal(new[] { "2" }, Search(box, "warm; olecki; x"));
                // "0%" is matched as plain text, so only "Sopot 100%" is found and "Warszawa 10"
                // is not.
                Assert.Equal(new[] { "4" }, Search(box, "0%"));
            }
        }

        [Fact]
        public void DownPastTheLastRowScrollsTheList()
        {
            var table = Courts();
            var box = Box(table);
            // PopupItemsNum 2 shows only two rows at a time.
            box.PopupItemsNum = 2;
            using (Ui.Show(box))
            {
                var popup = Ui.Field<ToolStripDropDown>(box, "popup");
                Assert.Equal(new[] { "1", "2" }, Search(box, "woj"));

                // Starting on row 1: Down goes to row 2, Down past the last shown row scrolls the
                // list to row 3, Down goes to row 4 and Up goes back to row 3. Return then picks
                // key 3.
                Ui.PreProcess(popup, WM_KEYDOWN, (int)Keys.Down);
                Ui.PreProcess(popup, WM_KEYDOWN, (int)Keys.Down);
                Ui.PreProcess(popup, WM_KEYDOWN, (int)Keys.Down);
                Ui.PreProcess(popup, WM_KEYDOWN, (int)Keys.Up);
                Ui.PreProcess(popup, WM_KEYDOWN, (int)Keys.Return);

                Assert.Equal("3", box.Value);
            }
        }

        [Fact]
        public void ATableWithoutARequiredColumnOrAnUnknownKeyIsRefused()
        {
            var box = Box(Courts());
            using (Ui.Show(box))
            {
                var table = Courts();
                table.Columns.Remove("display");
                // SetDataSource throws an ApplicationException whose message names the missing
                // column.
                var error = Assert.Throws<ApplicationException>(() => box.SetDataSource(table));
                Assert.Contains("display", error.Message);

                // A known key fills the field with its name. Key 9 is not in the table, so Value
                // becomes null and the field is cleared.
                box.Value = "3";
                Assert.Equal("Gdańsk", Ui.Child<TextBox>(box, "tbSearchField").Text);
                box.Value = "9";
                Assert.Null(box.Value);
                Assert.Equal(string.Empty, Ui.Child<TextBox>(box, "tbSearchField").Text);
            }
        }
    }

    public class SearchListItemTests
    {
        [Fact]
        public void ShowsAnEntryAndReportsAClickOnItsLabels()
        {
            var item = new SearchListItem();
            using (Ui.Show(item))
            {
                var clicks = 0;
                SearchListItem entered = null;
                item.Click += (s, e) => clicks++;
                item.EnterEvent += sender => entered = sender;

                // The arguments are the name text, the details text, the key and the index. The
                // index is shown as the control's Name ("3") and the key as Key ("7").
                item.SetValue("Olsztyn", "woj. warmińsko-mazurskie", "7", 3);
                var name = Ui.Child<Label>(item, "lDisplayName");
                var details = Ui.Child<Label>(item, "lDetailsField");
                // A click on either label is reported as the item's own Click, which gives 2
                // clicks. The mouse entering the details label raises EnterEvent with the item
                // itself.
                Ui.Raise(name, "OnClick", EventArgs.Empty);
                Ui.Raise(details, "OnClick", EventArgs.Empty);
                Ui.Raise(details, "OnMouseEnter", EventArgs.Empty);

                Assert.Equal("3", item.Name);
                Assert.Equal("7", item.Key);
                Assert.Equal("Olsztyn", name.Text);
                Assert.Equal("woj. warmińsko-mazurskie", details.Text);
                Assert.Equal(2, clicks);
                Assert.Same(item, entered);
            }
        }
    }
}
