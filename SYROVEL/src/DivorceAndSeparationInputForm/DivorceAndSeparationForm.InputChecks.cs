using System;
using System.Windows.Forms;
using System.Collections;

namespace DivorceAndSeparationInputForm
{
	public partial class DivorceAndSeparationForm : System.Windows.Forms.Form
	{
		/// <summary>
		/// Method called after change of data contained in fields divMarriageActYear and divMarriageActNumber fields
		/// </summary>
		private void divMarriageActYear_Leave(object sender, System.EventArgs e)
		{
			// An empty year is allowed so the field can be cleared. Any other length than four is
			// refused, and focus is sent back before the combined reference is touched.
			if(divMarriageActYear.Text.Length > 0 && divMarriageActYear.Text.Length != 4)
			{
				MessageBox.Show("Proszę podać poprawny rok.", "Komunikat", MessageBoxButtons.OK, MessageBoxIcon.Asterisk,
					MessageBoxDefaultButton.Button1);
				// Focus and SelectAll return the user to the bad year so it can be retyped at
				// once. The early return leaves divMarriageAct holding its earlier value.
				divMarriageActYear.Focus();
				divMarriageActYear.SelectAll();
				return;
			}
			if(divMarriageActYear.Text.Length > 0)
			{
				// Runs only when the length is exactly 4, so Convert.ToInt32 sees four digit
				// characters. The check is "<= 1930", so 1930 itself is rejected even though the
				// message names it as the lower bound.
				if(Convert.ToInt32(divMarriageActYear.Text) > DateTime.Now.Year ||
					Convert.ToInt32(divMarriageActYear.Text) <= 1930)
				{
					MessageBox.Show("Podany rok jest spoza zakresu (poprawny zakres 1930 - "
						+ Convert.ToString(DateTime.Now.Year) + ").", "Komunikat", MessageBoxButtons.OK, MessageBoxIcon.Asterisk,
						MessageBoxDefaultButton.Button1);
					divMarriageActYear.Focus();
					divMarriageActYear.SelectAll();
					return;
				}
			}
			// Clearing the year also clears the combined reference, so that no stale "number/year"
			// stays behind.
			if(divMarriageActYear.Text.Length == 0)
			{
				divMarriageAct.Text = String.Empty;
			}
			// The reference is built only when both parts are present. The number field itself is
			// overwritten with its padded form.
			if(divMarriageActNumber.Text.Length > 0 && divMarriageActYear.Text.Length > 0)
			{
				// Numbers longer than six digits are left as they are. Example: "42" with year
				// "1985" gives "000042/1985".
				divMarriageActNumber.Text = divMarriageActNumber.Text.PadLeft(6, '0');
				divMarriageAct.Text = divMarriageActNumber.Text + "/" + divMarriageActYear.Text;
			}
		}

		/// <summary>
		/// Method called after change of data contained in field divMarriageActNumber
		/// </summary>
		private void divMarriageActNumber_KeyPress(object sender, System.Windows.Forms.KeyPressEventArgs e)
		{
			// Only digits and Backspace (char 8) get through, which keeps the year and number text
			// convertible. Text pasted into the field does not raise KeyPress and is not filtered
			// here.
			e.Handled = (!Char.IsNumber(e.KeyChar) && !(e.KeyChar == (char)Keys.Back));
		}

		/// <summary>
		/// Method called after change of data contained in field divMarriageActYear
		/// </summary>
		private void divMarriageActYear_KeyPress(object sender, System.Windows.Forms.KeyPressEventArgs e)
		{
			e.Handled = (!Char.IsNumber(e.KeyChar) && !(e.KeyChar == (char)Keys.Back));
		}

		/// <summary>
		/// Method called after change of data contained in field sepMarriageActNumber
		/// </summary>
		private void sepMarriageActNumber_KeyPress(object sender, System.Windows.Forms.KeyPressEventArgs e)
		{
			e.Handled = (!Char.IsNumber(e.KeyChar) && !(e.KeyChar == (char)Keys.Back));
		}

		/// <summary>
		/// Method called after change of data contained in field sepMarriageActNumber
		/// </summary>
		private void sepMarriageActNumber_Leave(object sender, System.EventArgs e)
		{
			// Leaving the number field does not check the year. It only rebuilds or clears the
			// combined reference, using whatever year text is already in the field.
			if(sepMarriageActNumber.Text.Length == 0)
			{
				sepMarriageAct.Text = String.Empty;
			}
			if(sepMarriageActNumber.Text.Length > 0 && sepMarriageActYear.Text.Length > 0)
			{
				sepMarriageActNumber.Text = sepMarriageActNumber.Text.PadLeft(6, '0');
				sepMarriageAct.Text = sepMarriageActNumber.Text + "/" + sepMarriageActYear.Text;
			}
		}

