/*
 * Loads a divorce or separation case from the database by its signature into the form, saves the
 * edited form back, and keeps dependent input controls consistent while the user edits.
 * ReadDivorce and ReadSeparation set the divorceSelected and separationSelected flags, and
 * SaveDivorce and SaveSeparation read them to choose between insert and update, so the last read
 * decides what a save does. The location, country and children-number handlers find the controls
 * they update through the sender's Tag, so they do nothing unless the expected control types are
 * stored there. Parental-authority combo boxes are refilled from the "wladzaRodzicielska"
 * dictionary by rules that depend on the children count and on the codes chosen in earlier fields.
 * Form1_Load prepares the dictionaries and tab pages at startup and exits the application if that
 * fails.
 */
using System;
using System.Collections.Generic;
using System.Configuration;
using System.Data;
using System.Data.SqlClient;
using System.Windows.Forms;
using DivorceAndSeparationInputForm.Classes;
using DivorceAndSeparationInputForm.Classes.Database;
using DivorceAndSeparationInputForm.Location;

namespace DivorceAndSeparationInputForm {
    public partial class DivorceAndSeparationForm : Form {

        /// <summary>
        /// Szczegółowe odczytanie danych sprawy o rozwodzie z bazy danych i wypełnienie kontrolek.
        /// </summary>
        /// <param name="courtDepartmentNumber">Numer wydziału</param>
        /// <param name="courtDepartmentSign">Symbol wydziału</param>
        /// <param name="caseNumber">Numer sprawy</param>
        /// <param name="caseYear">Rok sprawy</param>
        /// <param name="court">Sąd</param>
        /// <param name="search">Czy odczytane dane służyć mają dalszemu przeszukiwaniu bazy</param>
        private void ReadDivorce(string courtDepartmentNumber, string courtDepartmentSign, string caseNumber, string caseYear, string court, bool search)
        {
            // Stays null on every path that leaves through a catch; it is read only after a
            // successful lookup with search set.
            Divorce divorce = null;

            try
            {
                // Looks the case up by department number, department sign, case number, year and
                // court; the exception type caught below decides which outcome the method handles.
                divorce = Divorce.SelectDataFromDb(null, courtDepartmentNumber, courtDepartmentSign, caseNumber, caseYear, court);
            }
            catch (ArgumentNullException ex)
            {
                // ArgumentNullException is reported with the flag true and
                // ArgumentOutOfRangeException with false; in both cases the stored record is
                // treated as invalid and the form is left unchanged.
                MessageBox.Show("Wpis o podanej sygnaturze występuje w bazie danych, jest jednak niepoprawny:" + Environment.NewLine + ErrorMessage(ex.ParamName, ex.Message,
                        CaseType.Divorce, true));
                return;
            }
            catch (ArgumentOutOfRangeException ex)
            {
                MessageBox.Show("Wpis o podanej sygnaturze występuje w bazie danych, jest jednak niepoprawny:" + Environment.NewLine + ErrorMessage(ex.ParamName, ex.Message,
                        CaseType.Divorce, false));
                return;
            }
            catch (RowNotInTableException)
            {
                // No stored record, so the form opens empty for a new entry. The notice appears
                // only when search is set; on the add path this proceeds silently.
                if (search)
                {
                    MessageBox.Show("Wpis o podanej sygnaturze nie występuje w bazie danych. Tworzę pusty wpis do edycji.");
                }

                ShowDivorceControls();
                ClearDivorceData();

                // The header properties and the detail text boxes receive the requested signature
                // so that the new entry carries it.
                DivHeadCourtDepartmentSign = courtDepartmentSign;
                DivHeadCaseNumber = caseNumber;
                DivHeadCaseYear = caseYear;
                divCourtDepartmentNumber.Text = courtDepartmentNumber;
                divCourtDepartmentSign.Text = courtDepartmentSign;
                divCaseNumber.Text = caseNumber;
                divCaseYear.Text = caseYear;

                divCaseNumber.Text = "";
                divCaseYear.Text = "";

                groupBox1.Focus();

                splitContainer1.Panel2Collapsed = false;
                divSaveButton.Visible = true;

                // Cleared so that the next SaveDivorce inserts rather than updates.
                divorceSelected = false;

                return;
            }
            catch (DuplicateNameException)
            {
                // More than one record matches the signature, so nothing is loaded.
                MessageBox.Show("Zapis o podanej sygnaturze występuje więcej niż 1 raz w bazie.");
                return;
            }
            catch (DbException)
            {
                // Any other database failure leaves the form as it was.
                MessageBox.Show("Wystąpił błąd podczas czytania danych z bazy.");
                return;
            }

            // A record exists but the caller was adding a new one. Instead of opening a duplicate,
            // the search is rerun with the reporting-quarter and judgment-date criteria unchecked,
            // so the user can pick the existing form from the results list.
            if (!search)
            {
                MessageBox.Show("Wpis o podanej sygnaturze występuje w bazie danych. Wybierz formularz z listy, aby wczytać zapisane dane.");
                divHeadReportingQuarterCheck.Checked = false;
                divHeadJudgmentDate.Checked = false;
                divSearchButton_Click(divSearchButton, null);
                return;
            }

            // From here on the record exists and search is set, so the controls are reset before
            // the loaded values are written.
            ShowDivorceControls();
            ClearDivorceData();

            DivHeadCourtDepartmentSign = courtDepartmentSign;
            DivHeadCaseNumber = caseNumber;
            DivHeadCaseYear = caseYear;
            divCourtDepartmentNumber.Text = courtDepartmentNumber;
            divCourtDepartmentSign.Text = courtDepartmentSign;
            divCaseNumber.Text = caseNumber;
            divCaseYear.Text = caseYear;

            if (search)
            {
                // Copies every field of the loaded record into the matching form property. This
                // list has to stay in step with the Divorce constructor call in SaveDivorce, or a
                // read-then-save would store whatever ClearDivorceData left in the omitted field.
                DivReportingYear = divorce.ReportingYear;
                DivReportingQuarter = divorce.ReportingQuarter;
                DivRegistrationVoivodship = divorce.RegistrationVoivodship;
                DivJudgmentPassingDate = divorce.JudgmentPassingDate;
                DivJudgmentValidationDate = divorce.JudgmentValidationDate;
                DivActionLodgingDate = divorce.ActionLodgingDate;
                DivMarriageContractingDate = divorce.MarriageContractingDate;
                DivOfficeSignature = divorce.OfficeSignature;
                DivMarriageAct = divorce.MarriageAct;
                DivEntryAmount = divorce.EntryAmount;
                DivSeparationRemained = divorce.SeparationRemained;
                DivSeparationDecisionDate = divorce.SeparationDecisionDate;
                DivActionBroughtBy = divorce.ActionBroughtBy;
                DivMarriageBreakdownCulprit = divorce.MarriageBreakdownCulprit;
                DivDefendantConsent = divorce.DefendantConsent;
                DivActionKind = divorce.ActionKind;
                DivMarriageBreakdownReasons = divorce.MarriageBreakdownReasons;
                DivChildrenNumber = divorce.ChildrenNumber;
                DivChildrenDateOfBirths = divorce.ChildrenDateOfBirths;
                DivParentalAuthorityEntrustedTo = divorce.ParentalAuthorityEntrustedTo;
                DivAlimonyAmount = divorce.AlimonyAmount;
                DivCommonApartment = divorce.CommonApartment;
                DivApartmentJudgment = divorce.ApartmentJudgment;
                DivManDateOfBirth = divorce.ManDateOfBirth;
                DivWomanDateOfBirth = divorce.WomanDateOfBirth;
                DivManEducation = divorce.ManEducation;
                DivWomanEducation = divorce.WomanEducation;
                DivManLabor = divorce.ManLabor;
                DivWomanLabor = divorce.WomanLabor;
                DivManCountry = divorce.ManCountry;
                DivWomanCountry = divorce.WomanCountry;
                DivManLocation = divorce.ManLocation;
                DivWomanLocation = divorce.WomanLocation;
                DivManLocality = divorce.ManLocality;
                DivWomanLocality = divorce.WomanLocality;
                DivManNationality = divorce.ManNationality;
                DivWomanNationality = divorce.WomanNationality;

                divManInsertCourtSymbol.Checked = false;
                divWomanInsertCourtSymbol.Checked = false;
            }

            groupBox1.Focus();

            splitContainer1.Panel2Collapsed = false;
            divSaveButton.Visible = true;
            // Marks the form as showing a stored record, so SaveDivorce updates it instead of
            // inserting.
            divorceSelected = true;
        }

