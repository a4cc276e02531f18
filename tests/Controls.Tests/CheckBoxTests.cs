/*
 * Tests three data-bound check controls: a single DataCheckBox whose Value follows its tick, a
 * DataCheckBoxGroup whose boxes share one value, and a MultiCheckBox list whose value is a string
 * of item keys. Each test builds the controls and shows them through Ui.Show inside a using block,
 * so they are disposed when the test ends. It then drives them by setting Checked, Value or typed
 * keys and checks the other side. The group tests join three boxes to a group through the Boxes
 * helper before showing them.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Windows.Forms;
using DALNORIO.Libs.EvbeRia.DataControls;
using Xunit;

namespace Controls.Tests
{
    public class DataCheckBoxTests
    {
        [Fact]
        public void ValueFollowsTheTickAndOnlyOneTicksFromANumber()
        {
            var box = new DataCheckBox();
            using (Ui.Show(box))
            {
                var changes = 0;
                box.PropertyChanged += (s, e) => changes++;

                box.Checked = true;
                Assert.Equal(true, box.Value);

                // A value of 2 leaves the box unticked and 1 ticks it. The null set afterwards
                // does not untick it, so the tick from 1 remains.
                box.Value = 2;
                Assert.False(box.Checked);
                box.Value = 1;
                Assert.True(box.Checked);
                box.Value = null;
                Assert.True(box.Checked);
                // The test only needs PropertyChanged to have been raised at all, so the exact
                // number of raises is not fixed here.
                Assert.True(changes > 0);
            }
        }
    }

    public class DataCheckBoxGroupTests
    {
        /// <summary>
        /// Makes three boxes with ValueForGroup 1, 2 and 3, all joined to the given group, so a
        /// group value names a box by its 1-based position.
        /// </summary>
        private static DataCheckBox[] Boxes(DataCheckBoxGroup group)
        {
            var boxes = new DataCheckBox[3];
            for (var i = 0; i < boxes.Length; i++)
            {
                boxes[i] = new DataCheckBox { Text = "opcja " + (i + 1), ValueForGroup = i + 1 };
                boxes[i].Group = group;
            }

            return boxes;
        }

        [Fact]
        public void StoresOneIntForTheTickedBox()
        {
            // With OneColumnValue set, the group holds a single int naming the one ticked box.
            var group = new DataCheckBoxGroup { OneColumnValue = true };
            var boxes = Boxes(group);
            boxes[0].Tag = "rodzaj";
            using (Ui.Show(boxes))
            {
                // Ticking the second box gives a group value of 2. boxes[0].Value then reports
                // that same group value rather than its own tick.
                boxes[1].Checked = true;
                Assert.Equal(2, group.Value);
                Assert.Equal(2, boxes[0].Value);

                // Only one box may be ticked at a time, so ticking the third box moves the value
                // to 3 and unticks the second.
                boxes[2].Checked = true;
                Assert.Equal(3, group.Value);
                Assert.False(boxes[1].Checked);

                // The decimal 2m is accepted and ticks the box whose ValueForGroup is 2, which
                // unticks the third.
                boxes[0].Value = 2m;
                Assert.True(boxes[1].Checked);
                Assert.False(boxes[2].Checked);

                // DBNull clears the group, and its value reads as 0.
                boxes[0].Value = DBNull.Value;
                Assert.Equal(0, group.Value);
            }
        }

        [Fact]
        public void MaxCheckedLimitsTheTicksAndValuesOutOfRangeAreIgnored()
        {
            var group = new DataCheckBoxGroup { MaxChecked = 2 };
            var boxes = Boxes(group);
            using (Ui.Show(boxes))
            {
                boxes[0].Checked = true;
                boxes[1].Checked = true;
                Assert.True(boxes[0].Checked);

                // A third tick beyond MaxChecked 2 unticks both earlier boxes, not only the oldest
                // one, so just the new box stays ticked.
                boxes[2].Checked = true;
                Assert.False(boxes[0].Checked);
                Assert.False(boxes[1].Checked);
                Assert.True(boxes[2].Checked);

                // ValueForGroup only runs from 1 to 3, so a value of 4 matches no box and the
                // third box keeps its tick.
                group.MaxChecked = 1;
                group.Value = 4;
                Assert.True(boxes[2].Checked);
                group.Value = 0;
                Assert.False(boxes[2].Checked);

                // Once it leaves the group, the third box no longer follows group.Value, so
                // setting 3 leaves it unticked.
                boxes[2].Group = null;
                group.Value = 3;
                Assert.False(boxes[2].Checked);
            }
        }
    }

    public class MultiCheckBoxTests
    {
        /// <summary>
        /// A three-row dictionary with keys A, B and C in the key column and their texts in the
        /// display column.
        /// </summary>
        private static DataTable Dictionary()
        {
            var table = new DataTable("slownik");
            table.Columns.Add("key");
            table.Columns.Add("display");
            table.Rows.Add("A", "pierwsza");
            table.Rows.Add("B", "druga");
            table.Rows.Add("C", "trzecia");
            return table;
        }

        [Fact]
        public void GivesTheKeysOfTheTickedItemsPaddedToMaxSelected()
        {
            // With MaxSelected 3, ticking items 0 and 2 gives the keys A and C plus one "n" to
            // fill the length of 3, so the value is "ACn".
            var list = new MultiCheckBox { MaxSelected = 3 };
            using (Ui.Show(list))
            {
                list.SetDataSource(Dictionary());

                list.SetItemChecked(0, true);
                list.SetItemChecked(2, true);
                Assert.Equal("ACn", list.Value);

                // In "Bn" the n only fills the length, so just item 1 is ticked.
                list.Value = "Bn";
                Assert.Equal(new[] { 1 }, Indices(list));
            }
        }

        [Fact]
        public void TypingAKeyTicksItsItemAndAFullSelectionMovesOn()
        {
            // With the default settings each typed key replaces the tick. Each of A, B and C
            // leaves only itself checked and fills the selection, so Switch fires forward (true)
            // three times.
            var list = new MultiCheckBox();
            using (Ui.Show(list))
            {
                list.SetDataSource(Dictionary());
                var moves = new List<bool>();
                list.Switch += (s, forward) => moves.Add(forward);

                // The lowercase "a" still finds key A.
                Ui.Type(list, "a");
                Assert.Equal("A", list.Value);
                Ui.Type(list, "B");
                Assert.Equal("B", list.Value);
                Ui.Type(list, "C");
                Assert.Equal("C", list.Value);
                Assert.Equal(new[] { 2 }, Indices(list));
                Assert.Equal(new[] { true, true, true }, moves);
            }
        }

        [Fact]
        public void AValueLongerThanMaxSelectedOrWithAKeyNotInTheDictionaryIsRefused()
        {
            var list = new MultiCheckBox { MaxSelected = 2 };
            using (Ui.Show(list))
            {
                list.SetDataSource(Dictionary());
                list.Value = "An";

                // "ABC" holds three keys, which is more than MaxSelected 2. The setter throws, and
                // the earlier "An" with its single tick on item 0 stays.
                Assert.Throws<InvalidOperationException>(() => list.Value = "ABC");
                Assert.Equal("An", list.Value);
                Assert.Equal(new[] { 0 }, Indices(list));

                // X is not a key in the dictionary, so the setter throws and the earlier state is
                // left as it was.
                Assert.Throws<InvalidOperationException>(() => list.Value = "BX");
                Assert.Equal("An", list.Value);
                Assert.Equal(new[] { 0 }, Indices(list));
            }
        }

        private static int[] Indices(CheckedListBox list)
        {
            var indices = new List<int>();
            // Copies CheckedIndices into a plain int array so it can be compared with an expected
            // array.
            foreach (int i in list.CheckedIndices)
            {
                indices.Add(i);
            }

            return indices.ToArray();
        }
    }
}