		/// <summary>
		/// Method called after change of data contained in field sepMarriageActYear
		/// </summary>
		private void sepMarriageActYear_KeyPress(object sender, System.Windows.Forms.KeyPressEventArgs e)
		{
			e.Handled = (!Char.IsNumber(e.KeyChar) && !(e.KeyChar == (char)Keys.Back));
		}

		/// <summary>
		/// Method called after change of data contained in fields sepMarriageActNumber and sepMarriageActYear fields
		/// </summary>
		private void sepMarriageActYear_Leave(object sender, System.EventArgs e)
		{
			if(sepMarriageActYear.Text.Length > 0 && sepMarriageActYear.Text.Length != 4)
			{
				MessageBox.Show("Proszę podać poprawny rok.", "Komunikat", MessageBoxButtons.OK, MessageBoxIcon.Asterisk,
					MessageBoxDefaultButton.Button1);
				sepMarriageActYear.Focus();
				sepMarriageActYear.SelectAll();
				return;
			}
			if(sepMarriageActYear.Text.Length > 0)
			{
				// The same range rule applies as for divorce, with the same 1930 exclusion. The
				// upper bound follows the clock on the machine running the form.
				if(Convert.ToInt32(sepMarriageActYear.Text) > DateTime.Now.Year ||
					Convert.ToInt32(sepMarriageActYear.Text) <= 1930)
				{
					MessageBox.Show("Podany rok jest spoza zakresu (poprawny zakres 1930 - "
						+ Convert.ToString(DateTime.Now.Year) + ").", "Komunikat", MessageBoxButtons.OK, MessageBoxIcon.Asterisk,
						MessageBoxDefaultButton.Button1);
					sepMarriageActYear.Focus();
					sepMarriageActYear.SelectAll();
					return;
				}
			}
			if(sepMarriageActYear.Text.Length == 0)
			{
				sepMarriageAct.Text = String.Empty;
			}
			if(sepMarriageActNumber.Text.Length > 0 && sepMarriageActYear.Text.Length > 0)
			{
				sepMarriageActNumber.Text = sepMarriageActNumber.Text.PadLeft(6, '0');
				sepMarriageAct.Text = sepMarriageActNumber.Text + "/" + sepMarriageActYear.Text;
			}
		}

		/// <summary>
		/// Method called after change of data contained in field divCaseNumber
		/// </summary>
		private void divCaseNumber_KeyPress(object sender, System.Windows.Forms.KeyPressEventArgs e)
		{
			e.Handled = (!Char.IsNumber(e.KeyChar) && !(e.KeyChar == (char)Keys.Back));
		}

		/// <summary>
		/// Method called after change of data contained in field divCaseYear
		/// </summary>
		private void divCaseYear_KeyPress(object sender, System.Windows.Forms.KeyPressEventArgs e)
		{
			e.Handled = (!Char.IsNumber(e.KeyChar) && !(e.KeyChar == (char)Keys.Back));
		}
		
		/// <summary>
		/// Method called after change of data contained in field divCaseNumber
		/// </summary>
		private void divCaseNumber_Leave(object sender, System.EventArgs e)
		{
            // The case number is padded to at least four digits, so "7" becomes "0007". An empty
            // field becomes "0000".
            divCaseNumber.Text = divCaseNumber.Text.PadLeft(4, '0');
		}

		/// <summary>
		/// Method called after change of data contained in field sepCaseNumber
		/// </summary>
		private void sepCaseNumber_KeyPress(object sender, System.Windows.Forms.KeyPressEventArgs e)
		{
			e.Handled = (!Char.IsNumber(e.KeyChar) && !(e.KeyChar == (char)Keys.Back));
		}

		/// <summary>
		/// Method called after change of data contained in field sepCaseNumber
		/// </summary>
		private void sepCaseNumber_Leave(object sender, System.EventArgs e)
		{
            // The same four-digit padding is used as for the divorce case number, and an empty
            // field again becomes "0000".
            sepCaseNumber.Text = sepCaseNumber.Text.PadLeft(4, '0');
		}

		/// <summary>
		/// Method called after change of data contained in field sepCaseYear
		/// </summary>
		private void sepCaseYear_KeyPress(object sender, System.Windows.Forms.KeyPressEventArgs e)
		{
			e.Handled = (!Char.IsNumber(e.KeyChar) && !(e.KeyChar == (char)Keys.Back));
		}

		public enum CaseType {Divorce, Separation};

		public enum CaseTypeWithSend {Divorce, Separation, DivorceSend, SeparationSend};

        /// <summary>
        /// Fields initialisation
        /// </summary>
        private static Hashtable errorMessages = ErrorMessages();
        private static Hashtable divErrorMessages = DivErrorMessages();
        private static Hashtable sepErrorMessages = SepErrorMessages();
        private static Hashtable warningMessages = WarningMessages();
        private static Hashtable divWarningMessages = DivWarningMessages();
        private static Hashtable sepWarningMessages = SepWarningMessages();   

    }
}
