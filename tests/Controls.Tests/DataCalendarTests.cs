/*
 * Tests DataCalendar, which holds a date as three text boxes named tbYear, tbMonth and tbDay. The
 * tests reach the boxes through Ui.Child, type or set text into them, and then move focus to
 * another control so the calendar takes the parts as its Value. They cover digit range checks per
 * box, a date that does not exist clearing all boxes, setting Value from a DateTime or DBNull with
 * zero padding, counts of PropertyChanged, and Switch raised when arrow keys leave the first or
 * last box.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using DALNORIO.Libs.EvbeRia.DataControls;
using Xunit;

namespace Controls.Tests
{
    public class DataCalendarTests
    {
        [Fact]
        public void TakesADateFromItsYearMonthAndDayBoxes()
        {
            var calendar = new DataCalendar();
            // Focus moves to this box last, so the day box loses focus and the calendar builds its
            // Value.
            var next = new TextBox();
            using (Ui.Show(calendar, next))
            {
                var year = Ui.Child<TextBox>(calendar, "tbYear");
                var month = Ui.Child<TextBox>(calendar, "tbMonth");
                var day = Ui.Child<TextBox>(calendar, "tbDay");

                year.Focus();
                Ui.Type(year, "2024");
                month.Focus();
                Ui.Type(month, "03");
                day.Focus();
                Ui.Type(day, "15");
                next.Focus();

                Assert.Equal(new DateTime(2024, 3, 15), calendar.Value);
            }
        }

        [Fact]
        public void EachBoxRefusesDigitsOutOfItsRangeAndAFullBoxStartsOver()
        {
            var calendar = new DataCalendar();
            using (Ui.Show(calendar))
            {
                var month = Ui.Child<TextBox>(calendar, "tbMonth");
                var day = Ui.Child<TextBox>(calendar, "tbDay");

                // The "1" is kept, but the "3" would make month 13, so it is refused.
                Ui.Type(month, "13");
                Assert.Equal("1", month.Text);
                // The "2" makes a full and valid "12" and the "x" is refused. The "5" typed into
                // the full box starts it over, so the month becomes "5".
                Ui.Type(month, "2x5");
                Assert.Equal("5", month.Text);
                // The "2" would make day 32, so only the "3" is kept.
                Ui.Type(day, "32");
                Assert.Equal("3", day.Text);

                // Enter in a full box moves on and keeps what is there.
                Ui.Type(day, "1\r");
                // The "1" makes a valid 31, and the Enter typed into the now full box keeps it.
                Assert.Equal("31", day.Text);
            }
        }

        [Fact]
        public void ADateThatDoesNotExistClearsAllBoxes()
        {
            var calendar = new DataCalendar();
            var next = new TextBox();
            using (Ui.Show(calendar, next))
            {
                // February 2023 has 28 days, so day 30 names a date that does not exist. When
                // focus leaves the box, all three boxes clear and Value becomes null.
                calendar.Value = new DateTime(2023, 2, 1);
                var day = Ui.Child<TextBox>(calendar, "tbDay");
                day.Focus();
                day.Text = "30";
                next.Focus();

                Assert.Null(calendar.Value);
                Assert.Equal(string.Empty, Ui.Child<TextBox>(calendar, "tbYear").Text);
                Assert.Equal(string.Empty, Ui.Child<TextBox>(calendar, "tbMonth").Text);
            }
        }

        [Fact]
        public void AValueFillsTheBoxesPaddedAndDbNullClearsThem()
        {
            var calendar = new DataCalendar();
            using (Ui.Show(calendar))
            {
                var changes = 0;
                calendar.PropertyChanged += (s, e) => changes++;

                // Setting the same date twice raises PropertyChanged once. The DBNull set below
                // raises it a second time, which gives the count of 2.
                calendar.Value = new DateTime(2024, 3, 5);
                calendar.Value = new DateTime(2024, 3, 5);
                Assert.Equal("2024", Ui.Child<TextBox>(calendar, "tbYear").Text);
                Assert.Equal("03", Ui.Child<TextBox>(calendar, "tbMonth").Text);
                Assert.Equal("05", Ui.Child<TextBox>(calendar, "tbDay").Text);

                calendar.Value = DBNull.Value;
                Assert.Null(calendar.Value);
                Assert.Equal(string.Empty, Ui.Child<TextBox>(calendar, "tbDay").Text);
                Assert.Equal(2, changes);

                // A year before the drop-down's first date is kept as well.
                calendar.Value = new DateTime(987, 6, 1);
                // The year is padded to four digits, so 987 shows as "0987".
                Assert.Equal("0987", Ui.Child<TextBox>(calendar, "tbYear").Text);
            }
        }

        [Fact]
        public void LeftFromTheYearAndRightFromTheDayLeaveTheControl()
        {
            var calendar = new DataCalendar();
            using (Ui.Show(calendar))
            {
                var moves = new List<bool>();
                calendar.Switch += (s, forward) => moves.Add(forward);

                // Left in the year box and Right in the day box leave the control, raising Switch
                // with false and then true. Right in the month box only moves inside the control
                // and adds nothing.
                Ui.Press(Ui.Child<TextBox>(calendar, "tbYear"), Keys.Left);
                Ui.Press(Ui.Child<TextBox>(calendar, "tbMonth"), Keys.Right);
                Ui.Press(Ui.Child<TextBox>(calendar, "tbDay"), Keys.Right);

                Assert.Equal(new[] { false, true }, moves);
            }
        }
    }
}
