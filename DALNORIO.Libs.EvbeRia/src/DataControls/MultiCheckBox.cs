/*
 * Presents a dictionary table as a checked list whose value is a string of one-character keys, one
 * per checked item, right-padded with NullChar to MaxSelected characters. User checks go through
 * MultiCheckBox_ItemCheck, which enforces the limit and then rebuilds the string in PrepareValue.
 * Assigning Value instead validates the string and sets the checks directly, while the setting
 * flag mutes that handler. Typing a key checks the matching row, and Enter, Tab and the arrow keys
 * raise Switch to move between controls. SetDataSource must be called before keys are typed, since
 * the key lookup reads its table.
 */
using System;
using System.Windows.Forms;
using System.Data;
using System.Drawing;
using DALNORIO.Libs.EvbeRia;
using System.ComponentModel;

namespace DALNORIO.Libs.EvbeRia.DataControls
{
	public class MultiCheckBox : CheckedListBox, IDataFormControl, INotifyPropertyChanged, IControlErrorIcon
	{
		private DataTable dictionary;
		/// <summary>
		/// True while the Value setter changes checks, so MultiCheckBox_ItemCheck ignores those
		/// changes.
		/// </summary>
		private bool setting = false;

		public event PropertyChangedEventHandler PropertyChanged;
		public event SwitchEventHandler Switch;

		public Control ControlObject { get { return this; } }
		public String DictonaryName { get; set; }
		/// <summary>
		/// Always true; assignments are ignored.
		/// </summary>
		public Boolean Editable { get { return true; } set { } }

		[Category("Error Icon")]
		[Description("Położenie ikonki błędu w odniesieniu do kontrolki.")]
		public ErrorIconAlignment ErrorIconAlignment { get; set; }

		[Category("Error Icon")]
		[Description("Wartość przesunięcia (w px) ikonki błędu w odniesieniu do kontrolki.")]
		public Int32 ErrorIconPadding { get; set; }

		[Category("Error Icon")]
		[Description("Widoczność ikonki błedu przy kontrolce")]
		public Boolean ErrorIconVisible { get; set; }

		public Int32 MaxSelected { get; set; }
		public char NullChar { get; set; }
		public object Value
		{
			get
			{
				return val;
			}
			set
			{
				// Skipped when the list is empty or the string is unchanged.
				if (Items.Count > 0 && val != value.ToString())
				{
					setting = true;
					try
					{
						// A longer string, or a key with no item, throws before any item is
						// checked or cleared. With MaxSelected 3, "ABCD" fails and the old value
						// stays.
						if (value.ToString().Length > MaxSelected)
						{
							throw new InvalidOperationException("Podana wartość o liczbie znaków większej niż oczekiwana.");
						}
						// Each key is validated by selecting it and checking that SelectedValue
						// accepted it.
						foreach (char c in value.ToString())
						{
							if (c != NullChar)
							{
								SelectedValue = c.ToString();
								if (!c.ToString().Equals(SelectedValue))
								{
									throw new InvalidOperationException("Podana wartość zawiera klucz spoza słownika.");
								}
							}
						}
						// The string is stored as given, without padding, until a later user
						// change runs PrepareValue.
						val = value.ToString();
						// CheckedIndices is copied first because unchecking changes the live
						// collection being enumerated.
						foreach (int i in new System.Collections.ArrayList(CheckedIndices))
						{
							SetItemChecked(i, false);
						}
						foreach (char c in val)
						{
							if (c != NullChar)
							{
								SelectedValue = c.ToString();
								SetItemChecked(SelectedIndex, true);
							}
						}
						// The checks stay in place; only the selection highlight left by the
						// lookups is removed.
						ClearSelected();
						SelectedIndex = -1;

					}
					finally
					{
						setting = false;
					}
					OnPropertyChanged("Value");
				}
			}
		}
		private string val = string.Empty;


		/// <summary>
		/// The table is kept for key lookups in MultiCheckBox_KeyPress. DisplayMember is saved and
		/// restored around the DataSource assignment so the display column stays as configured.
		/// </summary>
		public void SetDataSource(DataTable table)
		{
			dictionary = table;
			string displayMember = DisplayMember;
			DataSource = new BindingSource(dictionary, null);
			DisplayMember = displayMember;
		}