        /// <summary>
        /// Szczegółowe odczytanie danych sprawy o separację z bazy danych i wypełnienie kontrolek.
        /// </summary>
        /// <param name="courtDepartmentNumber">Numer wydziału</param>
        /// <param name="courtDepartmentSign">Symbol wydziału</param>
        /// <param name="caseNumber">Numer sprawy</param>
        /// <param name="caseYear">Rok sprawy</param>
        /// <param name="court">Sąd</param>
        /// <param name="search">Czy odczytane dane służyć mają dalszemu przeszukiwaniu bazy</param>
        private void ReadSeparation(string courtDepartmentNumber, string courtDepartmentSign, string caseNumber, string caseYear, string court, bool search)
        {
            // Mirrors ReadDivorce step for step for the separation tab, using the Sep properties,
            // groupBox8, splitContainer2 and separationSelected.
            Separation separation = null;

            try
            {
                separation = Separation.SelectDataFromDb(null, courtDepartmentNumber, courtDepartmentSign, caseNumber, caseYear, court);
            }
            catch (ArgumentNullException ex)
            {
                MessageBox.Show("Wpis o podanej sygnaturze występuje w bazie danych, jest jednak niepoprawny:" + Environment.NewLine + ErrorMessage(ex.ParamName, ex.Message,
                        CaseType.Separation, true));
                return;
            }
            catch (ArgumentOutOfRangeException ex)
            {
                MessageBox.Show("Wpis o podanej sygnaturze występuje w bazie danych, jest jednak niepoprawny:" + Environment.NewLine + ErrorMessage(ex.ParamName, ex.Message,
                        CaseType.Separation, false));
                return;
            }
            catch (RowNotInTableException)
            {
                // Missing record: a blank separation form is opened for a new entry, and
                // separationSelected is cleared at the end so that SaveSeparation inserts.
                if (search)
                {
                    MessageBox.Show("Wpis o podanej sygnaturze nie występuje w bazie danych. Tworzę pusty wpis do edycji.");
                }

                ShowSeparationControls();
                ClearSeparationData();

                SepHeadCourtDepartmentSign = courtDepartmentSign;
                SepHeadCaseNumber = caseNumber;
                SepHeadCaseYear = caseYear;
                sepCourtDepartmentNumber.Text = courtDepartmentNumber;
                sepCourtDepartmentSign.Text = courtDepartmentSign;
                sepCaseNumber.Text = caseNumber;
                sepCaseYear.Text = caseYear;

                sepCaseNumber.Text = "";
                sepCaseYear.Text = "";

                groupBox8.Focus();

                splitContainer2.Panel2Collapsed = false;
                sepSaveButton.Visible = true;

                separationSelected = false;

                return;
            }
            catch (DuplicateNameException)
            {
                MessageBox.Show("Zapis o podanej sygnaturze występuje więcej niż 1 raz w bazie.");
                return;
            }
            catch (DbException)
            {
                MessageBox.Show("Wystąpił błąd podczas czytania danych z bazy.");
                return;
            }

            // Existing record on the add path: the separation search is rerun with the two date
            // criteria unchecked instead of loading the record here.
            if (!search)
            {
                MessageBox.Show("Wpis o podanej sygnaturze występuje w bazie danych. Wybierz formularz z listy, aby wczytać zapisane dane.");
                sepHeadReportingQuarterCheck.Checked = false;
                sepHeadJudgmentDate.Checked = false;
                sepSearchButton_Click(sepSearchButton, null);
                return;
            }

            ShowSeparationControls();
            ClearSeparationData();

            SepHeadCourtDepartmentSign = courtDepartmentSign;
            SepHeadCaseNumber = caseNumber;
            SepHeadCaseYear = caseYear;
            sepCourtDepartmentNumber.Text = courtDepartmentNumber;
            sepCourtDepartmentSign.Text = courtDepartmentSign;
            sepCaseNumber.Text = caseNumber;
            sepCaseYear.Text = caseYear;

            if (search)
            {
                // Unlike the divorce copy, this one includes CaseType and has no validation date,
                // entry amount, separation fields or action kind, matching the Separation
                // constructor call in SaveSeparation.
                SepReportingYear = separation.ReportingYear;
                SepReportingQuarter = separation.ReportingQuarter;
                SepRegistrationVoivodship = separation.RegistrationVoivodship;
                SepCaseType = separation.CaseType;
                SepJudgmentPassingDate = separation.JudgmentPassingDate;
                SepActionLodgingDate = separation.ActionLodgingDate;
                SepMarriageContractingDate = separation.MarriageContractingDate;
                SepOfficeSignature = separation.OfficeSignature;
                SepMarriageAct = separation.MarriageAct;
                SepActionBroughtBy = separation.ActionBroughtBy;
                SepMarriageBreakdownCulprit = separation.MarriageBreakdownCulprit;
                SepDefendantConsent = separation.DefendantConsent;
                SepMarriageBreakdownReasons = separation.MarriageBreakdownReasons;
                SepChildrenNumber = separation.ChildrenNumber;
                SepChildrenDateOfBirths = separation.ChildrenDateOfBirths;
                SepParentalAuthorityEntrustedTo = separation.ParentalAuthorityEntrustedTo;
                SepAlimonyAmount = separation.AlimonyAmount;
                SepCommonApartment = separation.CommonApartment;
                SepApartmentJudgment = separation.ApartmentJudgment;
                SepManDateOfBirth = separation.ManDateOfBirth;
                SepWomanDateOfBirth = separation.WomanDateOfBirth;
                SepManEducation = separation.ManEducation;
                SepWomanEducation = separation.WomanEducation;
                SepManLabor = separation.ManLabor;
                SepWomanLabor = separation.WomanLabor;
                SepManCountry = separation.ManCountry;
                SepWomanCountry = separation.WomanCountry;
                SepManLocation = separation.ManLocation;
                SepWomanLocation = separation.WomanLocation;
                SepManLocality = separation.ManLocality;
                SepWomanLocality = separation.WomanLocality;
                SepManNationality = separation.ManNationality;
                SepWomanNationality = separation.WomanNationality;

                sepManInsertCourtSymbol.Checked = false;
                sepWomanInsertCourtSymbol.Checked = false;
            }

            groupBox8.Focus();

            splitContainer2.Panel2Collapsed = false;
            sepSaveButton.Visible = true;
            // Marks the record as stored so that SaveSeparation takes the update branch.
            separationSelected = true;
        }

