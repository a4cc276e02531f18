/*
 * Sets up and resets the divorce, separation and report tab pages of the input form.
 * InitDivorceTabPage and InitSeparationTabPage fill combo boxes from the dictionaries and
 * dbDictionaries collections. They derive date and case-year limits from the current clock and
 * store links between dependent controls in Tag properties. ClearDivorceData and
 * ClearSeparationData return a page to its starting values but never add items, so they depend on
 * the matching Init method having run first. The Show and Hide methods switch each page's lower
 * split panel between its data grid and its input controls, and InsertCourtSymbol copies the
 * court's location into a person's address combos.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using System.Data.Odbc;





namespace DivorceAndSeparationInputForm
{
    public partial class DivorceAndSeparationForm : Form
    {
        /// <summary>
        /// Fills and configures the divorce tab, and must run before ClearDivorceData, which resets
        /// selections without reloading any list. Every dictionary lookup below casts its entry to
        /// LocalDictionary or RangeDictionary, so each key used here must exist in dictionaries or
        /// dbDictionaries with that type.
        /// </summary>
        private void InitDivorceTabPage()
        {
            divHeadReportingYear.Value = DateTime.Now.Year;

            // The newest allowed judgment date is the first day of the current month, so on the
            // 17th the limit is the 1st of that month. The picker starts on that limit with its
            // check box cleared.
            DateTime today = DateTime.Today;
            DateTime judgmentDateLimit = new DateTime(today.Year, today.Month, 1, 10, 10, 10);
            divHeadJudgmentDate.Value = judgmentDateLimit;
            divHeadJudgmentDate.MaxDate = judgmentDateLimit;
            divHeadJudgmentDate.Checked = false;


            divReportingYear.Text = DateTime.Now.Year.ToString();
            // Maps the month to its quarter: month 1 gives (0)/3+1 = 1, month 5 gives 4/3+1 = 2,
            // month 12 gives 11/3+1 = 4.
            divReportingQuarter.Value = (DateTime.Now.Month - 1) / 3 + 1;

            DivRegistrationVoivodship = registrationVoivodshipCode.ToString();

            divHeadCourtDepartmentNumber.Text = courtDepartmentNumber;

            // The empty first item allows a blank sign. Index 0 selects it before
            // SelectDictionaryElement is given the stored divorceCourtDepartmentSign, so the blank
            // entry is what stays selected if no other element is chosen.
            divHeadCourtDepartmentSign.Items.Add(String.Empty);
            divHeadCourtDepartmentSign.Items.AddRange(((Classes.LocalDictionary)dictionaries["oznaczenieWydzialuRoz"]).Elements);
            divHeadCourtDepartmentSign.SelectedIndex = 0;
            SelectDictionaryElement(divHeadCourtDepartmentSign, divorceCourtDepartmentSign);

            // The case year is a two-digit year. In the first half of a century the allowed years
            // wrap past zero. For 24, the values 25 through 74 are marked invalid, which leaves 0
            // to 24 and 75 to 99 open, and the range limits are each widened by one.
            SetRangeDictNumericUpDown(divHeadCaseYear, (Classes.RangeDictionary)dictionaries["rokSprawy"]);
            if (DateTime.Now.Year % 100 >= 00 && DateTime.Now.Year % 100 <= 49) {
                divHeadCaseYear.Minimum--;
                divHeadCaseYear.Maximum++;
                divHeadCaseYear.InvalidValuesMax = DateTime.Now.Year % 100 + 50;
                divHeadCaseYear.InvalidValuesMin = DateTime.Now.Year % 100 + 1;
            } else {
                // In the second half of a century the 50-year window fits without wrapping, for 60
                // it is 11 to 60, so the invalid-value gap and the min/max jump are both turned
                // off.
                divHeadCaseYear.MinMaxJump = divHeadCaseYear.UseInvalidValues = false;
                divHeadCaseYear.Minimum = DateTime.Now.Year % 100 - 49;
                divHeadCaseYear.Maximum = DateTime.Now.Year % 100;
            }
            // Starts on the current two-digit year, which lies inside the allowed range in both
            // branches.
            divHeadCaseYear.Value = DateTime.Now.Year % 100;
            SetRangeDictNumericUpDown(divHeadCaseNumber, (Classes.RangeDictionary)dictionaries["numerSprawy"]);


            divOfficeVoivodship.Items.AddRange(Location.Voivodship.Voivodships);

            divSeparationRemained.Items.AddRange(((Classes.LocalDictionary)dictionaries["pozostawanieWSeparacji"]).Elements);
            divSeparationDecisionDate.Enabled = false;

            divActionBroughtBy.Items.AddRange(((Classes.LocalDictionary)dictionaries["powodRoz"]).Elements);

            divMarriageBreakdownCulprit.Items.AddRange(((Classes.LocalDictionary)dictionaries["winny"]).Elements);

            divDefendantConsent.Items.AddRange(((Classes.LocalDictionary)dictionaries["zgodaPozwanego"]).Elements);

            divActionKind.Items.AddRange(((Classes.LocalDictionary)dictionaries["powodztwo"]).Elements);

            // The first breakdown-reason combo omits elements whose char code is 'N'. The second
            // and third get the full element array.
            Classes.LocalDictionary breakdownReasonDictionary = (Classes.LocalDictionary)dbDictionaries["przyczynaRozstania"];
            Classes.LocalDictionary.DictionaryElement[] allDictionaryElements = breakdownReasonDictionary.Elements;
            divMarriageBreakdownReason1.Items.AddRange(breakdownReasonDictionary.GetElementsWithoutCharCodes(new char[] { 'N' }));
            divMarriageBreakdownReason2.Items.AddRange(allDictionaryElements);
            divMarriageBreakdownReason3.Items.AddRange(allDictionaryElements);

            SetRangeDictNumericUpDown(divChildrenNumber, (Classes.RangeDictionary)dictionaries["liczbaDzieci"]);
            // The Tag packs, in this order, the eight birth-date pickers, the parental-authority
            // combo and the alimony amount. Code that reads this Tag must index the array in the
            // same order.
            divChildrenNumber.Tag = new object[] {
                new DateTimePicker[] { divChild1DateOfBirth, divChild2DateOfBirth, divChild3DateOfBirth, divChild4DateOfBirth,
                    divChild5DateOfBirth, divChild6DateOfBirth, divChild7DateOfBirth, divChild8DateOfBirth },
                divParentalAuthorityEntrustedTo1, divAlimonyAmount
            };
            divParentalAuthorityEntrustedTo1.Items.AddRange(((Classes.LocalDictionary)dbDictionaries["wladzaRodzicielska"]).Elements);

            // Runs the value-changed handler once by hand with null event arguments, after the Tag
            // and the parental-authority items are set. This applies the starting child count at
            // load time instead of waiting for the first user change.
            ChildrenNumber_ValueChanged(divChildrenNumber, null);

            divCommonApartment.Items.AddRange(((Classes.LocalDictionary)dictionaries["wspolnyLokal"]).Elements);

            divApartmentJudgment.Items.AddRange(((Classes.LocalDictionary)dbDictionaries["orzeczenieOMieszkaniu"]).Elements);

            // The Tag links the common-apartment choice to the apartment-judgment combo it
            // controls.
            divCommonApartment.Tag = divApartmentJudgment;

            // Both education combos are filled from the same dbDictionaries entry.
            divManEducation.Items.AddRange(((Classes.LocalDictionary)dbDictionaries["edukacja"]).Elements);
            divWomanEducation.Items.AddRange(((Classes.LocalDictionary)dbDictionaries["edukacja"]).Elements);

            Classes.LocalDictionary.DictionaryElement[] laborStatuses = ((Classes.LocalDictionary)dbDictionaries["statusPracy"]).Elements;
            divManLaborStatus.Items.AddRange(laborStatuses);
            divWomanLaborStatus.Items.AddRange(laborStatuses);
            // Each labor-status Tag points at that person's income-source combo. ClearDivorceData
            // empties the income-source items as well as the selection.
            divManLaborStatus.Tag = divManIncomeSource;
            divWomanLaborStatus.Tag = divWomanIncomeSource;

            // The Tags form a chain of dependent controls. The country Tag holds the location
            // control and the voivodship combo, the location Tag holds the insert-court-symbol
            // check box, and voivodship, poviat, commune and locality each point at the next
            // level. The chain is built before SelectedItem is assigned below, which can raise the
            // combo's selection-change event.
            divManCountry.Tag = new Control[] { divManLocation, divManVoivodship };
            divManLocation.Tag = divManInsertCourtSymbol;

            divManCountry.Items.AddRange(Location.Country.Countries);
            divManCountry.SelectedItem = Location.Country.Local;

            divManVoivodship.Items.AddRange(Location.Voivodship.Voivodships);
            divManVoivodship.Tag = divManPoviat;

            divManPoviat.Tag = divManCommune;
            divManCommune.Tag = divManLocality;

            divManNationality.Items.AddRange(Location.Country.Nationalities);
            divManNationality.SelectedItem = Location.Country.Local;

            // Builds the same Tag chain and defaults for the woman as for the man above.
            divWomanCountry.Tag = new Control[] { divWomanLocation, divWomanVoivodship };
            divWomanLocation.Tag = divWomanInsertCourtSymbol;

            divWomanCountry.Items.AddRange(Location.Country.Countries);
            divWomanCountry.SelectedItem = Location.Country.Local;

            divWomanVoivodship.Items.AddRange(Location.Voivodship.Voivodships);
            divWomanVoivodship.Tag = divWomanPoviat;

            divWomanPoviat.Tag = divWomanCommune;
            divWomanCommune.Tag = divWomanLocality;

            divWomanNationality.Items.AddRange(Location.Country.Nationalities);
            divWomanNationality.SelectedItem = Location.Country.Local;
        }

        /// <summary>
        /// Resets the divorce tab to its starting values. Combos filled once in InitDivorceTabPage
        /// keep their items, while the dependent combos (income source, poviat, commune, locality)
        /// lose their items too.
        /// </summary>
        private void ClearDivorceData()
        {
            divReportingYear.Text = DateTime.Now.Year.ToString();
            divReportingQuarter.Value = (DateTime.Now.Month - 1) / 3 + 1;
            // Every date picker on the page is reset to the current moment.
            divJudgmentPassingDate.Value = divJudgmentValidationDate.Value = divActionLodgingDate.Value = divMarriageContractingDate.Value = DateTime.Now;
            // In WinForms, setting Checked to its current value raises no CheckedChanged event.
            // Setting it to true first makes the final false assignment always a real change, so
            // its handler runs even when the box was already clear.
            divOfficeEnabled.Checked = true; divOfficeEnabled.Checked = false;
            divEntryAmount.Value = 0;
            ClearComboBox(divSeparationRemained);
            divSeparationDecisionDate.Value = DateTime.Now; divSeparationDecisionDate.Enabled = false;
            ClearComboBox(divActionBroughtBy);
            ClearComboBox(divMarriageBreakdownCulprit);
            ClearComboBox(divDefendantConsent);
            ClearComboBox(divActionKind);
            ClearComboBox(divMarriageBreakdownReason1); ClearComboBox(divMarriageBreakdownReason2); ClearComboBox(divMarriageBreakdownReason3);
            // The child count goes to zero before the eight birth-date pickers are reset below.
            divChildrenNumber.Value = 0;
            divChild1DateOfBirth.Value = divChild2DateOfBirth.Value = divChild3DateOfBirth.Value = divChild4DateOfBirth.Value = divChild5DateOfBirth.Value = divChild6DateOfBirth.Value = divChild7DateOfBirth.Value = divChild8DateOfBirth.Value = DateTime.Now;
            divAlimonyAmount.Value = 0;
            ClearComboBox(divCommonApartment);
            // ClearComboBox does not change Enabled, so the apartment-judgment combo is disabled
            // here as a separate step.
            ClearComboBox(divApartmentJudgment); divApartmentJudgment.Enabled = false;
            divManDateOfBirth.Value = divWomanDateOfBirth.Value = DateTime.Now;
            ClearComboBox(divManEducation);
            ClearComboBox(divWomanEducation);
            ClearComboBox(divManLaborStatus);
            ClearComboBox(divWomanLaborStatus);
            // The true flag also removes the items of combos whose lists depend on another
            // selection, leaving nothing stale from the previous record.
            ClearComboBox(divManIncomeSource, true);
            ClearComboBox(divWomanIncomeSource, true);
            // Country goes back to the local value before the voivodship and lower address levels
            // are cleared.
            divManCountry.SelectedItem = divWomanCountry.SelectedItem = Location.Country.Local;
            ClearComboBox(divManVoivodship); ClearComboBox(divWomanVoivodship);
            ClearComboBox(divManPoviat, true); ClearComboBox(divWomanPoviat, true);
            ClearComboBox(divManCommune, true); ClearComboBox(divWomanCommune, true);
            ClearComboBox(divManLocality, true); ClearComboBox(divWomanLocality, true);
            // The court-symbol boxes are cleared without the true-then-false toggle used for the
            // office box, so their CheckedChanged handlers run only if the box was checked.
            divManInsertCourtSymbol.Checked = divWomanInsertCourtSymbol.Checked = false;
            divManNationality.SelectedItem = divWomanNationality.SelectedItem = Location.Country.Local;
        }

        /// <summary>
        /// Mirrors InitDivorceTabPage for the separation tab, using the separation department-sign
        /// key and the separation plaintiff key. It adds a case-type combo, and it has no
        /// separation-remained, entry-amount or action-kind fields.
        /// </summary>
        private void InitSeparationTabPage()
        {
            sepHeadReportingYear.Value = DateTime.Now.Year;

            DateTime today = DateTime.Today;
            // Same judgment-date limit as the divorce tab: the first day of the current month,
            // with the check box cleared.
            DateTime judgmentDateLimit = new DateTime(today.Year, today.Month, 1, 10, 10, 10);
            sepHeadJudgmentDate.Value = judgmentDateLimit;
            sepHeadJudgmentDate.MaxDate = judgmentDateLimit;
            sepHeadJudgmentDate.Checked = false;


            sepReportingYear.Text = DateTime.Now.Year.ToString();
            sepReportingQuarter.Value = (DateTime.Now.Month - 1) / 3 + 1;

            SepRegistrationVoivodship = registrationVoivodshipCode.ToString();

            sepHeadCourtDepartmentNumber.Text = courtDepartmentNumber;

            sepHeadCourtDepartmentSign.Items.Add(String.Empty);
            sepHeadCourtDepartmentSign.Items.AddRange(((Classes.LocalDictionary)dictionaries["oznaczenieWydzialuSep"]).Elements);
            sepHeadCourtDepartmentSign.SelectedIndex = 0;
            SelectDictionaryElement(sepHeadCourtDepartmentSign, separationCourtDepartmentSign);

            SetRangeDictNumericUpDown(sepHeadCaseYear, (Classes.RangeDictionary)dictionaries["rokSprawy"]);
            // Same two-digit case-year window as the divorce tab. For 24 the open years are 0 to
            // 24 and 75 to 99, and for 60 they are 11 to 60.
            if (DateTime.Now.Year % 100 >= 00 && DateTime.Now.Year % 100 <= 49) {
                sepHeadCaseYear.Minimum--;
                sepHeadCaseYear.Maximum++;
                sepHeadCaseYear.InvalidValuesMax = DateTime.Now.Year % 100 + 50;
                sepHeadCaseYear.InvalidValuesMin = DateTime.Now.Year % 100 + 1;
            } else {
                sepHeadCaseYear.MinMaxJump = sepHeadCaseYear.UseInvalidValues = false;
                sepHeadCaseYear.Minimum = DateTime.Now.Year % 100 - 49;
                sepHeadCaseYear.Maximum = DateTime.Now.Year % 100;
            }
            sepHeadCaseYear.Value = DateTime.Now.Year % 100;
            SetRangeDictNumericUpDown(sepHeadCaseNumber, (Classes.RangeDictionary)dictionaries["numerSprawy"]);


            sepCaseType.Items.AddRange(((Classes.LocalDictionary)dictionaries["dzialSeparacji"]).Elements);

            sepOfficeVoivodship.Items.AddRange(Location.Voivodship.Voivodships);

            sepActionBroughtBy.Items.AddRange(((Classes.LocalDictionary)dictionaries["powodSep"]).Elements);

            sepMarriageBreakdownCulprit.Items.AddRange(((Classes.LocalDictionary)dictionaries["winny"]).Elements);

            sepDefendantConsent.Items.AddRange(((Classes.LocalDictionary)dictionaries["zgodaPozwanego"]).Elements);

            Classes.LocalDictionary breakdownReasonDictionary = (Classes.LocalDictionary)dbDictionaries["przyczynaRozstania"];
            Classes.LocalDictionary.DictionaryElement[] allDictionaryElements = breakdownReasonDictionary.Elements;
            // As on the divorce tab, only the first reason combo excludes 'N' elements.
            sepMarriageBreakdownReason1.Items.AddRange(breakdownReasonDictionary.GetElementsWithoutCharCodes(new char[] { 'N' }));
            sepMarriageBreakdownReason2.Items.AddRange(allDictionaryElements);
            sepMarriageBreakdownReason3.Items.AddRange(allDictionaryElements);

            SetRangeDictNumericUpDown(sepChildrenNumber, (Classes.RangeDictionary)dictionaries["liczbaDzieci"]);
            // Same Tag layout as divChildrenNumber: eight pickers, then the parental-authority
            // combo, then the alimony amount.
            sepChildrenNumber.Tag = new object[] {
                new DateTimePicker[] { sepChild1DateOfBirth, sepChild2DateOfBirth, sepChild3DateOfBirth, sepChild4DateOfBirth,
                    sepChild5DateOfBirth, sepChild6DateOfBirth, sepChild7DateOfBirth, sepChild8DateOfBirth },
                sepParentalAuthorityEntrustedTo1, sepAlimonyAmount
            };
            sepParentalAuthorityEntrustedTo1.Items.AddRange(((Classes.LocalDictionary)dbDictionaries["wladzaRodzicielska"]).Elements);

            // Applies the starting child count once, after the Tag is in place.
            ChildrenNumber_ValueChanged(sepChildrenNumber, null);

            sepCommonApartment.Items.AddRange(((Classes.LocalDictionary)dictionaries["wspolnyLokal"]).Elements);

            sepApartmentJudgment.Items.AddRange(((Classes.LocalDictionary)dbDictionaries["orzeczenieOMieszkaniu"]).Elements);

            sepCommonApartment.Tag = sepApartmentJudgment;

            sepManEducation.Items.AddRange(((Classes.LocalDictionary)dbDictionaries["edukacja"]).Elements);
            sepWomanEducation.Items.AddRange(((Classes.LocalDictionary)dbDictionaries["edukacja"]).Elements);

            Classes.LocalDictionary.DictionaryElement[] laborStatuses = ((Classes.LocalDictionary)dbDictionaries["statusPracy"]).Elements;
            sepManLaborStatus.Items.AddRange(laborStatuses);
            sepWomanLaborStatus.Items.AddRange(laborStatuses);
            sepManLaborStatus.Tag = sepManIncomeSource;
            sepWomanLaborStatus.Tag = sepWomanIncomeSource;

            // Separation address controls get the same Tag chain as the divorce ones, again built
            // before the country selection is set.
            sepManCountry.Tag = new Control[] { sepManLocation, sepManVoivodship };
            sepManLocation.Tag = sepManInsertCourtSymbol;

            sepManCountry.Items.AddRange(Location.Country.Countries);
            sepManCountry.SelectedItem = Location.Country.Local;

            sepManVoivodship.Items.AddRange(Location.Voivodship.Voivodships);
            sepManVoivodship.Tag = sepManPoviat;

            sepManPoviat.Tag = sepManCommune;
            sepManCommune.Tag = sepManLocality;

            sepManNationality.Items.AddRange(Location.Country.Nationalities);
            sepManNationality.SelectedItem = Location.Country.Local;

            sepWomanCountry.Tag = new Control[] { sepWomanLocation, sepWomanVoivodship };
            sepWomanLocation.Tag = sepWomanInsertCourtSymbol;

            sepWomanCountry.Items.AddRange(Location.Country.Countries);
            sepWomanCountry.SelectedItem = Location.Country.Local;

            sepWomanVoivodship.Items.AddRange(Location.Voivodship.Voivodships);
            sepWomanVoivodship.Tag = sepWomanPoviat;

            sepWomanPoviat.Tag = sepWomanCommune;
            sepWomanCommune.Tag = sepWomanLocality;

            sepWomanNationality.Items.AddRange(Location.Country.Nationalities);
            sepWomanNationality.SelectedItem = Location.Country.Local;
        }

        /// <summary>
        /// Resets the separation tab the same way ClearDivorceData resets the divorce tab. It also
        /// clears the case type and has no validation date, separation, entry-amount or action-kind
        /// fields to reset.
        /// </summary>
        private void ClearSeparationData()
        {
            sepReportingYear.Text = DateTime.Now.Year.ToString();
            sepReportingQuarter.Value = (DateTime.Now.Month - 1) / 3 + 1;
            ClearComboBox(sepCaseType);
            sepJudgmentPassingDate.Value = sepActionLodgingDate.Value = sepMarriageContractingDate.Value = DateTime.Now;
            // The true-then-false toggle guarantees a real change to false, so the CheckedChanged
            // handler always runs.
            sepOfficeEnabled.Checked = true; sepOfficeEnabled.Checked = false;
            ClearComboBox(sepActionBroughtBy);
            ClearComboBox(sepMarriageBreakdownCulprit);
            ClearComboBox(sepDefendantConsent);
            ClearComboBox(sepMarriageBreakdownReason1); ClearComboBox(sepMarriageBreakdownReason2); ClearComboBox(sepMarriageBreakdownReason3);
            sepChildrenNumber.Value = 0;
            sepChild1DateOfBirth.Value = sepChild2DateOfBirth.Value = sepChild3DateOfBirth.Value = sepChild4DateOfBirth.Value = sepChild5DateOfBirth.Value = sepChild6DateOfBirth.Value = sepChild7DateOfBirth.Value = sepChild8DateOfBirth.Value = DateTime.Now;
            sepAlimonyAmount.Value = 0;
            ClearComboBox(sepCommonApartment);
            ClearComboBox(sepApartmentJudgment); sepApartmentJudgment.Enabled = false;
            sepManDateOfBirth.Value = sepWomanDateOfBirth.Value = DateTime.Now;
            ClearComboBox(sepManEducation);
            ClearComboBox(sepWomanEducation);
            ClearComboBox(sepManLaborStatus);
            ClearComboBox(sepWomanLaborStatus);
            // Dependent combos lose their items as well as their selection, as on the divorce tab.
            ClearComboBox(sepManIncomeSource, true);
            ClearComboBox(sepWomanIncomeSource, true);
            sepManCountry.SelectedItem = sepWomanCountry.SelectedItem = Location.Country.Local;
            ClearComboBox(sepManVoivodship); ClearComboBox(sepWomanVoivodship);
            ClearComboBox(sepManPoviat, true); ClearComboBox(sepWomanPoviat, true);
            ClearComboBox(sepManCommune, true); ClearComboBox(sepWomanCommune, true);
            ClearComboBox(sepManLocality, true); ClearComboBox(sepWomanLocality, true);
            sepManInsertCourtSymbol.Checked = sepWomanInsertCourtSymbol.Checked = false;
            sepManNationality.SelectedItem = sepWomanNationality.SelectedItem = Location.Country.Local;
        }

        /// <summary>
        /// Sets up the report tab header. Unlike the other two tabs, it puts no empty first item in
        /// a combo and sets no MaxDate on the judgment date. The judgment date starts at the
        /// current moment, unchecked.
        /// </summary>
        private void InitReportTabPage()
        {
            repHeadCaseType.Items.AddRange(((Classes.LocalDictionary)dictionaries["rodzajSprawy"]).Elements);
            repHeadCourtDepartmentNumber.Text = courtDepartmentNumber;

            SetRangeDictNumericUpDown(repHeadCaseYear, (Classes.RangeDictionary)dictionaries["rokSprawy"]);
            // Uses the same century-half split for the two-digit case year as the divorce and
            // separation tabs.
            if (DateTime.Now.Year % 100 >= 00 && DateTime.Now.Year % 100 <= 49) {
                repHeadCaseYear.Minimum--;
                repHeadCaseYear.Maximum++;
                repHeadCaseYear.InvalidValuesMax = DateTime.Now.Year % 100 + 50;
                repHeadCaseYear.InvalidValuesMin = DateTime.Now.Year % 100 + 1;
            } else {
                repHeadCaseYear.MinMaxJump = repHeadCaseYear.UseInvalidValues = false;
                repHeadCaseYear.Minimum = DateTime.Now.Year % 100 - 49;
                repHeadCaseYear.Maximum = DateTime.Now.Year % 100;
            }
            repHeadCaseYear.Value = DateTime.Now.Year % 100;
            SetRangeDictNumericUpDown(repHeadCaseNumber, (Classes.RangeDictionary)dictionaries["numerSprawy"]);
            repHeadReportingYear.Value = DateTime.Now.Year;
            repHeadJudgmentDate.Value = DateTime.Now;
            repHeadJudgmentDate.Checked = false;
        }

        /// <summary>
        /// Clears the selection, and also the item list when clearItems is true. Text is emptied as
        /// well as SelectedIndex, so text typed into an editable combo is removed even when it
        /// matches no item.
        /// </summary>
        private void ClearComboBox(ComboBox cb, bool clearItems)
        {
            if (clearItems) cb.Items.Clear();
            cb.Text = String.Empty;
            cb.SelectedIndex = -1;
        }

        /// <summary>
        /// Keeps the item list; use this form for combos whose items were filled once at start-up.
        /// </summary>
        private void ClearComboBox(ComboBox cb)
        {
            ClearComboBox(cb, false);
        }

        /// <summary>
        /// Makes every child of the lower panel visible and then hides the grid, so the input
        /// controls replace the grid. The grid is hidden after the loop, so it ends up hidden
        /// whether or not it is one of the panel's children. Panel2 is collapsed while visibility
        /// changes and expanded afterwards, so it is laid out once with its final set of visible
        /// controls.
        /// </summary>
        private void ShowDivorceControls()
        {
            splitContainer1.Panel2Collapsed = true;
            foreach (Control c in splitContainer1.Panel2.Controls) c.Visible = true;
            divorceDGV.Visible = false;
            splitContainer1.Panel2Collapsed = false;
        }

        /// <summary>
        /// Separation counterpart of ShowDivorceControls, working on splitContainer2 and
        /// separationDGV.
        /// </summary>
        private void ShowSeparationControls()
        {
            splitContainer2.Panel2Collapsed = true;
            foreach (Control c in splitContainer2.Panel2.Controls) c.Visible = true;
            separationDGV.Visible = false;
            splitContainer2.Panel2Collapsed = false;
        }

        /// <summary>
        /// Inverse of ShowDivorceControls: hides every child of the lower panel, then shows the
        /// grid, again with the panel collapsed during the change.
        /// </summary>
        private void HideDivorceControls()
        {
            splitContainer1.Panel2Collapsed = true;
            foreach (Control c in splitContainer1.Panel2.Controls) c.Visible = false;
            divorceDGV.Visible = true;
            splitContainer1.Panel2Collapsed = false;
        }

        /// <summary>
        /// Separation counterpart of HideDivorceControls.
        /// </summary>
        private void HideSeparationControls()
        {
            splitContainer2.Panel2Collapsed = true;
            foreach (Control c in splitContainer2.Panel2.Controls) c.Visible = false;
            separationDGV.Visible = true;
            splitContainer2.Panel2Collapsed = false;
        }

        /// <summary>
        /// When insert is true, the four address combos are disabled and set from the court's
        /// location. When it is false, they are only re-enabled, and whatever they currently hold
        /// is left in place.
        /// </summary>
        private void InsertCourtSymbol(bool insert, ComboBox voivodship, ComboBox poviat, ComboBox commune, ComboBox locality)
        {
            voivodship.Enabled = poviat.Enabled = commune.Enabled = locality.Enabled = !insert;

            if (insert)
            {
                // Levels are set from voivodship down to locality, the same order as the Tag chain
                // built in the Init methods. The locality is not read directly from the court: it
                // is looked up from the court's commune and locality symbol.
                voivodship.SelectedItem = court.Voivodship;
                poviat.SelectedItem = court.Poviat;
                commune.SelectedItem = court.Commune;
                locality.SelectedItem = Location.Locality.GetLocality(court.Commune, court.LocalitySymbol);
            }
        }
    }
}
