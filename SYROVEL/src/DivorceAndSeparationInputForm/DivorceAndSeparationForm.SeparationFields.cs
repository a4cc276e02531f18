/*
 * Converts the separation part of the form between its controls and coded values, and loads the
 * code dictionaries those controls show. Getters read combo boxes, date pickers and text boxes and
 * return one-character codes, fixed-length code strings or dates. They return DBNull when a
 * section is disabled and throw ArgumentNullException when a required choice is missing. Setters
 * take the same codes and select the matching items, mostly through SelectDictionaryElement. Some
 * setters must run in order: the man's and woman's location before their locality, because the
 * locality lookup reads the commune that the location setter selected. GetDictionaries builds a
 * Hashtable of named dictionaries from the XML file named in Settings, and GetDbDictionaries
 * builds one from coded rows in the database.
 */
using System;
using System.Collections;
using System.Windows.Forms;
using System.Collections.Generic;
using System.Xml;
using System.Data;
using System.Configuration;
using System.ComponentModel.Design;

using DivorceAndSeparationInputForm.Classes;
using DivorceAndSeparationInputForm.Classes.Database;
using DivorceAndSeparationInputForm.Classes.MultipleInstances;
using DivorceAndSeparationInputForm.Classes.Sorting;
using DivorceAndSeparationInputForm.Location;
using DivorceAndSeparationInputForm.Properties;

namespace DivorceAndSeparationInputForm
{
	public partial class DivorceAndSeparationForm : Form
	{	
		//
		// Forma wniosku/orzeczenia rozwodowego/orzeczenia separacyjnego
		//
		
		// Właściwości wniosku (orzeczenia) rozwodowego (separacyjnego)