        /// <summary>
        /// Zapisanie danych sprawy o rozwodzie do bazy danych.
        /// </summary>
        private void SaveDivorce()
        {
            // Any exception type caught below aborts the save before the panel is collapsed, so
            // the user can correct the form and save again.
            try
            {
                // Builds the record from the current form properties, the form itself, the user id
                // and the current local time, which DateTime.ToString formats as text in the
                // current culture. Argument exceptions raised while building or writing carry the
                // ParamName used below to focus the faulty control.
                Divorce d = new Divorce(this, Program.UserId, DateTime.Now.ToString(),
                    DivReportingYear,
                    DivReportingQuarter,
                    DivRegistrationVoivodship,
                    DivCourtDepartmentNumber,
                    DivCourtDepartmentSign,
                    DivCaseNumber,
                    DivCaseYear,
                    DivCourt,
                    DivJudgmentPassingDate,
                    DivJudgmentValidationDate,
                    DivActionLodgingDate,
                    DivMarriageContractingDate,
                    DivOfficeSignature,
                    DivMarriageAct,
                    DivEntryAmount,
                    DivSeparationRemained,
                    DivSeparationDecisionDate,
                    DivActionBroughtBy,
                    DivMarriageBreakdownCulprit,
                    DivDefendantConsent,
                    DivActionKind,
                    DivMarriageBreakdownReasons,
                    DivChildrenNumber,
                    DivChildrenDateOfBirths,
                    DivParentalAuthorityEntrustedTo,
                    DivAlimonyAmount,
                    DivCommonApartment,
                    DivApartmentJudgment,
                    DivManDateOfBirth,
                    DivWomanDateOfBirth,
                    DivManEducation,
                    DivWomanEducation,
                    DivManLabor,
                    DivWomanLabor,
                    DivManCountry,
                    DivWomanCountry,
                    DivManLocation,
                    DivWomanLocation,
                    DivManLocality,
                    DivWomanLocality,
                    DivManNationality,
                    DivWomanNationality
                    );

                // Inserts a new row when the form was opened as a blank entry and otherwise
                // updates the loaded one. The flag is set only after InsertDataIntoDb returns, so
                // a failed insert is tried again as an insert.
                if (!divorceSelected)
                {
                    d.InsertDataIntoDb();
                    divorceSelected = true;
                }
                else
                {
                    d.UpdateDataInDb();
                }

                MessageBox.Show("Dane zostały zapisane.");

                // After a successful write the detail panel is collapsed, the add button is
                // disabled and the save button is hidden until another case is opened.
                splitContainer1.Panel2Collapsed = true;
                divAddButton.Enabled = false;
                divSaveButton.Visible = false;
            }
            catch (ArgumentNullException ex)
            {
                // ParamName names the invalid argument; it is used both to build the message and
                // to choose the control that gets focus.
                MessageBox.Show(ErrorMessage(ex.ParamName, ex.Message, CaseType.Divorce, true));
                FocusOnDivControl(ex.ParamName);
            }
            catch (ArgumentOutOfRangeException ex)
            {
                MessageBox.Show(ErrorMessage(ex.ParamName, ex.Message, CaseType.Divorce, false));
                FocusOnDivControl(ex.ParamName);
            }
            catch (RowNotInTableException)
            {
                // Reported when the database holds no record with this signature.
                MessageBox.Show("W bazie danych nie występuje zapis o podanej sygnaturze.");
            }
            catch (DuplicateNameException)
            {
                MessageBox.Show("Zapis o podanej sygnaturze występuje więcej niż 1 raz.");
            }
            catch (MarriageBreakdown.SignatureInPreviousOrNextQuarterException)
            {
                // Raised when the same signature already exists in a neighbouring quarter's data
                // set.
                MessageBox.Show("Sygnatura tej sprawy występuje w jednym ze zbiorów za ubiegły lub następny kwartał.");
            }
            catch (DbException)
            {
                MessageBox.Show("Wystąpił błąd podczas zapisywania danych w bazie. Dane nie zostały zapisane.");
            }
        }

