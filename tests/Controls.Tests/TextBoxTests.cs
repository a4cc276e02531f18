/*
 * Tests the data-bound text boxes on a form shown by Ui.Show, which sets the pl-PL culture.
 * DataTextBox is checked for its string Value, autocomplete from a data source and Switch events.
 * DataPatternTextBox is checked for refusing keys off InputPattern, setting Value only for text
 * matching AcceptPattern, null handling, and blocking focus moves while its text is invalid.
 * DataNumTextBox is checked for decimal input with a comma, Precision, Scale and Signed limits,
 * and normalising on Validating. Keys reach the controls through Ui.Press and Ui.Type, which call
 * the protected handlers by reflection.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Globalization;
using System.Threading;
using System.Windows.Forms;
using DALNORIO.Libs.EvbeRia.DataControls;
using Xunit;

namespace Controls.Tests
{
    public class DataTextBoxTests
    {
        [Fact]
        public void ValueIsItsTextAndSuggestionsComeFromTheFirstColumn()
        {
            var box = new DataTextBox();
            using (Ui.Show(box))
            {
                var table = new DataTable();
                table.Columns.Add("nazwa");
                table.Columns.Add("inna");
                table.Rows.Add("Olsztyn", "x");
                table.Rows.Add("Olecko", "y");
                var changes = 0;
                // Counts PropertyChanged across both SetDataSource and the Value set; the test
                // expects exactly one.
                box.PropertyChanged += (s, e) => changes++;

                box.SetDataSource(table);
                // An int goes in and comes back as the string "2024".
                box.Value = 2024;

                Assert.Equal(new[] { "Olsztyn", "Olecko" }, new List<string>(Cast(box.AutoCompleteCustomSource)));
                Assert.Equal(AutoCompleteMode.Suggest, box.AutoCompleteMode);
                Assert.Equal("2024", box.Text);
                Assert.Equal("2024", box.Value);
                Assert.Equal(1, changes);
            }
        }

        [Fact]
        public void KeysAndAFullFieldMoveToTheNextOrPreviousControl()
        {
            var box = new DataTextBox { MaxLength = 3 };
            using (Ui.Show(box))
            {
                var moves = new List<bool>();
                box.Switch += (s, forward) => moves.Add(forward);

                // Expected Switch arguments in order: Return forward, Shift+Tab back, Up back, and
                // filling the text to MaxLength 3 forward.
                Ui.Press(box, Keys.Return);
                Ui.Press(box, Keys.Tab | Keys.Shift);
                Ui.Press(box, Keys.Up);
                box.Text = "123";

                Assert.Equal(new[] { true, false, false, true }, moves);
            }
        }

        /// <summary>
        /// AutoCompleteStringCollection enumerates untyped items, so each is cast to string here
        /// for Assert.Equal.
        /// </summary>
        private static IEnumerable<string> Cast(AutoCompleteStringCollection items)
        {
            foreach (string item in items)
            {
                yield return item;
            }
        }
    }

    public class DataPatternTextBoxTests
    {
        private static DataPatternTextBox PostCodeBox()
        {
            // InputPattern admits partial codes such as "10-" while typing; AcceptPattern admits
            // only a complete one such as "10-567".
            return new DataPatternTextBox { AcceptPattern = "^[0-9]{2}-[0-9]{3}$", InputPattern = "^[0-9]{0,2}(-[0-9]{0,3})?$" };
        }

        [Fact]
        public void RefusesTextOffItsPattern()
        {
            var box = PostCodeBox();
            using (Ui.Show(box))
            {
                // 'a' and 'x' would break InputPattern and are refused, leaving "10-5", which
                // fails AcceptPattern, so Value stays null.
                Ui.Type(box, "1a0-x5");
                Assert.Equal("10-5", box.Text);
                Assert.Null(box.Value);

                Ui.Type(box, "67");
                Assert.Equal("10-567", box.Text);
                Assert.Equal("10-567", box.Value);
            }
        }

        [Fact]
        public void NullShowsTheNullMarkerAndIsRefusedWhenNeitherNullNorEmptyIsAllowed()
        {
            var box = PostCodeBox();
            using (Ui.Show(box))
            {
                box.Value = "10-567";
                // DBNull displays as "n" and reads back as null.
                box.Value = DBNull.Value;
                Assert.Equal("n", box.Text);
                Assert.Null(box.Value);

                box.AllowNull = false;
                box.Value = null;
                Assert.Equal(string.Empty, box.Text);

                box.AllowEmpty = false;
                Assert.Throws<ArgumentNullException>(() => box.Value = null);
            }
        }

        [Fact]
        public void WithoutAcceptIncompleteTheValueIsCommittedOnValidated()
        {
            var box = PostCodeBox();
            box.AcceptIncomplete = false;
            using (Ui.Show(box))
            {
                box.Text = "10-567";
                Assert.Null(box.Value);

                // With AcceptIncomplete off, Value changes only when OnValidated runs.
                Ui.Raise(box, "OnValidated", EventArgs.Empty);
                Assert.Equal("10-567", box.Value);
            }
        }

        [Fact]
        public void SwitchesOnlyWhileTheTextIsValidAndCancelsLeavingWhenInvalid()
        {
            var box = PostCodeBox();
            var other = new TextBox();
            // A second control gives focus somewhere to go.
            using (Ui.Show(box, other))
            {
                var moves = new List<bool>();
                box.Switch += (s, forward) => moves.Add(forward);
                box.Focus();

                // "10-" passes InputPattern but not AcceptPattern, so Return switches nothing and
                // Validating sets Cancel.
                box.Text = "10-";
                Ui.Press(box, Keys.Return);
                var leaving = new CancelEventArgs();
                Ui.Raise(box, "OnValidating", leaving);
                Assert.Empty(moves);
                Assert.True(leaving.Cancel);

                box.Text = "10-567";
                Ui.Press(box, Keys.Tab | Keys.Shift);
                Ui.Press(box, Keys.Down);
                Assert.Equal(new[] { false, true }, moves);
            }
        }
    }

    public class DataNumTextBoxTests
    {
        [Fact]
        public void AcceptsANumberWithACommaAndRejectsALetter()
        {
            var box = new DataNumTextBox();
            using (Ui.Show(box))
            {
                // The typed '.' appears as ','.
                Ui.Type(box, "12.5");
                Assert.Equal("12,5", box.Text);

                Ui.Type(box, "x");
                Assert.Equal("12,5", box.Text);
                Assert.Equal(12.5m, box.Value);

                // The comma stays the decimal separator whatever the culture.
                Thread.CurrentThread.CurrentCulture = new CultureInfo("en-US");
                Assert.Equal(12.5m, box.Value);
            }
        }

        /// <summary>
        /// Validating pads to two decimal places and drops extra leading zeros, so "00,5" becomes
        /// "0,50".
        /// </summary>
        [Theory]
        [InlineData("7", "7,00")]
        [InlineData("007", "7,00")]
        [InlineData("00,5", "0,50")]
        [InlineData("3,1", "3,10")]
        public void LeavingTheFieldNormalisesTheNumber(string typed, string shown)
        {
            var box = new DataNumTextBox();
            using (Ui.Show(box))
            {
                box.Text = typed;
                Ui.Raise(box, "OnValidating", new CancelEventArgs());
                Assert.Equal(shown, box.Text);
            }
        }

        [Fact]
        public void PrecisionScaleAndSignLimitWhatCanBeTyped()
        {
            var box = new DataNumTextBox { Precision = 4, Scale = 1 };
            using (Ui.Show(box))
            {
                // The box is unsigned, so '-' is refused; Precision 4 minus Scale 1 leaves three
                // integer digits, so '4' is refused, and only one decimal is allowed, so '6' is
                // refused, giving "123,5".
                Ui.Type(box, "-1234,56");
                Assert.Equal("123,5", box.Text);

                box.Text = string.Empty;
                box.Signed = true;
                Ui.Type(box, "-12");
                Assert.Equal("-12", box.Text);
                Assert.Equal(-12m, box.Value);
                // MaxLength 6 covers four digits, the comma and the sign.
                Assert.Equal(6, box.MaxLength);
            }
        }

        [Fact]
        public void TextThatDoesNotParseGivesTheLastNumber()
        {
            var box = new DataNumTextBox { Signed = true };
            using (Ui.Show(box))
            {
                box.Text = "5,5";
                Assert.Equal(5.5m, box.Value);

                // "-" alone does not parse, so Value keeps 5.5.
                box.Text = "-";
                Assert.Equal(5.5m, box.Value);
            }
        }
    }
}