		//////////////////////////////////////////////////////////////////
		private string SepCourt
		{
			// Both location getters take the first 7 characters of this symbol when their "insert
			// court symbol" box is ticked, so the symbol must then be at least 7 characters long,
			// or Substring throws ArgumentOutOfRangeException.
			get { return court.Symbol;  }
		}
		//////////////////////////////////////////////////////////////////
		private char SepCaseType
		{
			get 
			{
				// An empty selection is reported as ArgumentNullException named "caseType". Every
				// char-code getter below follows this pattern with its own name.
				if(sepCaseType.SelectedItem == null)
					throw new ArgumentNullException("caseType");

				// The `as` cast yields null for an item that is not a
				// LocalDictionary.DictionaryElement, and reading CharCode from it then throws
				// NullReferenceException. So the combo box must hold only dictionary elements.
				return (sepCaseType.SelectedItem as LocalDictionary.DictionaryElement).CharCode;
			}
			set { SelectDictionaryElement(sepCaseType, value); }
		}
		//////////////////////////////////////////////////////////////////
		private DateTime SepJudgmentPassingDate
		{
			get { return sepJudgmentPassingDate.Value; }
			set { sepJudgmentPassingDate.Value = value; }
		}
		//////////////////////////////////////////////////////////////////
		private DateTime SepActionLodgingDate
		{
			get { return sepActionLodgingDate.Value;  }
			set { sepActionLodgingDate.Value = value; }
		}
		//////////////////////////////////////////////////////////////////
		private DateTime SepMarriageContractingDate
		{
			get { return sepMarriageContractingDate.Value; }
			set { sepMarriageContractingDate.Value = value; }
		}
		//////////////////////////////////////////////////////////////////
		private object SepOfficeSignature
		{
			// Returns DBNull when the office panel is disabled. Otherwise a locality must be
			// selected and both marriage-act number and year boxes must contain text before the
			// office symbol is returned.
			get	
			{
				if (!sepOfficePanel.Enabled)
					return DBNull.Value;

				if (sepOfficeLocality.SelectedItem == null)
					throw new ArgumentNullException("officeLocality");

				if (sepMarriageActYear.Text.Length == 0 || sepMarriageActNumber.Text.Length == 0)
					throw new ArgumentNullException("officeLocality");

				return (sepOfficeLocality.SelectedItem as OfficeOfMarriages).Symbol;
			}
			set
			{
				// Jeżeli jest nic nie ma w wierszu wniosku, to nic nie ustawiamy
				if (value == null || String.IsNullOrEmpty(value.ToString()))
				{
					// A null or empty value checks sepOfficeEnabled and returns, leaving the
					// voivodship and locality selections as they were. Any real symbol unchecks it
					// before the lookup.
					sepOfficeEnabled.Checked = true;
					return;
				}

				sepOfficeEnabled.Checked = false;

				// The office found by symbol supplies the voivodship code. The voivodship is
				// selected first, and the locality list is searched afterwards as it stands after
				// that selection.
				OfficeOfMarriages office = OfficeOfMarriages.GetOffice(value.ToString());
				sepOfficeVoivodship.SelectedItem = Voivodship.GetVoivodship(office.Voivodship.Code);
				// The first item whose Symbol equals the value becomes selected. If none matches,
				// the locality selection is left unchanged.
				for (int i = 0; i < sepOfficeLocality.Items.Count; i++)
				{
					if ((sepOfficeLocality.Items[i] as OfficeOfMarriages).Symbol.Equals(value.ToString()))
					{
						sepOfficeLocality.SelectedIndex = i;
						break;
					}
				}
			}
		}
		//////////////////////////////////////////////////////////////////
		private string SepMarriageAct
		{
			get { return sepMarriageAct.Text;  }
			set 
			{ 
                // The full text is stored first, and the getter returns only this box. The split
                // fills the separate number and year boxes that SepOfficeSignature's getter
                // checks.
                sepMarriageAct.Text = value;
                if(sepMarriageAct.Text.Length > 0 && sepMarriageAct.Text.Contains("/"))
                {       
                    // Only the first two parts are used. For example, "12/34" gives number "12"
                    // and year "34", and "1/2/3" gives "1" and "2". A value without '/' leaves
                    // both boxes with their previous text.
                    String number = sepMarriageAct.Text.Split('/')[0];
                    String year = sepMarriageAct.Text.Split('/')[1];

                    sepMarriageActNumber.Text = number;
                    sepMarriageActYear.Text = year;         
				}
			}
		}	
		//////////////////////////////////////////////////////////////////
		private char SepActionBroughtBy
		{
			get 
			{
				if (sepActionBroughtBy.SelectedItem == null)
					throw new ArgumentNullException("actionBroughtBy");

				return (sepActionBroughtBy.SelectedItem as LocalDictionary.DictionaryElement).CharCode;
			}
			set { SelectDictionaryElement(sepActionBroughtBy, value); }
		}
		//////////////////////////////////////////////////////////////////
		private char SepMarriageBreakdownCulprit
		{
			get 
			{
				if (sepMarriageBreakdownCulprit.SelectedItem == null)
					throw new ArgumentNullException("marriageBreakdownCulprit");

				return (sepMarriageBreakdownCulprit.SelectedItem as LocalDictionary.DictionaryElement).CharCode;
			}
			set { SelectDictionaryElement(sepMarriageBreakdownCulprit, value); }
		}		
		//////////////////////////////////////////////////////////////////
		private char SepDefendantConsent
		{
			get 
			{
				if (sepDefendantConsent.SelectedItem == null)
					throw new ArgumentNullException("defendantConsent");

				return (sepDefendantConsent.SelectedItem as LocalDictionary.DictionaryElement).CharCode;
			}
			set { SelectDictionaryElement(sepDefendantConsent, value); }
		}
		//////////////////////////////////////////////////////////////////
		private string SepMarriageBreakdownReasons
		{
			get 
			{
				// A disabled first reason box means no reasons were recorded. It returns "NNN",
				// the same string the setter uses to clear and disable all three boxes, so the
				// value survives a round trip.
				if (!sepMarriageBreakdownReason1.Enabled)
					return "NNN";

				if (sepMarriageBreakdownReason1.SelectedItem == null)
					throw new ArgumentNullException("marriageBreakdownReasons");

				// Unselected second and third boxes are set to 'N' as a side effect before their
				// codes are read, so reading this property can change what the form shows.
				if (sepMarriageBreakdownReason2.SelectedItem == null)
					SelectDictionaryElement(sepMarriageBreakdownReason2, 'N');
				if (sepMarriageBreakdownReason3.SelectedItem == null)
					SelectDictionaryElement(sepMarriageBreakdownReason3, 'N');

				char reason1 = (sepMarriageBreakdownReason1.SelectedItem as LocalDictionary.DictionaryElement).CharCode;
				char reason2 = (sepMarriageBreakdownReason2.SelectedItem as LocalDictionary.DictionaryElement).CharCode;
				char reason3 = (sepMarriageBreakdownReason3.SelectedItem as LocalDictionary.DictionaryElement).CharCode;
				// At least one reason other than 'N' is required. Three 'N' codes from enabled
				// boxes raise ArgumentOutOfRangeException rather than returning "NNN".
				if (reason1.Equals('N') && reason2.Equals('N') && reason3.Equals('N'))
					throw new ArgumentOutOfRangeException("marriageBreakdownReasons");

				return SortMarriageBreakdownReasons(reason1, reason2, reason3);
			}
			set 
			{				
				// The value must be exactly three characters, one code per box in order. For
				// example, value[1] goes to the second box. Null or any other length throws
				// ArgumentException.
				if (value == null || value.Length != 3)
					throw new ArgumentException();

				if (value.Equals("NNN"))
				{
					// "NNN" clears all three selections and disables the boxes, which makes the
					// getter return "NNN" without checking them.
					sepMarriageBreakdownReason1.SelectedIndex = sepMarriageBreakdownReason2.SelectedIndex = sepMarriageBreakdownReason3.SelectedIndex = -1;
					sepMarriageBreakdownReason1.Enabled = sepMarriageBreakdownReason2.Enabled = sepMarriageBreakdownReason3.Enabled = false;
					return;
				}

				// The boxes are enabled again before selecting, so a value loaded after an "NNN"
				// row is editable.
				sepMarriageBreakdownReason1.Enabled = sepMarriageBreakdownReason2.Enabled = sepMarriageBreakdownReason3.Enabled = true;
				SelectDictionaryElement(sepMarriageBreakdownReason1, value[0]);
				SelectDictionaryElement(sepMarriageBreakdownReason2, value[1]);
				SelectDictionaryElement(sepMarriageBreakdownReason3, value[2]);
			}
		}
		//////////////////////////////////////////////////////////////////
		private int SepChildrenNumber
		{
			get { return (int)sepChildrenNumber.Value;  }
			set { sepChildrenNumber.Value = value; }
		}