        /// <summary>
        /// Zapisanie danych sprawy o separację do bazy danych.
        /// </summary>
        private void SaveSeparation()
        {
            try
            {
                // Follows the same flow as SaveDivorce but uses the separation properties. The
                // Separation constructor takes CaseType right after the court and none of the
                // divorce-only fields.
                Separation s = new Separation(this, Program.UserId, DateTime.Now.ToString(),
                    SepReportingYear,
                    SepReportingQuarter,
                    SepRegistrationVoivodship,
                    SepCourtDepartmentNumber,
                    SepCourtDepartmentSign,
                    SepCaseNumber,
                    SepCaseYear,
                    SepCourt,
                    SepCaseType,
                    SepJudgmentPassingDate,
                    SepActionLodgingDate,
                    SepMarriageContractingDate,
                    SepOfficeSignature,
                    SepMarriageAct,
                    SepActionBroughtBy,
                    SepMarriageBreakdownCulprit,
                    SepDefendantConsent,
                    SepMarriageBreakdownReasons,
                    SepChildrenNumber,
                    SepChildrenDateOfBirths,
                    SepParentalAuthorityEntrustedTo,
                    SepAlimonyAmount,
                    SepCommonApartment,
                    SepApartmentJudgment,
                    SepManDateOfBirth,
                    SepWomanDateOfBirth,
                    SepManEducation,
                    SepWomanEducation,
                    SepManLabor,
                    SepWomanLabor,
                    SepManCountry,
                    SepWomanCountry,
                    SepManLocation,
                    SepWomanLocation,
                    SepManLocality,
                    SepWomanLocality,
                    SepManNationality,
                    SepWomanNationality
                    );

                // separationSelected comes from ReadSeparation: it is false after a blank entry
                // was opened and true after a stored record was loaded or a first insert
                // succeeded.
                if (!separationSelected)
                {
                    s.InsertDataIntoDb();
                    separationSelected = true;
                }
                else
                {
                    s.UpdateDataInDb();
                }

                MessageBox.Show("Dane zostały zapisane.");

                splitContainer2.Panel2Collapsed = true;
                sepAddButton.Enabled = false;
                sepSaveButton.Visible = false;
            }
            catch (ArgumentNullException ex)
            {
                MessageBox.Show(ErrorMessage(ex.ParamName, ex.Message, CaseType.Separation, true));
                FocusOnSepControl(ex.ParamName);
            }
            catch (ArgumentOutOfRangeException ex)
            {
                MessageBox.Show(ErrorMessage(ex.ParamName, ex.Message, CaseType.Separation, false));
                FocusOnSepControl(ex.ParamName);
            }
            catch (RowNotInTableException)
            {
                MessageBox.Show("W bazie danych nie występuje zapis o podanej sygnaturze.");
            }
            catch (DuplicateNameException)
            {
                MessageBox.Show("Zapis o podanej sygnaturze występuje więcej niż 1 raz.");
            }
            catch (MarriageBreakdown.SignatureInPreviousOrNextQuarterException)
            {
                MessageBox.Show("Sygnatura tej sprawy występuje w jednym ze zbiorów za ubiegły kwartał.");
            }
            catch (DbException)
            {
                MessageBox.Show("Wystąpił błąd podczas zapisywania danych w bazie. Dane nie zostały zapisane.");
            }
        }