		/// <summary>
		/// Checking an item when MaxSelected items are already checked unchecks all of them first,
		/// so with MaxSelected 1 the list acts as a single choice. The handler detaches itself
		/// while it changes checks. It applies the new state itself because ItemCheck is raised
		/// before the state changes, and this lets PrepareValue see the final set.
		/// </summary>
		void MultiCheckBox_ItemCheck(object sender, ItemCheckEventArgs e)
		{
			if (setting)
				return;
			this.ItemCheck -= new ItemCheckEventHandler(MultiCheckBox_ItemCheck);
			if (e.NewValue == CheckState.Checked &&
				CheckedIndices.Count >= MaxSelected)
			{
				foreach (int i in new System.Collections.ArrayList(CheckedIndices))
				{
					SetItemChecked(i, false);
				}
			}
			SetItemCheckState(e.Index, e.NewValue);
			this.ItemCheck += new ItemCheckEventHandler(MultiCheckBox_ItemCheck);
			PrepareValue();
		}

		void MultiCheckBox_KeyDown(object sender, KeyEventArgs e)
		{
			// Tab raises Switch with true unless Shift is held, Enter and Down raise it with true,
			// and Up with false; these keys are marked handled.
			switch (e.KeyCode)
			{
				case Keys.Right:
					break;
				case Keys.Tab:
					if (Switch != null)
					{
						Switch(this, (!e.Shift));
					}
					e.Handled = true;
					break;
				case Keys.Enter:
				case Keys.Down:
					if (Switch != null)
					{
						Switch(this, true);
					}
					e.Handled = true;
					break;
				case Keys.Up:
					if (Switch != null)
					{
						Switch(this, false);
					}
					e.Handled = true;
					break;
				default:
					break;
			}
		}

		#region privates
		public MultiCheckBox()
		{
			// The bound table is expected to have key and display columns.
			ValueMember = "key";
			DisplayMember = "display";
			NullChar = 'n';
			MaxSelected = 1;
			CheckOnClick = true;
			KeyPress += new KeyPressEventHandler(MultiCheckBox_KeyPress);
			ItemCheck += new ItemCheckEventHandler(MultiCheckBox_ItemCheck);
			this.KeyDown += new KeyEventHandler(MultiCheckBox_KeyDown);
			this.Leave += new EventHandler(MultiCheckBox_Leave);
			ErrorIconAlignment = ErrorIconAlignment.MiddleRight;
			this.ErrorIconPadding = 0;
			this.ErrorIconVisible = false;

		}

		void MultiCheckBox_Leave(object sender, EventArgs e)
		{
			ClearSelected();
		}

		/// <summary>
		/// A letter or digit checks the single row whose key equals it. If the value already holds
		/// MaxSelected keys, all checks are cleared first. The check updates val through
		/// MultiCheckBox_ItemCheck, and once val is full Switch moves on. Example with MaxSelected
		/// 1: pressing B checks B, val becomes B and focus switches.
		/// </summary>
		void MultiCheckBox_KeyPress(object sender, KeyPressEventArgs e)
		{
			if(char.IsLetterOrDigit(e.KeyChar))
			{ 
				DataRow[] rows = dictionary.Select(string.Format("{0}='{1}'", ValueMember, e.KeyChar.ToString()));
				if (rows.Length == 1)
				{
					SelectedValue = rows[0][ValueMember].ToString();
					if (val.TrimEnd(NullChar).Length == MaxSelected)
					{
						foreach (int i in new System.Collections.ArrayList(CheckedIndices))
						{
							SetItemChecked(i, false);
						}
					}
					SetItemChecked(SelectedIndex, true);
					if (val.TrimEnd(NullChar).Length == MaxSelected)
					{
						if (Switch != null)
						{
							Switch(this, true);
						}
					}
					e.Handled = true;
				}
			}

		}
		protected void OnPropertyChanged(string name)
		{
			if (PropertyChanged != null)
			{
				PropertyChanged(this, new PropertyChangedEventArgs(name));
			}
		}

		/// <summary>
		/// Example: with MaxSelected 3 and items A and C checked, the value is ACn under the
		/// default NullChar; PropertyChanged fires only when the string changes.
		/// </summary>
		private void PrepareValue()
		{
			string val = string.Empty;
			foreach (DataRowView dr in this.CheckedItems)
			{
				val += dr[this.ValueMember];
			}
			val = val.PadRight(MaxSelected, NullChar);
			if (this.val != val)
			{
				this.val = val;
				OnPropertyChanged("Value");
			}
		}
		/// <summary>
		/// Focuses this control; the direction flag is not used.
		/// </summary>
		public void SwitchedTo(Boolean forward)         //Flaga przekazująca kontrolce informację czy przejściu na ten kontrolkę nastąpiło za pomocą enter/strzałka w dół czy shift/strzałka w górę
		{
			this.Select();
		}
		#endregion
	}
}