		/************************************************************************************
		 * 
		 * Struktura przechowująca informacje o dacie urodzenia małoletnich dzieci 
		 * 
		 */
		private DateTimePicker[] SepChildrenDateOfBirthPickers
		{
			get
			{
				// A fresh array is built on each call, always ordered child 1 to child 8. Index i
				// here matches index i in both the getter's result and the setter's value.
				return new DateTimePicker[] { 
					sepChild1DateOfBirth, sepChild2DateOfBirth, sepChild3DateOfBirth, sepChild4DateOfBirth,
					sepChild5DateOfBirth, sepChild6DateOfBirth, sepChild7DateOfBirth, sepChild8DateOfBirth
				};
			}
		}
		
		/************************************************************************************
		 * 
		 * Właściwość wprowadzająca i wyprowadzająca informacje o dniach urodzin małoletnich dzieci 
		 * 
		 */
		private Object[] SepChildrenDateOfBirths
		{
			get 
			{				
				DateTimePicker[] map = SepChildrenDateOfBirthPickers;
				Object[] result = new Object[map.Length];
				for (int i=0; i<map.Length; i++)
				{
					// The Enabled flag alone marks whether a birth date exists. A disabled picker
					// yields DBNull whatever date it shows.
					if (map[i].Enabled)
						result[i] = map[i].Value;
					else
						result[i] = DBNull.Value;
				}
				return result;
			}
			set 
			{
				// The value must hold exactly 8 entries, one per date picker in
				// SepChildrenDateOfBirthPickers order. A null or DBNull entry disables its picker,
				// and the getter then returns DBNull for it again.
				if (value == null || value.Length != 8)
					throw new ArgumentException();

				DateTimePicker[] map = SepChildrenDateOfBirthPickers;
				for (int i=0; i<map.Length; i++)
				{
					if (value[i] == null || value[i].Equals(DBNull.Value))
					{
						// A missing date puts the current time in the picker and disables it.
						// Because the getter checks Enabled first, this time is never returned.
						map[i].Value = DateTime.Now;
						map[i].Enabled = false;
					}
					else
					{
						// Convert.ToDateTime accepts a DateTime or a parsable string. An
						// unparsable string throws FormatException, and an unsupported type throws
						// InvalidCastException before the picker is enabled.
						map[i].Value = Convert.ToDateTime(value[i]);
						map[i].Enabled = true;
					}
				}
			}
		}
		//////////////////////////////////////////////////////////////////
		private string SepParentalAuthorityEntrustedTo
		{
			get 
			{
				// All three boxes must be selected. Unlike the breakdown reasons, no default 'N'
				// is filled in, so any empty box throws.
				if (sepParentalAuthorityEntrustedTo1.SelectedItem == null ||
					sepParentalAuthorityEntrustedTo2.SelectedItem == null ||
					sepParentalAuthorityEntrustedTo3.SelectedItem == null)
					throw new ArgumentNullException("parentalAuthorityEntrustedTo");

				// Codes are placed in box order, so selecting codes 'a', 'b', 'c' in boxes 1 to 3
				// returns "abc". The setter reads back value[0] to value[2] the same way.
				char[] result = new char[3];
				result[0] = (sepParentalAuthorityEntrustedTo1.SelectedItem as LocalDictionary.DictionaryElement).CharCode;
				result[1] = (sepParentalAuthorityEntrustedTo2.SelectedItem as LocalDictionary.DictionaryElement).CharCode;
				result[2] = (sepParentalAuthorityEntrustedTo3.SelectedItem as LocalDictionary.DictionaryElement).CharCode;
				
				return new String(result);
			}
			set 
			{
				if (value == null || value.Length != 3)
					throw new ArgumentException();

				SelectDictionaryElement(sepParentalAuthorityEntrustedTo1, value[0]);
				SelectDictionaryElement(sepParentalAuthorityEntrustedTo2, value[1]);
				SelectDictionaryElement(sepParentalAuthorityEntrustedTo3, value[2]);
			}
		}
		//////////////////////////////////////////////////////////////////
		private int SepAlimonyAmount
		{
			// The control value is cast to int, which drops any fractional part.
			get { return (int)sepAlimonyAmount.Value; }
			set { sepAlimonyAmount.Value = value; }
		}		
		//////////////////////////////////////////////////////////////////
		private char SepCommonApartment
		{
			get 
			{
				if (sepCommonApartment.SelectedItem == null)
					throw new ArgumentNullException("commonApartment");

				return (sepCommonApartment.SelectedItem as LocalDictionary.DictionaryElement).CharCode;
			}
			set { SelectDictionaryElement(sepCommonApartment, value); }
		}		
		//////////////////////////////////////////////////////////////////
		private char SepApartmentJudgment
		{
			get 
			{
				if (sepApartmentJudgment.SelectedItem == null)
					throw new ArgumentNullException("apartmentJudgment");

				return (sepApartmentJudgment.SelectedItem as LocalDictionary.DictionaryElement).CharCode;
			}
			set { SelectDictionaryElement(sepApartmentJudgment, value); }
		}			
		//////////////////////////////////////////////////////////////////
		private DateTime SepManDateOfBirth
		{
			get { return sepManDateOfBirth.Value;  }
			set { sepManDateOfBirth.Value = value; }
		}
		//////////////////////////////////////////////////////////////////
		private DateTime SepWomanDateOfBirth
		{
			get { return sepWomanDateOfBirth.Value;  }
			set { sepWomanDateOfBirth.Value = value; }
		}
		//////////////////////////////////////////////////////////////////
		private char SepManEducation
		{
			get
			{
				if (sepManEducation.SelectedItem == null)
					throw new ArgumentNullException("manEducation");

				return (sepManEducation.SelectedItem as LocalDictionary.DictionaryElement).CharCode;
			}
			set { SelectDictionaryElement(sepManEducation, value); }
		}
		//////////////////////////////////////////////////////////////////
		private char SepWomanEducation
		{
			get 
			{
				if (sepWomanEducation.SelectedItem == null)
					throw new ArgumentNullException("womanEducation");

				return (sepWomanEducation.SelectedItem as LocalDictionary.DictionaryElement).CharCode;
			}
			set { SelectDictionaryElement(sepWomanEducation, value); }
		}
		//////////////////////////////////////////////////////////////////
		private string SepManLabor
		{
			get 
			{	
				// Both the labour status and the income source must be selected. The result is two
				// characters, status first and income source second.
				if (sepManLaborStatus.SelectedItem == null)
					throw new ArgumentNullException("manLaborStatus");

				if (sepManIncomeSource.SelectedItem == null)
					throw new ArgumentNullException("manIncomeSource");

				char[] result = new char[2];
				result[0] = (sepManLaborStatus.SelectedItem as LocalDictionary.DictionaryElement).CharCode;
				result[1] = (sepManIncomeSource.SelectedItem as LocalDictionary.DictionaryElement).CharCode;

				return new String(result);
			}
			set 
			{	
				// The setter expects the same two-character layout: value[0] sets the status and
				// value[1] sets the income source. Any other length or null throws
				// ArgumentException.
				if (value == null || value.Length != 2)
					throw new ArgumentException();

				SelectDictionaryElement(sepManLaborStatus, value[0]);
				SelectDictionaryElement(sepManIncomeSource, value[1]);
			}
		}	
		//////////////////////////////////////////////////////////////////
		private string SepWomanLabor
		{
			get 
			{	
				// Same two-character layout as SepManLabor, using the woman's status and
				// income-source boxes.
				if (sepWomanLaborStatus.SelectedItem == null)
					throw new ArgumentNullException("womanLaborStatus");

				if (sepWomanIncomeSource.SelectedItem == null)
					throw new ArgumentNullException("womanIncomeSource");

				char[] result = new char[2];
				result[0] = (sepWomanLaborStatus.SelectedItem as LocalDictionary.DictionaryElement).CharCode;
				result[1] = (sepWomanIncomeSource.SelectedItem as LocalDictionary.DictionaryElement).CharCode;

				return new String(result);
			}
			set 
			{
				if (value == null || value.Length != 2)
					throw new ArgumentException();

				SelectDictionaryElement(sepWomanLaborStatus, value[0]);
				SelectDictionaryElement(sepWomanIncomeSource, value[1]);
			}
		}
		//////////////////////////////////////////////////////////////////
		private string SepManCountry
		{
			get 
			{ 
				if (sepManCountry.SelectedItem == null)
					throw new ArgumentNullException("manCountry");

				// The Symbol of the selected Country is returned. The setter looks the symbol up
				// with CountryType.Country and selects the object returned.
				return (sepManCountry.SelectedItem as Country).Symbol;
			}
			set { sepManCountry.SelectedItem = Country.GetCountry(value, Country.CountryType.Country); }
		}	
		//////////////////////////////////////////////////////////////////
		private string SepWomanCountry
		{
			get 
			{ 
				if (sepWomanCountry.SelectedItem == null)
					throw new ArgumentNullException("womanCountry");

				return (sepWomanCountry.SelectedItem as Country).Symbol;
			}
			set { sepWomanCountry.SelectedItem = Country.GetCountry(value, Country.CountryType.Country); }
		}	
		//////////////////////////////////////////////////////////////////
		private object SepManLocation
		{
			get 
			{
				// Returns DBNull when the man's location group is disabled. SepManLocality checks
				// the same flag, so both values disappear together.
				if (!sepManLocation.Enabled)
					return DBNull.Value;

				// A ticked court-symbol box takes the location from the first 7 characters of the
				// court symbol instead of the three combo boxes.
				if (sepManInsertCourtSymbol.Checked)
					return SepCourt.Substring(0, 7);

				if (sepManVoivodship.SelectedItem == null)
					throw new ArgumentNullException("manVoivodship");

				if (sepManPoviat.SelectedItem == null)
					throw new ArgumentNullException("manPoviat");

				if (sepManCommune.SelectedItem == null)
					throw new ArgumentNullException("manCommune");

				// The result has two digits for the voivodship, two for the poviat, two for the
				// commune and one for the commune type. For example, codes 2, 61, 1 and type 1
				// give "0261011", which is 7 characters while each code fits its width.
				return string.Format("{0:00}{1:00}{2:00}{3:0}",
					(sepManVoivodship.SelectedItem as Voivodship).Code,
					(sepManPoviat.SelectedItem as Poviat).Code,
					(sepManCommune.SelectedItem as Commune).Code,
					(sepManCommune.SelectedItem as Commune).Type);
			}
			set  
			{
				// Jeżeli jest nic nie ma w wierszu wniosku, to nic nie ustawiamy
				if (value == null || String.IsNullOrEmpty(value.ToString()))
				{
					// An empty value clears only the voivodship selection and does not set the
					// poviat or commune here.
					sepManVoivodship.SelectedIndex = -1;
					return;
				}

				// Trzeba sprawdzić, czy jest to poprawny symbol miejscowości
				String tmpLocation = Convert.ToString(value);
				// Only a 7-character symbol is accepted, the same length the getter produces.
				// Non-digit characters make Convert.ToInt32 throw FormatException.
				if (tmpLocation.Length != 7)
					throw new ArgumentException();

				// Positions 0–1, 2–3, 4–5 and 6 are parsed in turn. "0261011" gives voivodship 2,
				// poviat 61, commune 1 and type 1, and each lookup uses the object found one level
				// up.
				Voivodship newVoivodship = Voivodship.GetVoivodship(Convert.ToInt32(tmpLocation.Substring(0, 2)));
				Poviat newPoviat = Poviat.GetPoviat(newVoivodship, Convert.ToInt32(tmpLocation.Substring(2, 2)));
				Commune newCommune = Commune.GetCommune(newPoviat, Convert.ToInt32(tmpLocation.Substring(4, 2)), Convert.ToInt32(tmpLocation.Substring(6, 1)));

				// Ustawienie wartości informujących o miejscu zamieszkania mężczyzny
				sepManVoivodship.SelectedItem = newVoivodship;
				// Selections are made from the top down, voivodship then poviat then commune,
				// matching the lookup chain above.
				sepManPoviat.SelectedItem = newPoviat;
				sepManCommune.SelectedItem = newCommune;
			}
		}
		//////////////////////////////////////////////////////////////////
		private object SepWomanLocation
		{
			get 
			{
				// Mirrors SepManLocation for the woman: DBNull when disabled, the court prefix
				// when the court box is ticked, otherwise the same 7-character code.
				if (!sepWomanLocation.Enabled)
					return DBNull.Value;

				if (sepWomanInsertCourtSymbol.Checked)
					return SepCourt.Substring(0, 7);

				if (sepWomanVoivodship.SelectedItem == null)
					throw new ArgumentNullException("womanVoivodship");

				if (sepWomanPoviat.SelectedItem == null)
					throw new ArgumentNullException("womanPoviat");

				if (sepWomanCommune.SelectedItem == null)
					throw new ArgumentNullException("womanCommune");

				return string.Format("{0:00}{1:00}{2:00}{3:0}",
					(sepWomanVoivodship.SelectedItem as Voivodship).Code,
					(sepWomanPoviat.SelectedItem as Poviat).Code,
					(sepWomanCommune.SelectedItem as Commune).Code,
					(sepWomanCommune.SelectedItem as Commune).Type);
			}
			set 
			{
				// Jeżeli jest nic nie ma w wierszu wniosku, to nic nie ustawiamy
				if (value == null || String.IsNullOrEmpty(value.ToString()))
				{
					sepWomanVoivodship.SelectedIndex = -1;
					return;
				}

				// Trzeba sprawdzić, czy jest to poprawny symbol miejscowości
				String tmpLocation = Convert.ToString(value);
				// Same 7-character rule and position split as the man's location setter.
				if (tmpLocation.Length != 7)
					throw new ArgumentException();

				Voivodship newVoivodship = Voivodship.GetVoivodship(Convert.ToInt32(tmpLocation.Substring(0, 2)));
				Poviat newPoviat = Poviat.GetPoviat(newVoivodship, Convert.ToInt32(tmpLocation.Substring(2, 2)));
				Commune newCommune = Commune.GetCommune(newPoviat, Convert.ToInt32(tmpLocation.Substring(4, 2)), Convert.ToInt32(tmpLocation.Substring(6, 1)));

				// Ustawienie wartości informujących o miejscu zamieszkania kobiety
				sepWomanVoivodship.SelectedItem = newVoivodship;
				sepWomanPoviat.SelectedItem = newPoviat;
				sepWomanCommune.SelectedItem = newCommune;
			}
		}
		//////////////////////////////////////////////////////////////////
		private Object SepManLocality
		{
			get 
			{
				// Returns DBNull when the man's location group is disabled, like SepManLocation. A
				// ticked court box returns the courtLocality field instead of a selected locality.
				if (!sepManLocation.Enabled)
					return DBNull.Value;

				if (sepManInsertCourtSymbol.Checked)
					return courtLocality;

				if (sepManLocality.SelectedItem == null)
					throw new ArgumentNullException("manLocality");

				// The selected locality's Code is returned as a string, and the setter parses it
				// back with Convert.ToInt32.
				return (sepManLocality.SelectedItem as Locality).Code.ToString();
			}
			set 
			{
				// Jeżeli jest nic nie ma w wierszu wniosku, to nic nie ustawiamy
				if (value == null || String.IsNullOrEmpty(value.ToString()))
				{
					// An empty value clears the locality selection only.
					sepManLocality.SelectedIndex = -1;
					return;
				}

				// Ustawienie wartości informującej o miejscu zamieszkania mężczyzny
				sepManLocality.SelectedItem = Locality.GetLocality(sepManCommune.SelectedItem as Commune, Convert.ToInt32(value));
			}
		}
		//////////////////////////////////////////////////////////////////
		private object SepWomanLocality
		{
			get 
			{
				if (!sepWomanLocation.Enabled)
					return DBNull.Value;

				if (sepWomanInsertCourtSymbol.Checked)
					return courtLocality;

				if (sepWomanLocality.SelectedItem == null)
					throw new ArgumentNullException("womanLocality");

				// Same as the man's locality getter, using the woman's location flag and locality
				// box.
				return (sepWomanLocality.SelectedItem as Locality).Code.ToString();
			}
			set 
			{
				// Jeżeli jest nic nie ma w wierszu wniosku, to nic nie ustawiamy
				if (value == null || String.IsNullOrEmpty(value.ToString()))
				{
					sepWomanLocality.SelectedIndex = -1;
					return;
				}

				// Ustawienie wartości informującej o miejscu zamieszkania kobiety
				sepWomanLocality.SelectedItem = Locality.GetLocality(sepWomanCommune.SelectedItem as Commune, Convert.ToInt32(value));
			}
		}
		//////////////////////////////////////////////////////////////////
		private string SepManNationality
		{
			get 
			{
				if (sepManNationality.SelectedItem == null)
					throw new ArgumentNullException("manNationality");

				// The local country's symbol is stored as "NNN", and every other nationality keeps
				// its own symbol.
				String result = (sepManNationality.SelectedItem as Country).Symbol;
				if (result.Equals(Country.Local.Symbol))
					return "NNN";

				return result;
			}
			set 			
			{		
				// The setter reverses the getter's mapping: "NNN" becomes the local country's
				// symbol before the lookup. The value must not be null, because Equals is called
				// on it.
				if (value.Equals("NNN"))
					value = Country.Local.Symbol;

				sepManNationality.SelectedItem = Country.GetCountry(value, Country.CountryType.Nationality);
			}
		}
		//////////////////////////////////////////////////////////////////
		private string SepWomanNationality
		{
			get 
			{
				if (sepWomanNationality.SelectedItem == null)
					throw new ArgumentNullException("womanNationality");

				// Same "NNN" mapping for the local country as SepManNationality.
				String result = (sepWomanNationality.SelectedItem as Country).Symbol;
				if (result.Equals(Country.Local.Symbol))
					return "NNN";

				return result;
			}
			set 			
			{			
				if (value.Equals("NNN"))
					value = Country.Local.Symbol;

				sepWomanNationality.SelectedItem = Country.GetCountry(value, Country.CountryType.Nationality);
			}
		}
		//////////////////////////////////////////////////////////////////
		private String RepHeadCourtDepartmentNumber
		{
			get 
			{ 
				// The department number is mandatory: empty text throws, while the sign, case
				// number and year below return null when missing.
				if (String.IsNullOrEmpty(repHeadCourtDepartmentNumber.Text))
					throw new ArgumentNullException("courtDepartmentNumber");

				return repHeadCourtDepartmentNumber.Text; 
			}
		}
		//////////////////////////////////////////////////////////////////
		private String RepHeadCourtDepartmentSign
		{
			get
			{
				// Index 0 is treated like no selection, so both -1 and the first item return null.
				if (repHeadCourtDepartmentSign.SelectedIndex <= 0)
					return null;

				// Returns the element's string Code, not the single CharCode that the Sep
				// properties use.
				return (repHeadCourtDepartmentSign.SelectedItem as LocalDictionary.DictionaryElement).Code; 
			}
		}
		//////////////////////////////////////////////////////////////////
		private String RepHeadCaseNumber
		{
			get
			{ 
				if (String.IsNullOrEmpty(repHeadCaseNumber.Text))
					return null;
					
				// The control's Tag must hold a RangeDictionary, whose FormatValue renders the
				// integer part of the current value.
				return (repHeadCaseNumber.Tag as RangeDictionary).FormatValue((int)repHeadCaseNumber.Value);
			}
		}
		//////////////////////////////////////////////////////////////////
		private String RepHeadCaseYear
		{
			get
			{ 
				if (String.IsNullOrEmpty(((Control)repHeadCaseYear).Text))
					return null;
					
				// The same control is cast to Control to read Text and Tag, and to NumericUpDown
				// to read Value, so it must be a NumericUpDown whose Tag holds a RangeDictionary.
				return (((Control)repHeadCaseYear).Tag as RangeDictionary).FormatValue((int)((NumericUpDown)repHeadCaseYear).Value);
			}
		}
		