        /// <summary>
        /// Posortowanie przyczyn rozpadu małżeństwa alfabetycznie.
        /// </summary>
        /// <param name="reason1">Przyczyna 1</param>
        /// <param name="reason2">Przyczyna 2</param>
        /// <param name="reason3">Przyczyna 3</param>
        /// <returns>Posortowane przyczyny</returns>
        private string SortMarriageBreakdownReasons(char reason1, char reason2, char reason3)
        {
            // Sorts three reason codes with CompareMarriageBreakdownReasons using at most three
            // comparisons. The first test orders reason1 against reason2, and reason3 is then
            // placed before, between or after them. Example: reasons 'N', '2', '0' give
            // Compare('N','2') = 1, then Compare('0','2') = 1 and Compare('0','N') = -1, so the
            // result is "20N".
            if (CompareMarriageBreakdownReasons(reason1, reason2) <= 0)
            {
                if (CompareMarriageBreakdownReasons(reason3, reason1) <= 0)
                {
                    return new string(new char[] { reason3, reason1, reason2 });
                }

                if (CompareMarriageBreakdownReasons(reason3, reason2) <= 0)
                {
                    return new string(new char[] { reason1, reason3, reason2 });
                }

                return new string(new char[] { reason1, reason2, reason3 });
            }

            // Here reason2 sorts before reason1, so reason3 is placed the same way with the roles
            // of the first two swapped.
            if (CompareMarriageBreakdownReasons(reason3, reason2) <= 0)
            {
                return new string(new char[] { reason3, reason2, reason1 });
            }

            if (CompareMarriageBreakdownReasons(reason3, reason1) <= 0)
            {
                return new string(new char[] { reason2, reason3, reason1 });
            }

            return new string(new char[] { reason2, reason1, reason3 });
        }

        /// <summary>
        /// Porównanie dwóch przyczyn rozpadu małżeństwa.
        /// </summary>
        /// <param name="reason1">Przyczyna 1</param>
        /// <param name="reason2">Przyczyna 2</param>
        /// <returns>Wynik porównania</returns>
        private int CompareMarriageBreakdownReasons(char reason1, char reason2)
        {
            // Orders codes so that 'N' comes after everything, '0' comes after every code except
            // 'N', and all other characters follow ordinal char order. A negative result means
            // reason1 goes first. Example: ('0','N') returns -1, and ('3','0') returns -1.
            if (reason1.Equals(reason2))
            {
                return 0;
            }

            // The 'N' checks come before the '0' checks, so comparing 'N' with '0' returns 1.
            if (reason1.Equals('N'))
            {
                return 1;
            }

            if (reason2.Equals('N'))
            {
                return -1;
            }

            if (reason1.Equals('0'))
            {
                return 1;
            }

            if (reason2.Equals('0'))
            {
                return -1;
            }

            return reason1.CompareTo(reason2);
        }

        /// <summary>
        /// Wypełnienie słownika dla pierwszego pola przyznanej władzy rodzicielskiej.
        /// </summary>
        /// <param name="childrenNumber">Liczba małoletnich dzieci</param>
        /// <param name="paet1">Pierwsze pole danych o przyznaniu władzy rodzicielskiej</param>
        private void SelectParentalAuthorityEntrustedTo1(int childrenNumber, ComboBox paet1)
        {
            // Looked up under "wladzaRodzicielska"; the as cast gives null if that entry is not a
            // LocalDictionary.
            LocalDictionary parentalAuthorityDictionary = dbDictionaries["wladzaRodzicielska"] as LocalDictionary;

            // Clearing the items also drops any earlier selection, so the field has to be chosen
            // again after the children count changes.
            paet1.Items.Clear();

            // With no children the field is locked to code '0', taken from the full list.
            if (childrenNumber == 0)
            {
                paet1.Enabled = false;
                paet1.Items.AddRange(parentalAuthorityDictionary.Elements);
                SelectDictionaryElement(paet1, '0');
                return;
            }

            // One child excludes '0' and '4'; any other non-zero count excludes only '0'. Example:
            // childrenNumber 3 offers every code except '0'.
            if (childrenNumber == 1)
            {
                paet1.Items.AddRange(parentalAuthorityDictionary.GetElementsWithoutCharCodes(new char[] { '0', '4' }));
            }
            else
            {
                paet1.Items.AddRange(parentalAuthorityDictionary.GetElementsWithoutCharCodes(new char[] { '0' }));
            }

            paet1.Enabled = true;
        }

