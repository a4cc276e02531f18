using System;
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
                upDown.Value = 5;
                Assert.Equal(3, upDown.Value);

                upDown.Value = 7;
                Assert.Equal(9, upDown.Value);

                Assert.Throws<ArgumentOutOfRangeException>(() => upDown.InvalidValuesMin = 9);
                Assert.Throws<ArgumentOutOfRangeException>(() => upDown.IntegerPlaces = -1);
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
            }
        }
    }
}