		/************************************************************************************
		 * 
		 * Funkcja zamienia w słowniku elementy na elementy formatki do formularza wniosku.
		 * 
		 * /data/ OUT dictNode - element słownika, xmlem lokalnym
		 * /data/ OUT formatAttr - atrybut xma definiujący format formatki
		 * /returns/ document - obiekt typu dictionary
		 */
		private static LocalDictionary GetDictionaryFromXml(XmlNode dictNode, XmlAttribute formatAttr)
		{
			// An empty dictionary node is rejected. The node's child count also sets the
			// dictionary's size and the index of each element.
			if (dictNode.ChildNodes.Count < 1)
				throw new ArgumentException();

			// Utworzenie słownika
			LocalDictionary result;
			if (formatAttr == null)
				result = new LocalDictionary(dictNode.ChildNodes.Count);
			else
				result = new LocalDictionary(dictNode.ChildNodes.Count, formatAttr.Value);

			// Przekształcenie węzłów słownika na grafikę formatki
			for (int i=0; i<dictNode.ChildNodes.Count; i++)
			{
				// Every direct child must be named "element". A comment placed directly under the
				// dictionary node is counted as a child and then fails this check.
				XmlNode element = dictNode.ChildNodes[i];

				// Sprawdzanie poprawności węzła xml
				if (!element.Name.Equals("element"))
					throw new ArgumentException();

				String code = null;
				String name = null;

				// Wyciąganie danych z elementu słownika
				foreach (XmlNode node in element.ChildNodes) 
				{
					// Inside an element, comments are skipped. Exactly one "code" and one "name"
					// child are allowed, and a repeated or unknown child throws ArgumentException.
					switch (node.Name)
					{
						case "#comment":
							break;

						case "code":
							if (code != null)
								throw new ArgumentException();

							code = node.InnerText;
							break;

						case "name":
							if (name != null)
								throw new ArgumentException();

							name = node.InnerText;
							break;

						default:
							throw new ArgumentException();
					}
				}

				// Sprawdzanie poprawności danych słownika
				if (code == null || name == null)
					throw new ArgumentException();

				// The element is stored at the position it had in the XML. For example, the third
				// element with code "1" and name "x" goes to index 2.
				result.SetElementAtIndex(i, code, name);
			}
			return result;
		}