        /// <summary>
        /// Wypełnienie słownika dla drugiego pola przyznanej władzy rodzicielskiej.
        /// </summary>
        /// <param name="childrenNumber">Liczba małoletnich dzieci</param>
        /// <param name="paet1">Pierwsze pole danych o przyznaniu władzy rodzicielskiej</param>
        /// <param name="paet2">Drugie pole danych o przyznaniu władzy rodzicielskiej</param>
        private void SelectParentalAuthorityEntrustedTo2(int childrenNumber, ComboBox paet1, ComboBox paet2)
        {
            LocalDictionary parentalAuthorityDictionary = dbDictionaries["wladzaRodzicielska"] as LocalDictionary;

            // Starts disabled and empty; it is enabled only if one of the rules below offers code
            // '5' or '6'.
            paet2.Enabled = false;
            paet2.Items.Clear();

            // Without a first choice only '0' is offered.
            if (paet1.SelectedIndex >= 0)
            {
                char paet1CharCode = ((LocalDictionary.DictionaryElement)paet1.SelectedItem).CharCode;
                // Code '5' needs at least two children with first code '1', '2' or '3', or at
                // least three children with first code '4'.
                if ((childrenNumber >= 2 && (paet1CharCode.Equals('1') || paet1CharCode.Equals('2') || paet1CharCode.Equals('3'))) ||
                    (childrenNumber >= 3 && paet1CharCode.Equals('4')))
                {
                    paet2.Items.Add(parentalAuthorityDictionary.GetElementOfCharCode('5'));
                    paet2.Enabled = true;
                }

                // Code '6' follows the same rule and also allows first code '5' with at least two
                // children. Example: two children with first code '4' match neither rule, so the
                // field stays disabled on '0'; three children with first code '1' offer '5', '6'
                // and '0'.
                if ((childrenNumber >= 2 && (paet1CharCode.Equals('1') || paet1CharCode.Equals('2') || paet1CharCode.Equals('3') || paet1CharCode.Equals('5'))) ||
                    (childrenNumber >= 3 && paet1CharCode.Equals('4')))
                {
                    paet2.Items.Add(parentalAuthorityDictionary.GetElementOfCharCode('6'));
                    paet2.Enabled = true;
                }
            }

            // '0' is appended in every case, after any '5' or '6'.
            paet2.Items.Add(parentalAuthorityDictionary.GetElementOfCharCode('0'));

            // When the field is locked, '0' is selected so that it still holds a value.
            if (!paet2.Enabled)
            {
                SelectDictionaryElement(paet2, '0');
            }
        }

        /// <summary>
        /// Wypełnienie słownika dla trzeciego pola przyznanej władzy rodzicielskiej.
        /// </summary>
        /// <param name="childrenNumber">Liczba małoletnich dzieci</param>
        /// <param name="paet1">Pierwsze pole danych o przyznaniu władzy rodzicielskiej</param>
        /// <param name="paet2">Drugie pole danych o przyznaniu władzy rodzicielskiej</param>
        /// <param name="paet3">Trzecie pole danych o przyznaniu władzy rodzicielskiej</param>
        private void SelectParentalAuthorityEntrustedTo3(int childrenNumber, ComboBox paet1, ComboBox paet2, ComboBox paet3)
        {
            LocalDictionary parentalAuthorityDictionary = dbDictionaries["wladzaRodzicielska"] as LocalDictionary;

            // Rebuilt from scratch like the second field; it is enabled only when code '6' can be
            // offered.
            paet3.Enabled = false;
            paet3.Items.Clear();

            if (paet1.SelectedIndex >= 0 && paet2.SelectedIndex >= 0)
            {
                char paet1CharCode = ((LocalDictionary.DictionaryElement)paet1.SelectedItem).CharCode;
                char paet2CharCode = ((LocalDictionary.DictionaryElement)paet2.SelectedItem).CharCode;
                // '6' needs second code '5' together with either at least three children and first
                // code '1', '2' or '3', or at least four children and first code '4'. Example:
                // three children with '2' then '5' offer '6' and '0'; three children with '4' then
                // '5' offer only '0'.
                if ((childrenNumber >= 3 && ((paet1CharCode.Equals('1') || paet1CharCode.Equals('2') || paet1CharCode.Equals('3')) && paet2CharCode.Equals('5'))) ||
                    (childrenNumber >= 4 && (paet1CharCode.Equals('4') && paet2CharCode.Equals('5'))))
                {
                    paet3.Items.Add(parentalAuthorityDictionary.GetElementOfCharCode('6'));
                    paet3.Enabled = true;
                }
            }

            paet3.Items.Add(parentalAuthorityDictionary.GetElementOfCharCode('0'));

            if (!paet3.Enabled)
            {
                SelectDictionaryElement(paet3, '0');
            }
        }

        /// <summary>
        /// Włączenie przycisku rozwodowego DodajButton, jeśli w kontrolkach podano niezbędne do wyszukania informacje.
        /// </summary>
        /// <param name="sender">Obiekt wysyłający zdarzenie</param>
        /// <param name="e">Zdarzenie</param>
        private void EnableDivAddButton(object sender, EventArgs e)
        {
            // Enabled only when the case year and number texts are non-empty and a department sign
            // is set. Each call recomputes this from the current controls, so the handler can
            // serve several change events.
            divAddButton.Enabled = !string.IsNullOrEmpty(divHeadCaseYear.Text) &&
                                    !string.IsNullOrEmpty(divHeadCaseNumber.Text) &&
                                    DivHeadCourtDepartmentSign != null;
            return;
        }

        /// <summary>
        /// Włączenie przycisku separacyjnego DodajButton, jeśli w kontrolkach podano niezbędne do wyszukania informacje.
        /// </summary>
        /// <param name="sender">Obiekt wysyłający zdarzenie</param>
        /// <param name="e">Zdarzenie</param>
        private void EnableSepAddButton(object sender, EventArgs e)
        {
            // Applies the same rule to the separation header fields.
            sepAddButton.Enabled = !string.IsNullOrEmpty(sepHeadCaseYear.Text) &&
                                    !string.IsNullOrEmpty(sepHeadCaseNumber.Text) &&
                                    SepHeadCourtDepartmentSign != null;
            return;
        }

