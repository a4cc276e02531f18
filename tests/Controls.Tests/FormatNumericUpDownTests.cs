/*
 * Checks, on a shown form, how FormatNumericUpDown formats and limits its value: zero padding to
 * IntegerPlaces, wrapping at the ends with MinMaxJump, moving values out of a configured invalid
 * range, and cutting text to MaxLength.
 */
using System;
using System.Linq;
using System.Windows.Forms;
using Xunit;

namespace Controls.Tests
{
    public class FormatNumericUpDownTests
    {
        [Fact]
        public void ShowsTheValueZeroPaddedToItsIntegerPlaces()
        {
            var upDown = new FormatNumericUpDown.FormatNumericUpDown { IntegerPlaces = 3 };
            using (Ui.Show(upDown))
            {
                upDown.Value = 7;
                Assert.Equal("007", upDown.Text);

                // UpButton steps by one and the new value is padded again, so "007" becomes "008".
                upDown.UpButton();
                Assert.Equal("008", upDown.Text);
            }
        }

        [Fact]
        public void MinMaxJumpWrapsAroundTheEnds()
        {
            var upDown = new FormatNumericUpDown.FormatNumericUpDown { Minimum = 0, Maximum = 13, MinMaxJump = true };
            using (Ui.Show(upDown))
            {
                // Per the assertions, stepping up from 12 with Maximum 13 gives 1, and stepping
                // down from 1 gives 12 again.
                upDown.Value = 12;
                upDown.UpButton();
                Assert.Equal(1, upDown.Value);

                upDown.DownButton();
                Assert.Equal(12, upDown.Value);
            }
        }

        [Fact]
        public void InvalidValuesMoveToTheNearerEndOfTheirRange()
        {
            var upDown = new FormatNumericUpDown.FormatNumericUpDown { Minimum = 0, Maximum = 100, UseInvalidValues = true, InvalidValuesMax = 8, InvalidValuesMin = 4 };
            using (Ui.Show(upDown))
            {
                // 5 is one from the range start 4 and three from its end 8, so it moves to 3, just
                // below the range; 7 is nearer 8 and moves to 9.
                upDown.Value = 5;
                Assert.Equal(3, upDown.Value);

                upDown.Value = 7;
                Assert.Equal(9, upDown.Value);

                Assert.Throws<ArgumentOutOfRangeException>(() => upDown.InvalidValuesMin = 9);
                Assert.Throws<ArgumentOutOfRangeException>(() => upDown.IntegerPlaces = -1);

                // A range that starts at Minimum or ends at Maximum has only one end to go to.
                upDown.InvalidValuesMin = 0;
                upDown.Value = 2;
                Assert.Equal(9, upDown.Value);

                // Max is raised to 100 first, because setting Min to 96 while Max was still 8
                // would throw, as the InvalidValuesMin = 9 assertion shows.
                upDown.InvalidValuesMax = 100;
                upDown.InvalidValuesMin = 96;
                upDown.Value = 99;
                Assert.Equal(95, upDown.Value);
            }
        }

        [Fact]
        public void TextIsCutToMaxLength()
        {
            var upDown = new FormatNumericUpDown.FormatNumericUpDown { Maximum = 100000, MaxLength = 3 };
            using (Ui.Show(upDown))
            {
                upDown.Text = "12345";
                Assert.Equal("123", upDown.Text);

                // Typed text is cut too when the value is shown zero-padded.
                upDown.IntegerPlaces = 2;
                // The typed text goes into the inner TextBox, not through upDown.Text.
                var edit = upDown.Controls.OfType<TextBox>().Single();
                edit.Text = "4567";
                Assert.Equal("456", upDown.Text);
            }
        }
    }
}