		/************************************************************************************
		 * 
		 * Funkcja tworzy słownik zakresowy na podstawie atrybutów węzła xml.
		 * 
		 * /data/ OUT dictNode - element słownika, xmlem lokalnym
		 * /data/ OUT formatAttr - atrybut xma definiujący format formatki
		 * /returns/ document - obiekt typu dictionary
		 */
		private static RangeDictionary GetRangeDictionary(XmlNode dictNode, XmlAttribute formatAttr)
		{
			// Pobieranie wartości z atrybutu start, end i displayLength
			int start = Convert.ToInt32(dictNode.Attributes["start"].Value);
			// A missing "start" or "end" attribute makes the indexer return null, and reading
			// Value then throws NullReferenceException. Non-numeric text throws FormatException,
			// and GetDictionaries catches both and skips the definition.
			int end = Convert.ToInt32(dictNode.Attributes["end"].Value);
			// "displayLength" is optional: without it the two-argument constructor is used, and
			// with it the length is passed as a third argument.
			XmlAttribute displayAttr = dictNode.Attributes["displayLength"];

			// Jeżeli długość zapisu liczby nie jest podana, to zwracam bez lewostronnego uzupełnienia cyframi 0
			if (displayAttr == null)
				return new RangeDictionary(start, end);

			// Zwrócenie słownika z lewostronnym uzupełnieniem cyfr 0
			int displayLength = Convert.ToInt32(displayAttr.Value);
			return new RangeDictionary(start, end, displayLength);
		}
		