        /// <summary>
        /// Wczytanie załadowanie słowników i sprawdzenie czy do każdego kodu wartości słownikowej został przypisany opis,
        /// a także wypełnienie kontrolek ciągu dostępu dla poszczególnych zakładek.
        /// </summary>
        /// <param name="sender">Obiekt wysyłający zdarzenie</param>
        /// <param name="e">Zdarzenie</param>
        private void Form1_Load(object sender, EventArgs e)
        {
            // Messages shared by the catch blocks below; each handled failure shows one of them
            // and then exits the application.
            string closeAppMessage = "Aplikacja zostanie zamknięta.";
            string readCfgErrorMessage = "Wystąpił błąd podczas czytania ustawień konfiguracyjnych." + Environment.NewLine + closeAppMessage;
            string readDbCfgErrorMessage = "Wystąpił błąd podczas czytania ustawień konfiguracyjnych z bazy danych." + Environment.NewLine + closeAppMessage;

            try
            {
                // Order matters: both dictionary sets are read before CheckDictionaries checks
                // them and before the three tab pages are initialised.
                dictionaries = GetDictionaries();
                dbDictionaries = GetDbDictionaries();
                CheckDictionaries();
                InitDivorceTabPage();
                InitSeparationTabPage();
                InitReportTabPage();
            }
            catch (NullReferenceException)
            {
                // NullReferenceException and ArgumentException from any step are both reported as
                // a failure to read the configuration; exceptions of other types are not caught
                // here.
                MessageBox.Show(readCfgErrorMessage);
                Application.Exit();
            }
            catch (ArgumentException)
            {
                MessageBox.Show(readCfgErrorMessage);
                Application.Exit();
            }
            catch (ConfigurationErrorsException ex)
            {
                MessageBox.Show(ex.Message + Environment.NewLine + closeAppMessage);
                Application.Exit();
            }
            catch (DbException)
            {
                // Database failures get the database-configuration message.
                MessageBox.Show(readDbCfgErrorMessage);
                Application.Exit();
            }
        }

        /// <summary>
        /// Ustawienie w listach wszystkich zdefiniowanych dla aktualnego na stronie województwa powiatów.
        /// </summary>
        /// <param name="sender">Obiekt wysyłający zdarzenie</param>
        /// <param name="e">Zdarzenie</param>
        private void Voivodship_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Ignores senders that are not combo boxes; the dependent poviat box is found through
            // the sender's Tag.
            if (!(sender is ComboBox))
            {
                return;
            }

            ComboBox voivodship = sender as ComboBox;
            if (!(voivodship.Tag is ComboBox))
            {
                return;
            }

            ComboBox poviat = voivodship.Tag as ComboBox;
            // The poviat box is reset first, so after a new voivodship, or no selection at all, it
            // keeps no entries of the previous one. Setting SelectedIndex to -1 from a selected
            // entry raises that box's own SelectedIndexChanged.
            poviat.SelectedIndex = -1;
            poviat.Items.Clear();
            poviat.Text = string.Empty;

            if (!(voivodship.SelectedItem is Voivodship))
            {
                return;
            }

            DivorceAndSeparationInputForm.Location.Voivodship v = voivodship.SelectedItem as DivorceAndSeparationInputForm.Location.Voivodship;
            // Poviats are loaded only for a Code above zero; otherwise the list stays empty. A
            // read failure shows a message and also leaves the list empty.
            if (v.Code > 0)
            {
                try
                {
                    poviat.Items.AddRange(DivorceAndSeparationInputForm.Location.Poviat.GetPoviats(v));
                }
                catch (DbException)
                {
                    MessageBox.Show("Wystąpił błąd podczas czytania danych z bazy. Nie można odświeżyć listy powiatów dla wybranego województwa.");
                }
            }
        }

        /// <summary>
        /// Ustawienie w listach wszystkich zdefiniowanych dla aktualnego na stronie powiatu gmin.
        /// </summary>
        /// <param name="sender">Obiekt wysyłający zdarzenie</param>
        /// <param name="e">Zdarzenie</param>
        private void Poviat_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Uses the same pattern one level down: the poviat box's Tag holds the commune box,
            // which is emptied and then refilled for a poviat whose Code is above zero.
            if (!(sender is ComboBox))
            {
                return;
            }

            ComboBox poviat = sender as ComboBox;
            if (!(poviat.Tag is ComboBox))
            {
                return;
            }

            ComboBox commune = poviat.Tag as ComboBox;
            commune.SelectedIndex = -1;
            commune.Items.Clear();
            commune.Text = string.Empty;

            if (!(poviat.SelectedItem is Poviat))
            {
                return;
            }

