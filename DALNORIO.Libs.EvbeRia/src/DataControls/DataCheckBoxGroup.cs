namespace DALNORIO.Libs.EvbeRia.DataControls
{
    using System.Collections.Generic;
    using System.ComponentModel;

    /// <summary>
    /// The data check box group.
    /// </summary>
    public class DataCheckBoxGroup : Component
    {
        #region Constructors

        /// <summary>
        /// Initializes a new instance of the <see cref="DataCheckBoxGroup"/> class.
        /// </summary>
        public DataCheckBoxGroup()
        {
            // The group starts in single-choice mode with no bound box.
            this.checkBoxes = new List<DataCheckBox>();
            this.CheckLock = false;
            this.MaxChecked = 1;
            this.bindableCheckBox = null;
        }

        #endregion

        #region Fields

        /// <summary>
        /// The bindable check box.
        /// </summary>
        private DataCheckBox bindableCheckBox;

        /// <summary>
        /// The check boxes.
        /// </summary>
        private List<DataCheckBox> checkBoxes;

        #endregion

        /// <summary>
        /// Gets or sets the max checked.
        /// </summary>
        public int MaxChecked { get; set; }

        /// <summary>
        /// Gets or sets a value indicating whether one column value.
        /// </summary>
        public bool OneColumnValue { get; set; }

        /// <summary>
        /// Gets or sets the value.
        /// </summary>
        public int? Value
        {
            get
            {
                foreach (DataCheckBox checkBox in this.checkBoxes)
                {
                    if (checkBox.Checked)
                    {
                        return checkBox.ValueForGroup;
                    }
                }

                // Returns 0 rather than null when nothing is ticked, matching the 0 written to the
                // bound column. With several ticked, only the first in list order is reported.
                return 0;
            }

            set
            {
                // Selecting by value applies only in single-choice mode; a null value or empty
                // group leaves boxes untouched.
                if (this.MaxChecked == 1 && value.HasValue && this.checkBoxes.Count > 0)
                {
                    // Assumes group values run from 1 to the box count: with 3 boxes, setting 4 is
                    // ignored, while setting 0 unticks all.
                    if (this.checkBoxes.Count >= value)
                    {
                        foreach (DataCheckBox checkBox in this.checkBoxes)
                        {
                            if (checkBox.ValueForGroup == value)
                            {
                                checkBox.Checked = true;
                            }
                            else
                            {
                                checkBox.Checked = false;
                            }
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Gets or sets a value indicating whether check lockud.
        /// </summary>
        protected bool CheckLock { get; set; }

        #region Public Methods and Operators

        /// <summary>
        /// The add.
        /// </summary>
        /// <param name="dataCheckBox">
        /// The data check box.
        /// </param>
        public void Add(DataCheckBox dataCheckBox)
        {
            this.checkBoxes.Add(dataCheckBox);
        }

        /// <summary>
        /// The check.
        /// </summary>
        /// <param name="dataCheckBox">
        /// The data check box.
        /// </param>
        public virtual void Checked(DataCheckBox dataCheckBox)
        {
            // Re-entrancy guard: setting Checked on other boxes below presumably calls back into
            // this method; while the lock is held those nested calls return at once, so only the
            // outermost call adjusts the group.
            if (this.CheckLock)
            {
                return;
            }

            int checkedCount = 0;
            this.CheckLock = true;

            bool checkedState = dataCheckBox.Checked;

            // szukamy zaznaczonych
            foreach (DataCheckBox checkBox in this.checkBoxes)
            {
                if (checkBox.Checked)
                {
                    checkedCount++;
                }

                // The first box whose Tag is a non-empty string becomes the bound column holder
                // and is kept for the life of the group, even if later removed from the list.
                if (this.OneColumnValue && this.bindableCheckBox == null && checkBox.Tag != null && checkBox.Tag is string &&
                    (string)checkBox.Tag != string.Empty)
                {
                    this.bindableCheckBox = checkBox;
                }
            }

            foreach (DataCheckBox checkBox in this.checkBoxes)
            {
                // Only boxes other than the one just toggled are cleared, and only when the count
                // exceeds MaxChecked. With MaxChecked 1 and a second box ticked, count is 2, so
                // every other box is unticked and the new one stays.
                if (checkBox != dataCheckBox && checkedCount > this.MaxChecked)
                {
                    // Both branches assign false: checkedState is true here, so !checkedState is
                    // false.
                    if (checkedState)
                    {
                        checkBox.Checked = !checkedState;
                    }
                    else
                    {
                        checkBox.Checked = false;
                    }
                }
            }

            if (this.OneColumnValue && this.bindableCheckBox != null)
            {
                // Ticking writes the toggled box's group value into the bound box; unticking
                // writes 0, so 0 acts as "nothing selected" in the column.
                if (checkedState)
                {
                    this.bindableCheckBox.Value = dataCheckBox.ValueForGroup;
                }
                else
                {
                    this.bindableCheckBox.Value = 0;
                }
            }

            this.CheckLock = false;
        }

        /// <summary>
        /// The chcked.
        /// </summary>
        /// <param name="dataCheckBox">
        /// The data check box.
        /// </param>
        /// <remarks>
        /// Stara nazwa metody, zachowana ze względu na wsteczną kompatybilność.
        /// </remarks>
        [System.Obsolete("Użyj: Checked")]
        public virtual void Chcked(DataCheckBox dataCheckBox)
        {
            this.Checked(dataCheckBox);
        }

        /// <summary>
        /// The remove.
        /// </summary>
        /// <param name="dataCheckBox">
        /// The data check box.
        /// </param>
        public void Remove(DataCheckBox dataCheckBox)
        {
            this.checkBoxes.Remove(dataCheckBox);
        }

        #endregion
    }
}