		/************************************************************************************
		 * 
		 * Funkcja odczytuje plik konfiguracyjny słowników z pliku xml.
		 * 
		 * /returns/ result - słowniki
		 */
		private static Hashtable GetDictionaries()
		{
			// Ładowanie pliku konfiguracyjnego formularza wniosku
			XmlDocument dictionaries = new XmlDocument();
			try
			{
				// Every listed load failure is rethrown as ConfigurationErrorsException, so
				// callers handle one exception type for a bad configuration file.
				dictionaries.Load(Settings.Default.DictionariesConfigFile);
			}
			catch (System.IO.IOException)			// Wyjątek: podany plik nie istnieje lub jest nieosiągalny
			{				
				throw new ConfigurationErrorsException("Nie można otworzyć pliku konfiguracyjnego.");
			}
			catch (ArgumentException)				// Wyjątek: podano null lub ""
			{
				throw new ConfigurationErrorsException("Podano błędną nazwę pliku konfiguracyjnego.");
			}
			catch (System.UriFormatException)		// Wyjątek: podano niepoprawny uri
			{
				throw new ConfigurationErrorsException("Podano błędną nazwę pliku konfiguracyjnego.");
			}
			catch (UnauthorizedAccessException)		// Wyjątek: brak dostępu do pliku
			{
				throw new ConfigurationErrorsException("Nie można uzyskać dostępu do pliku konfiguracyjnego.");
			}
			catch (XmlException)					// Wyjątek: dane wejściowe nie są poprawnym plikiem xml
			{
				throw new ConfigurationErrorsException("Wystąpił błąd podczas czytania danych z pliku konfiguracyjnego.");
			}

			// Zmiana definicji xml słownika na Slownik do formularza wniosku
			XmlNodeList xmlDicts = dictionaries.SelectNodes("/dictionaries/dictionary");
			// Maps each dictionary name to its parsed LocalDictionary or RangeDictionary, both
			// stored as Dictionary.
			Hashtable result = new Hashtable();
			foreach(XmlNode dict in xmlDicts)
			{				
				// Pobieranie atrybutów słownika
				XmlAttribute nameAttr = dict.Attributes["name"];
				XmlAttribute formatAttr = dict.Attributes["displayFormat"];
				
				// Sprawdzenie poprawności atrybutów i elementów węzła dictionary
				if (nameAttr == null || String.IsNullOrEmpty(nameAttr.Value) || dict.ChildNodes.Count != 1)
					continue;

				// Only names already added count as duplicates, so a definition skipped earlier
				// does not block a later one with the same name. A real duplicate stops the whole
				// load.
				if (result.ContainsKey(nameAttr.Value))
					throw new ConfigurationErrorsException("Definicja słownika '" + nameAttr.Value + "' występuje więcej niż raz w pliku konfiguracyjnym.");
				
				// Przetwarzanie poprawnego węzła dictionary
				XmlNode dictNode = dict.ChildNodes[0];
				Dictionary dictionary = null;
				
				try
				{
					// Only "localDictionary" and "rangeDictionary" child nodes are parsed. Any
					// other node name skips the definition.
					if (dictNode.Name.Equals("localDictionary"))
						dictionary = GetDictionaryFromXml(dictNode, formatAttr);
					else if (dictNode.Name.Equals("rangeDictionary"))
						dictionary = GetRangeDictionary(dictNode, formatAttr);
					else
						continue;
				}
				catch (NullReferenceException) {			// Wyjątek: brak elementów dodatkowych w węźle					
					// Each listed parse failure skips this one dictionary without an error and
					// leaves it out of the result, so later code finds no entry under its name.
					// ArgumentException also covers its subclasses, such as ArgumentNullException.
					continue;
				}
				catch (ArgumentException) {					// Wyjątek: brak wymaganych elementów w węźle
					continue;
				}
				catch (FormatException) {					// Wyjątek: nieprawidłowy format danych we właściwościach węzła
					continue;
				}
				catch (OverflowException) {					// Wyjątek: wartości liczbowe są spoza zakresu
					continue;
				}
				catch (InvalidCastException) {				// Wyjątek: nie można wykonać rzutowania w funkcjach wymiany danych
					continue;
				}
				catch (DbException) {						// Wyjątek: problem z dostępem do bazy danych
					continue;
				}
				
				// Dodanie do hashtable nowego słownika formularza
				result.Add(nameAttr.Value, dictionary);
			}			
			return result;
		}	