            DivorceAndSeparationInputForm.Location.Poviat p = poviat.SelectedItem as DivorceAndSeparationInputForm.Location.Poviat;
            if (p.Code > 0)
            {
                try
                {
                    commune.Items.AddRange(DivorceAndSeparationInputForm.Location.Commune.GetCommunes(p));
                }
                catch (DbException)
                {
                    MessageBox.Show("Wystąpił błąd podczas czytania danych z bazy. Nie można odświeżyć listy gmin dla wybranego powiatu.");
                }
            }
        }

        /// <summary>
        /// Ustawienie w listach wszystkich zdefiniowanych dla aktualnej na stronie gminy miejscowości.
        /// </summary>
        /// <param name="sender">Obiekt wysyłający zdarzenie</param>
        /// <param name="e">Zdarzenie</param>
        private void Commune_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Uses the same pattern for communes and localities, with one extra step at the end.
            if (!(sender is ComboBox))
            {
                return;
            }

            ComboBox commune = sender as ComboBox;
            if (!(commune.Tag is ComboBox))
            {
                return;
            }

            ComboBox locality = commune.Tag as ComboBox;
            locality.SelectedIndex = -1;
            locality.Items.Clear();
            locality.Text = string.Empty;

             if (!(commune.SelectedItem is Commune))
            {
                return;
            }

            DivorceAndSeparationInputForm.Location.Commune c = commune.SelectedItem as DivorceAndSeparationInputForm.Location.Commune;
            if (c.Code > 0)
            {
                try
                {
                    locality.Items.AddRange(DivorceAndSeparationInputForm.Location.Locality.GetLocalities(c));
                }
                catch (DbException)
                {
                    MessageBox.Show("Wystąpił błąd podczas czytania danych z bazy. Nie można odświeżyć listy miejscowości dla wybranej gminy.");
                }
            }

            // A single locality is selected automatically. This check also runs when nothing was
            // loaded, but the count is then zero.
            if (locality.Items.Count == 1)
            {
                locality.SelectedIndex = 0;
            }
        }

        /// <summary>
        /// Włączenie polskich odpowiedników i ustawienie ich na domyślne wartości w przypadku zmiany pola kraju.
        /// </summary>
        /// <param name="sender">Obiekt wysyłający zdarzenie</param>
        /// <param name="e">Zdarzenie</param>
        private void Country_SelectedIndexChanged(object sender, EventArgs e)
        {
            // The Tag must hold at least two controls: [0] is enabled only for the local country,
            // and [1] is a combo box that is cleared when another country is chosen.
            if (!(sender is ComboBox))
            {
                return;
            }

            ComboBox country = sender as ComboBox;
            if (!(country.Tag is Control[]) || (country.Tag as Control[]).Length < 2)
            {
                return;
            }

            Control local = (country.Tag as Control[])[0];
            // With no Country selected, for example after SelectedIndex is set to -1, the enabled
            // state is left unchanged.
            if (!(country.SelectedItem is DivorceAndSeparationInputForm.Location.Country))
            {
                return;
            }

            DivorceAndSeparationInputForm.Location.Country c = country.SelectedItem as DivorceAndSeparationInputForm.Location.Country;
            // Compares symbols with the Country.Local entry rather than comparing the objects
            // themselves.
            if (c.Symbol.Equals(DivorceAndSeparationInputForm.Location.Country.Local.Symbol))
            {
                local.Enabled = true;
                return;
            }

            // For any other country [0] is disabled. If [0] carries a CheckBox in its Tag and [1]
            // is a combo box, the check box is unchecked and [1] loses its selection.
            local.Enabled = false;
            if (((Control[]) country.Tag)[1] is ComboBox &&
                local.Tag is CheckBox)
            {
                (local.Tag as CheckBox).Checked = false;
                (((Control[]) country.Tag)[1] as ComboBox).SelectedIndex = -1;
            }
        }

        /// <summary>
        /// Włączenie niezbędnych do wypełnienia danych o ilości małoletnich dzieci.
        /// </summary>
        /// <param name="sender">Obiekt wysyłający zdarzenie</param>
        /// <param name="e">Zdarzenie</param>
        private void ChildrenNumber_ValueChanged(object sender, EventArgs e)
        {
            // Ignores senders that are not NumericUpDown controls.
            if (!(sender is NumericUpDown))
            {
                return;
            }

            NumericUpDown c = sender as NumericUpDown;
            // The Tag is an object array with at least three entries: [0] the per-child controls,
            // [1] the first parental-authority combo box, [2] the alimony amount box. Entries [1]
            // and [2] are type-checked one at a time, so a wrong type stops processing at that
            // point.
            if (!(c.Tag is object[]) || (c.Tag as object[]).Length < 3 ||
                !((c.Tag as object[])[0] is Control[]))
            {
                return;
            }

            Control[] d = (c.Tag as object[])[0] as Control[];
            // The decimal value is cast to int, which drops any fraction.
            int value = (int)c.Value;
            // Control i is enabled when more than i children are entered. Example: value 2 with
            // four controls enables [0] and [1] and disables [2] and [3].
            for (int i = 0; i < d.Length; i++)
            {
                d[i].Enabled = value > i;
            }

            if (!((c.Tag as object[])[1] is ComboBox))
            {
                return;
            }

            ComboBox childrenNumberParentalAuthorityEntrustedTo1 = (c.Tag as object[])[1] as ComboBox;
            SelectParentalAuthorityEntrustedTo1(value, childrenNumberParentalAuthorityEntrustedTo1);

            // The first field was just refilled and has lost its selection, so the matching
            // divorce or separation handler is called directly to refresh the fields that depend
            // on it. A combo box that is neither of the two gets no such call.
            if (childrenNumberParentalAuthorityEntrustedTo1.Equals(divParentalAuthorityEntrustedTo1))
            {
                divParentalAuthorityEntrustedTo1_SelectedIndexChanged(divParentalAuthorityEntrustedTo1, null);
            }
            else if (childrenNumberParentalAuthorityEntrustedTo1.Equals(sepParentalAuthorityEntrustedTo1))
            {
                sepParentalAuthorityEntrustedTo1_SelectedIndexChanged(sepParentalAuthorityEntrustedTo1, null);
            }

            if (!((c.Tag as object[])[2] is NumericUpDown))
            {
                return;
            }

            NumericUpDown childrenNumberAlimonyAmount = (c.Tag as object[])[2] as NumericUpDown;
            // No children means no alimony, so the amount is zeroed and locked. Any other count
            // only unlocks the box and keeps the current amount.
            if (c.Value == 0)
            {
                childrenNumberAlimonyAmount.Value = 0;
                childrenNumberAlimonyAmount.Enabled = false;
            }
            else
            {
                childrenNumberAlimonyAmount.Enabled = true;
            }
        }
    }
}