		/************************************************************************************
		 * 
		 * Funkcja odczytuje plik konfiguracyjny słowników z bazy danych.
		 * 
		 * /returns/ result - słowniki
		 */
		private Hashtable GetDbDictionaries()
		{
			// Wyznaczanie tabel z bazy danych dla słowników o meta danych
			String dictQuery = "SELECT kod_nume, nazwa FROM usc_kody WHERE grupa=";
			// Each pair holds the dictionary key and its query. For example, "edukacja" becomes
			// "SELECT kod_nume, nazwa FROM usc_kody WHERE grupa=3 AND kod_nume>0". "statusPracy"
			// and "zrodloUtrzymania" both read group 903 with different exclusions.
			String[][] metaData = {
				new String[] { "edukacja", dictQuery + 3 + " AND kod_nume>0" },
                new String[] { "przyczynaRozstania", dictQuery + 900 },
				new String[] { "wladzaRodzicielska", dictQuery + 901 },
				new String[] { "orzeczenieOMieszkaniu", dictQuery + 902 },
				new String[] { "statusPracy", dictQuery + 903 + " AND kod_nume>="+10+" AND kod_nume<>"+33 },
				new String[] { "zrodloUtrzymania", dictQuery + 903 + " AND kod_nume<>"+13 }
			};

			// Pobieranie danych ze wszystkich tabel w bazie danych
			String[] sqlQueries = new String[metaData.Length];
			for (int i=0; i<sqlQueries.Length; i++)
				sqlQueries[i] = metaData[i][1];

			// All queries go in one call, and tables[i] is read as the result of sqlQueries[i], so
			// the order of metaData decides which table fills which key.
			DataTable[] tables = Program.Database.GetTables(sqlQueries);

			// Tworzenie słownika i zapisywanie przetworzonego wiersza danych do tabeli hash
			Hashtable result = new Hashtable();
			for (int i=0; i<metaData.Length; i++)
			{
				DataTable table = tables[i];

				// Jeżeli tabela zwróciła 0 wierszy danych, to puste zapytanie i dodanie pustego słownika do hashtable.
				if (table.Rows.Count == 0) {
					// An empty result still adds the key, with a null value, so a lookup by that
					// name finds the key but gets no dictionary.
					result.Add(metaData[i][0], null);
					continue;
				}

				// Tworzenie słownika z danych pobranych z bazy danych
				LocalDictionary dictionary = new LocalDictionary(table.Rows.Count);
				// Rows are stored in the order the query returned them, with kod_nume converted to
				// the code string and nazwa to the name.
				for(int j=0; j<table.Rows.Count; j++)
					dictionary.SetElementAtIndex(j, Convert.ToString(table.Rows[j]["kod_nume"]), Convert.ToString(table.Rows[j]["nazwa"]));

				// Dodanie słownika do hashtable
				result.Add(metaData[i][0], dictionary);
			}
			// Zwrócenie uzyskanych informacji w tablicy tabel hash
			return result;
		}	
	}
}
