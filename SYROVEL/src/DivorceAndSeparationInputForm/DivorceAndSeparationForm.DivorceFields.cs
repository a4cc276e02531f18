/*
 * Binds the divorce and separation tabs of the court statistics form to plain values that other
 * code reads and writes. The constructor prepares four marriage-breakdown grids, builds the label
 * and control collections, stores the court context and hooks the case-header fields to the
 * add-button checks. Each Div and Sep property then converts between a control and a value.
 * Getters mostly throw ArgumentNullException when a required choice is empty, and object-typed
 * getters return DBNull.Value when their control or panel is disabled. Setters select dictionary
 * entries or decode composite codes back into the controls, so a value read out can usually be
 * written back.
 */
using DivorceAndSeparationInputForm.Classes;
using DivorceAndSeparationInputForm.Classes.LocalDictionary;
using DivorceAndSeparationInputForm.Location;
using DivorceAndSeparationInputForm.Output;
using System;
using System.Linq;
using System.Windows.Forms;

namespace DivorceAndSeparationInputForm
{
    public partial class DivorceAndSeparationForm : Form
    {
        #region Constructors

        /// <summary>
        /// Builds the form for one court. The court, its locality, its registration voivodship code
        /// and its department number and signs are kept in fields for the properties below.
        /// enableAdminPanel controls whether the data administration menu is usable.
        /// </summary>
        public DivorceAndSeparationForm(Court court, string courtLocality, int registrationVoivodshipCode, string courtDepartmentNumber, string divorceCourtDepartmentSign, string separationCourtDepartmentSign, bool enableAdminPanel)
        {
            // Must run first, because every later statement touches controls that the designer
            // code creates here.
            InitializeComponent();

            administracjaDanymiToolStripMenuItem.Enabled = enableAdminPanel;

            // Each of the four grids is prepared for its own case type: divorce, separation, and
            // their send variants.
            InitMarriageBreakdownDGV(divorceDGV, CaseTypeWithSend.Divorce);
            InitMarriageBreakdownDGV(separationDGV, CaseTypeWithSend.Separation);
            InitMarriageBreakdownDGV(divorceSendDGV, CaseTypeWithSend.DivorceSend);
            InitMarriageBreakdownDGV(separationSendDGV, CaseTypeWithSend.SeparationSend);

            // Built after the grids are set up. The results are stored in fields so later code can
            // reuse the same label and control sets for both tabs.
            controlLabels = ControlLabels();
            divControlLabels = DivControlLabels();
            sepControlLabels = SepControlLabels();
            divControls = DivControls();
            sepControls = SepControls();

            // Window title is the product name, then "(wersja: " with the product version and ")",
            // then three spaces and the court name.
            this.Text = Application.ProductName + " (wersja: " + Application.ProductVersion + ")   " + court.Name;

            this.court = court;
            this.courtLocality = courtLocality;
            this.registrationVoivodshipCode = registrationVoivodshipCode;
            this.courtDepartmentNumber = courtDepartmentNumber;
            this.divorceCourtDepartmentSign = divorceCourtDepartmentSign;
            this.separationCourtDepartmentSign = separationCourtDepartmentSign;

            // Any edit to a head case number, head case year or head department sign re-runs the
            // matching add-button check. There are three triggers for the divorce tab and three
            // for the separation tab.
            divHeadCaseNumber.TextChanged += EnableDivAddButton;
            divHeadCaseYear.TextChanged += EnableDivAddButton;
            divHeadCourtDepartmentSign.SelectedIndexChanged += EnableDivAddButton;
            sepHeadCaseNumber.TextChanged += EnableSepAddButton;
            sepHeadCaseYear.TextChanged += EnableSepAddButton;
            sepHeadCourtDepartmentSign.SelectedIndexChanged += EnableSepAddButton;
        }
        #endregion
        #region Getters And Setters


        /// <summary>
        /// Reporting year is held as text. Convert.ToInt32 throws FormatException on empty or
        /// non-numeric text and OverflowException on out-of-range digits.
        /// </summary>
        int DivReportingYear 
        { 
            get
            {
                return Convert.ToInt32(divReportingYear.Text);
            }
            set
            {
                divReportingYear.Text = value.ToString();
            }
        }

        /// <summary>
        /// The control value is decimal, and the cast drops any fraction.
        /// </summary>
        int DivReportingQuarter
        {
            get { return (int)divReportingQuarter.Value; }
            set { divReportingQuarter.Value = value; }
        }

        /// <summary>
        /// The numeric voivodship code lives in the label's Tag and the readable name in its Text.
        /// For example, setting "14" stores int 14 in Tag, and the getter returns "14" again.
        /// Reading before anything was set fails, because Tag is still null.
        /// </summary>
        string DivRegistrationVoivodship
        {
            get { return divRegistrationVoivodship.Tag.ToString(); }
            set {
                int enteredCode = Convert.ToInt32(value);
                divRegistrationVoivodship.Tag = enteredCode;
                divRegistrationVoivodship.Text = Voivodship.GetVoivodship(enteredCode).ToString();
                }
        }

        /// <summary>
        /// Required field: empty text throws instead of returning an empty string.
        /// </summary>
        string DivCourtDepartmentNumber
        {
            get { if (string.IsNullOrEmpty(divCourtDepartmentNumber.Text)) throw new ArgumentNullException("courtDepartmentNumber");
                return divCourtDepartmentNumber.Text; }
        }

        string DivHeadCourtDepartmentNumber
        {
            get
            {
                if (string.IsNullOrEmpty(divHeadCourtDepartmentNumber.Text)) 
                    throw new ArgumentNullException("courtDepartmentNumber");
                return divHeadCourtDepartmentNumber.Text;
            }
        }

        /// <summary>
        /// Same rule as the department number: an empty sign throws ArgumentNullException.
        /// </summary>
        string DivCourtDepartmentSign
        {
            get { if (string.IsNullOrEmpty(divCourtDepartmentSign.Text)) throw new ArgumentNullException("courtDepartmentSign");
                return divCourtDepartmentSign.Text; }
        }

        /// <summary>
        /// The head sign is optional. Index 0 and no selection (-1) both count as "not chosen" and
        /// return null, so the first list entry acts as a blank placeholder.
        /// </summary>
        string DivHeadCourtDepartmentSign
        {
            get {
                if (divHeadCourtDepartmentSign.SelectedIndex <= 0)
                    return null; 
                return (divHeadCourtDepartmentSign.SelectedItem as DictionaryElement).Code; }
            set { SelectDictionaryElement(divHeadCourtDepartmentSign, value); }
        }

        /// <summary>
        /// Required case number, returned exactly as typed.
        /// </summary>
        string DivCaseNumber
        {
            get { if (string.IsNullOrEmpty(divCaseNumber.Text)) throw new ArgumentNullException("caseNumber");
                return divCaseNumber.Text; }
        }

        /// <summary>
        /// Optional head case number. Empty text gives null. Otherwise the numeric value is
        /// formatted by the RangeDictionary that must already sit in the control's Tag.
        /// </summary>
        string DivHeadCaseNumber
        {
            get
            {
                    if (String.IsNullOrEmpty(divHeadCaseNumber.Text))
                        return null;
                return (divHeadCaseNumber.Tag as RangeDictionary).FormatValue((int)(divHeadCaseNumber.Value)); }
            // Text is assigned first so non-numeric input still shows. Only a value that parses as
            // int also moves the numeric Value.
            set { 
                divHeadCaseNumber.Text = value;
                int a;
                if (int.TryParse(value, out a))
                    divHeadCaseNumber.Value = a;
                }
        }

        string DivCaseYear
        {
            get { if (string.IsNullOrEmpty(divCaseYear.Text)) throw new ArgumentNullException("caseYear");
                return divCaseYear.Text; }
        }

        /// <summary>
        /// Mirrors DivHeadCaseNumber: null when empty, otherwise formatted through the
        /// RangeDictionary held in Tag.
        /// </summary>
        string DivHeadCaseYear
        {
            get {
                 if (String.IsNullOrEmpty(divHeadCaseYear.Text))
                    return null;
                return (divHeadCaseYear.Tag as RangeDictionary).FormatValue((int)(divHeadCaseYear.Value)); }
            set {
                divHeadCaseYear.Text = value;
                int a;
                if (int.TryParse(value, out a))
                    divHeadCaseYear.Value = a;
                }
        }

        /// <summary>
        /// The court symbol comes from the court given to the constructor, not from any control.
        /// The location getters cut its first seven characters.
        /// </summary>
        string DivCourt
        {
            get
            {
                return court.Symbol;
            }
        }

        DateTime DivJudgmentPassingDate
        {
            get { return divJudgmentPassingDate.Value; }
            set { divJudgmentPassingDate.Value = value; }
        }

        DateTime DivJudgmentValidationDate
        {
            get { return divJudgmentValidationDate.Value; }
            set { divJudgmentValidationDate.Value = value; }
        }

        DateTime DivActionLodgingDate
        {
            get { return divActionLodgingDate.Value; }
            set { divActionLodgingDate.Value = value; }
        }

        DateTime DivMarriageContractingDate
        {
            get { return divMarriageContractingDate.Value; }
            set { divMarriageContractingDate.Value = value; }
        }

        /// <summary>
        /// Returns DBNull.Value when the office panel is disabled. Otherwise it needs a chosen
        /// office plus a filled marriage act number and year, and returns the office symbol.
        /// </summary>
        object DivOfficeSignature
        {
            get {
                    if (!divOfficePanel.Enabled)
                        return DBNull.Value;

                    if (divOfficeLocality.SelectedItem == null) throw new ArgumentNullException("officeLocality");
                    if (divMarriageActYear.Text.Length == 0 || divMarriageActNumber.Text.Length == 0) throw new ArgumentNullException("officeLocality");
                return (divOfficeLocality.SelectedItem as OfficeOfMarriages).Symbol; }
            set {
                // An empty or null symbol only ticks the office checkbox and leaves the office
                // selections untouched.
                if (value == null || String.IsNullOrEmpty(value.ToString()))
                {
                    divOfficeEnabled.Checked = true;
                    return;
                }

                divOfficeEnabled.Checked = false;
                // The voivodship is selected before the locality list is searched, so the search
                // runs over whatever items that list holds after the voivodship change. If no
                // symbol matches, the previous locality selection stays.
                OfficeOfMarriages office = OfficeOfMarriages.GetOffice(value.ToString());
                divOfficeVoivodship.SelectedItem = Voivodship.GetVoivodship(office.Voivodship.Code);
                for (int i = 0; i < divOfficeLocality.Items.Count; i++)
                    if ((divOfficeLocality.Items[i] as OfficeOfMarriages).Symbol.Equals(value.ToString()))
                    {
                        divOfficeLocality.SelectedIndex = i;
                        break;
                    }
            }
        }

        /// <summary>
        /// The getter returns the raw combined text. The number and year boxes are filled only
        /// through the setter.
        /// </summary>
        string DivMarriageAct
        {
            get { return divMarriageAct.Text; }
            set
            {
                divMarriageAct.Text = value;
                // Splits "number/year". For example, "123/2010" puts "123" in the number box and
                // "2010" in the year box. Text after a second slash is ignored, and "123/" gives
                // an empty year.
                if(divMarriageAct.Text.Length > 0 && divMarriageAct.Text.Contains("/"))
                {
                    string marriageActNumber = divMarriageAct.Text.Split('/')[0];
                    string marriageActYear = divMarriageAct.Text.Split('/')[1];
                    divMarriageActNumber.Text = marriageActNumber;
                    divMarriageActYear.Text = marriageActYear;
                }
            }
        }

        int DivEntryAmount
        {
            get { return (int)divEntryAmount.Value; }
            set { divEntryAmount.Value = value; }
        }

        /// <summary>
        /// The dictionary fields below share one pattern. The getter requires a selection and
        /// returns the entry's one-character code, and the setter selects the entry that has that
        /// code.
        /// </summary>
        char DivSeparationRemained
        {
            get { if (divSeparationRemained.SelectedItem == null) throw new ArgumentNullException("separationRemained");
                return (divSeparationRemained.SelectedItem as DictionaryElement).CharCode; }
            set { SelectDictionaryElement(divSeparationRemained, value); }
        }

        /// <summary>
        /// DBNull.Value stands for "no separation decision" and is encoded by disabling the picker.
        /// </summary>
        object DivSeparationDecisionDate
        {
            get
            {
                    if (!divSeparationDecisionDate.Enabled)
                        return DBNull.Value;
                return divSeparationDecisionDate.Value;
            }
            set
            {
                // A null or empty value disables the picker and resets it to the current date. The
                // getter then returns DBNull.Value, so the absent date survives a write-then-read.
                if (value == null || String.IsNullOrEmpty(value.ToString()))
                {
                    divSeparationDecisionDate.Value = DateTime.Now;
                    divSeparationDecisionDate.Enabled = false;
                    return;
                }
                // Any other value must be convertible by Convert.ToDateTime. The picker is
                // re-enabled so the getter returns the date.
                divSeparationDecisionDate.Value = Convert.ToDateTime(value);
                divSeparationDecisionDate.Enabled = true;
            }
        }

        char DivActionBroughtBy
        {
            get { if (divActionBroughtBy.SelectedItem == null) throw new ArgumentNullException("actionBroughtBy");
                return (divActionBroughtBy.SelectedItem as DictionaryElement).CharCode; }
            set { SelectDictionaryElement(divActionBroughtBy, value); }
        }

        char DivMarriageBreakdownCulprit
        {
            get { if (divMarriageBreakdownCulprit.SelectedItem == null) throw new ArgumentNullException("marriageBreakdownCulprit");
                return (divMarriageBreakdownCulprit.SelectedItem as DictionaryElement).CharCode; }
            set { SelectDictionaryElement(divMarriageBreakdownCulprit, value); }
        }

        char DivDefendantConsent
        {
            get { if (divDefendantConsent.SelectedItem == null) throw new ArgumentNullException("defendantConsent");
                return (divDefendantConsent.SelectedItem as DictionaryElement).CharCode; }
            set { SelectDictionaryElement(divDefendantConsent, value); }
        }

        char DivActionKind
        {
            get { if (divActionKind.SelectedItem == null) throw new ArgumentNullException("actionKind");
                return (divActionKind.SelectedItem as DictionaryElement).CharCode; }
            set { SelectDictionaryElement(divActionKind, value); }
        }

        /// <summary>
        /// Reason 1 is required. Reasons 2 and 3 default to 'N'.
        /// </summary>
        string DivMarriageBreakdownReasons
        {
            get { 
                    if (divMarriageBreakdownReason1.SelectedItem == null) 
                        throw new ArgumentNullException("marriageBreakdownReasons");
                    // Reading this property changes the form: an empty second or third reason box
                    // is set to 'N' on screen before the codes are collected.
                    if (divMarriageBreakdownReason2.SelectedItem == null) 
                        SelectDictionaryElement(divMarriageBreakdownReason2, 'N');
                    if (divMarriageBreakdownReason3.SelectedItem == null) 
                        SelectDictionaryElement(divMarriageBreakdownReason3, 'N');
                
                    char[] reasons = new char[] {
                        (divMarriageBreakdownReason1.SelectedItem as DictionaryElement).CharCode,
                        (divMarriageBreakdownReason2.SelectedItem as DictionaryElement).CharCode,
                        (divMarriageBreakdownReason3.SelectedItem as DictionaryElement).CharCode,
                        };

                    // At least one real reason is required. For example, 'N','N','N' throws
                    // ArgumentOutOfRangeException, while 'A','N','N' passes.
                    if (reasons[0].Equals('N') && reasons[1].Equals('N') && reasons[2].Equals('N'))
                        throw new ArgumentOutOfRangeException("marriageBreakdownReasons");
                    
                    // The three codes are reordered by SortMarriageBreakdownReasons before being
                    // returned, so the result need not match the on-screen order of the boxes.
                    return SortMarriageBreakdownReasons(reasons[0], reasons[1], reasons[2]);
            }

            set
            {
                // The value must be exactly three characters, one per reason box in order. Each
                // one is selected without the 'N' check the getter applies.
                if (value == null || value.Length != 3) throw new ArgumentException();
                SelectDictionaryElement(divMarriageBreakdownReason1, value[0]);
                SelectDictionaryElement(divMarriageBreakdownReason2, value[1]);
                SelectDictionaryElement(divMarriageBreakdownReason3, value[2]);
            }
        }

        int DivChildrenNumber
        {
            get { return (int)divChildrenNumber.Value; }
            set { divChildrenNumber.Value = value; }
        }

        /// <summary>
        /// Always returns eight slots, one per child picker in order. A disabled picker yields
        /// DBNull.Value, and an enabled one yields its date.
        /// </summary>
        object[] DivChildrenDateOfBirths
        {
            get
            {

                DateTimePicker[] children = new DateTimePicker[] { divChild1DateOfBirth, divChild2DateOfBirth, divChild3DateOfBirth,
                    divChild4DateOfBirth, divChild5DateOfBirth, divChild6DateOfBirth, divChild7DateOfBirth, divChild8DateOfBirth };

                object[] dates = new object[children.Length];

                for (int i = 0; i < children.Length; i++)
                {
                    if (!children[i].Enabled)
                        dates[i] = DBNull.Value;
                    else
                        dates[i] = children[i].Value;
                }

                return dates;
            }

            set
            {
                // The setter needs exactly eight entries, matching the eight pickers.
                if (value == null || value.Length != 8)
                    throw new ArgumentException();

                DateTimePicker[] children = new DateTimePicker[] { divChild1DateOfBirth, divChild2DateOfBirth, divChild3DateOfBirth,
                    divChild4DateOfBirth, divChild5DateOfBirth, divChild6DateOfBirth, divChild7DateOfBirth, divChild8DateOfBirth };

                for (int i = 0; i < children.Length; i++)
                    if (value[i] == null || value[i].Equals(DBNull.Value))
                    {
                        children[i].Value = DateTime.Now;
                        children[i].Enabled = false;
                    }
                    else
                    {
                        children[i].Value = Convert.ToDateTime(value[i]);
                        children[i].Enabled = true;
                    }
            }
        }

        /// <summary>
        /// The three entrustment choices are joined into a three-character code in box order. For
        /// example, selections with codes 'M','K','N' give "MKN". All three boxes must be chosen,
        /// or ArgumentNullException is thrown.
        /// </summary>
        string DivParentalAuthorityEntrustedTo
        {
            get
            {
                if (divParentalAuthorityEntrustedTo1.SelectedItem == null || divParentalAuthorityEntrustedTo2.SelectedItem == null || divParentalAuthorityEntrustedTo3.SelectedItem == null)
                    throw new ArgumentNullException("parentalAuthorityEntrustedTo");
                return new string(new char[3] { (divParentalAuthorityEntrustedTo1.SelectedItem as DictionaryElement).CharCode,
                    (divParentalAuthorityEntrustedTo2.SelectedItem as DictionaryElement).CharCode,
                    (divParentalAuthorityEntrustedTo3.SelectedItem as DictionaryElement).CharCode });
            }

            set
            {
                // The value must be three characters. Each character selects the entry in the box
                // at the same position.
                if (value == null || value.Length != 3) throw new ArgumentException();
                SelectDictionaryElement(divParentalAuthorityEntrustedTo1, value[0]);
                SelectDictionaryElement(divParentalAuthorityEntrustedTo2, value[1]);
                SelectDictionaryElement(divParentalAuthorityEntrustedTo3, value[2]);
            }
        }

        int DivAlimonyAmount
        {
            get { return (int)divAlimonyAmount.Value; }
            set { divAlimonyAmount.Value = value; }
        }

        char DivCommonApartment
        {
            get { if (divCommonApartment.SelectedItem == null) throw new ArgumentNullException("commonApartment");
                return (divCommonApartment.SelectedItem as DictionaryElement).CharCode; }
            set { SelectDictionaryElement(divCommonApartment, value); }
        }

        char DivApartmentJudgment
        {
            get { if (divApartmentJudgment.SelectedItem == null) throw new ArgumentNullException("apartmentJudgment");
                return (divApartmentJudgment.SelectedItem as DictionaryElement).CharCode; }
            set { SelectDictionaryElement(divApartmentJudgment, value); }
        }

        DateTime DivManDateOfBirth
        {
            get { return divManDateOfBirth.Value; }
            set { divManDateOfBirth.Value = value; }
        }

        DateTime DivWomanDateOfBirth
        {
            get { return divWomanDateOfBirth.Value; }
            set { divWomanDateOfBirth.Value = value; }
        }

        char DivManEducation
        {
            get { if (divManEducation.SelectedItem == null) throw new ArgumentNullException("manEducation");
                return (divManEducation.SelectedItem as DictionaryElement).CharCode; }
            set { SelectDictionaryElement(divManEducation, value); }
        }

        char DivWomanEducation
        {
            get { if (divWomanEducation.SelectedItem == null) throw new ArgumentNullException("womanEducation");
                return (divWomanEducation.SelectedItem as DictionaryElement).CharCode; }
            set { SelectDictionaryElement(divWomanEducation, value); }
        }

        /// <summary>
        /// Two-character code: labor status first, income source second. Each part must be chosen.
        /// </summary>
        string DivManLabor
        {
            get
            {
                if (divManLaborStatus.SelectedItem == null) 
                    throw new ArgumentNullException("manLaborStatus");
                if (divManIncomeSource.SelectedItem == null) 
                    throw new ArgumentNullException("manIncomeSource");
                return new string(new char[2] { (divManLaborStatus.SelectedItem as DictionaryElement).CharCode,
                    (divManIncomeSource.SelectedItem as DictionaryElement).CharCode });
            }

            set
            {
                // The value must be exactly two characters, split back into status and income
                // source.
                if (value == null || value.Length != 2) throw new ArgumentException();
                SelectDictionaryElement(divManLaborStatus, value[0]);
                SelectDictionaryElement(divManIncomeSource, value[1]);
            }
        }

        /// <summary>
        /// Same two-character status-plus-income layout as the man's labor code.
        /// </summary>
        string DivWomanLabor
        {
            get {
                if (divWomanLaborStatus.SelectedItem == null) 
                    throw new ArgumentNullException("womanLaborStatus");
                if (divWomanIncomeSource.SelectedItem == null) 
                    throw new ArgumentNullException("womanIncomeSource");
                return new string(new char[2] { (divWomanLaborStatus.SelectedItem as DictionaryElement).CharCode, 
                    (divWomanIncomeSource.SelectedItem as DictionaryElement).CharCode }); }

            set
            {
                if (value == null || value.Length != 2) 
                    throw new ArgumentException();
                SelectDictionaryElement(divWomanLaborStatus, value[0]);
                SelectDictionaryElement(divWomanIncomeSource, value[1]);
            }
        }

        /// <summary>
        /// Country is returned by symbol. The setter looks up the Country entry of country type for
        /// that symbol and selects it.
        /// </summary>
        string DivManCountry
        {
            get { if (divManCountry.SelectedItem == null) throw new ArgumentNullException("manCountry");
                return (divManCountry.SelectedItem as Country).Symbol; }
            set { divManCountry.SelectedItem = Country.GetCountry(value, Country.CountryType.Country); }
        }

        string DivWomanCountry
        {
            get { if (divWomanCountry.SelectedItem == null) throw new ArgumentNullException("womanCountry");
                return (divWomanCountry.SelectedItem as Country).Symbol; }
            set { divWomanCountry.SelectedItem = Country.GetCountry(value, Country.CountryType.Country); }
        }

        /// <summary>
        /// Returns DBNull.Value when the location group is disabled. When the court-symbol box is
        /// ticked, it returns the first seven characters of the court symbol instead of the
        /// selected place.
        /// </summary>
        object DivManLocation
        {
            get
            {
                if (!divManLocation.Enabled)
                    return DBNull.Value;
                    if (divManInsertCourtSymbol.Checked) 
                        return DivCourt.Substring(0, 7);
        
                    if (divManVoivodship.SelectedItem == null) throw new ArgumentNullException("manVoivodship");
                    if (divManPoviat.SelectedItem == null) throw new ArgumentNullException("manPoviat");
                    if (divManCommune.SelectedItem == null) throw new ArgumentNullException("manCommune");
                // Builds a seven-digit code: voivodship two digits, poviat two, commune two,
                // commune type one. For example, codes 14, 65, 1 and type 1 give "1465011".
                return string.Format("{0:00}{1:00}{2:00}{3:0}", (divManVoivodship.SelectedItem as Voivodship).Code,
                    (divManPoviat.SelectedItem as Poviat).Code, (divManCommune.SelectedItem as Commune).Code,
                    (divManCommune.SelectedItem as Commune).Type);
            }

            set
            {
                // An empty value only clears the voivodship selection. The poviat and commune
                // boxes are not touched here.
                if (value == null || String.IsNullOrEmpty(value.ToString()))
                {
                    divManVoivodship.SelectedIndex = -1;
                    return;
                }

                string code = Convert.ToString(value);
                // Only a seven-character code is accepted. It is split as positions 0-1, 2-3, 4-5
                // and 6, so "1465011" resolves voivodship 14, poviat 65 in it, then commune 1 of
                // type 1 in that poviat.
                if (code.Length != 7) throw new ArgumentException();

                Voivodship voivodship = Voivodship.GetVoivodship(Convert.ToInt32(code.Substring(0, 2)));
                Poviat poviat = Poviat.GetPoviat(voivodship, Convert.ToInt32(code.Substring(2, 2)));
                Commune commune = Commune.GetCommune(poviat, Convert.ToInt32(code.Substring(4, 2)), Convert.ToInt32(code.Substring(6, 1)));
                // Selected from the top down so that each lower list is set after its parent.
                divManVoivodship.SelectedItem = voivodship;
                divManPoviat.SelectedItem = poviat;
                divManCommune.SelectedItem = commune;
            }
        }

        /// <summary>
        /// Mirrors the man's location code: DBNull.Value when disabled, the court symbol prefix
        /// when ticked, otherwise the same seven-digit code.
        /// </summary>
        object DivWomanLocation
        {
            get
            {
                if (!divWomanLocation.Enabled)
                    return DBNull.Value;
                    if (divWomanInsertCourtSymbol.Checked) 
                        return DivCourt.Substring(0, 7);
        
                    if (divWomanVoivodship.SelectedItem == null) throw new ArgumentNullException("womanVoivodship");
                    if (divWomanPoviat.SelectedItem == null) throw new ArgumentNullException("womanPoviat");
                    if (divWomanCommune.SelectedItem == null) throw new ArgumentNullException("womanCommune");
                return string.Format("{0:00}{1:00}{2:00}{3:0}", (divWomanVoivodship.SelectedItem as Voivodship).Code,
                    (divWomanPoviat.SelectedItem as Poviat).Code, (divWomanCommune.SelectedItem as Commune).Code,
                    (divWomanCommune.SelectedItem as Commune).Type);
            }

            set
            {
                if (value == null || String.IsNullOrEmpty(value.ToString()))
                {
                    divWomanVoivodship.SelectedIndex = -1;
                    return;
                }

                string code = Convert.ToString(value);
                // The same seven-character layout as the man's location setter, resolved from
                // voivodship down to commune.
                if (code.Length != 7) throw new ArgumentException();

                Voivodship voivodship = Voivodship.GetVoivodship(Convert.ToInt32(code.Substring(0, 2)));
                Poviat poviat = Poviat.GetPoviat(voivodship, Convert.ToInt32(code.Substring(2, 2)));
                Commune commune = Commune.GetCommune(poviat, Convert.ToInt32(code.Substring(4, 2)), Convert.ToInt32(code.Substring(6, 1)));
                divWomanVoivodship.SelectedItem = voivodship;
                divWomanPoviat.SelectedItem = poviat;
                divWomanCommune.SelectedItem = commune;
            }
        }

        /// <summary>
        /// Uses the location group's Enabled state, not the locality box's own. When the
        /// court-symbol box is ticked, it returns the court locality passed to the constructor.
        /// </summary>
        object DivManLocality
        {
            get
            {
                if (! divManLocation.Enabled)
                    return DBNull.Value;
                    if (divManInsertCourtSymbol.Checked) 
                        return courtLocality;
        
                    if (divManLocality.SelectedItem == null) 
                        throw new ArgumentNullException("manLocality");
                // The locality code is returned as its string form.
                return (divManLocality.SelectedItem as Locality).Code.ToString();
            }

            set
            {
                if(value == null || String.IsNullOrEmpty(value.ToString()))
                {
                    divManLocality.SelectedIndex = -1;
                    return;
                }
                // The lookup uses the commune currently selected, so DivManLocation has to be
                // written before this property or the locality is searched under the wrong
                // commune.
                divManLocality.SelectedItem = Locality.GetLocality(divManCommune.SelectedItem as Commune, 
                    Convert.ToInt32(value));
            }
        }

        /// <summary>
        /// Mirrors the man's locality: DBNull.Value when the location group is disabled, the court
        /// locality when ticked, otherwise the selected code.
        /// </summary>
        object DivWomanLocality
        {
            get
            {
                if (! divWomanLocation.Enabled)
                    return DBNull.Value;
                    if (divWomanInsertCourtSymbol.Checked) 
                        return courtLocality;
        
                    if (divWomanLocality.SelectedItem == null) 
                        throw new ArgumentNullException("womanLocality");
                return (divWomanLocality.SelectedItem as Locality).Code.ToString();
            }

            set
            {
                if (value == null || string.IsNullOrEmpty(value.ToString()))
                {
                    divWomanLocality.SelectedIndex = -1;
                    return;
                }
                // Depends on DivWomanLocation having been written first, since the selected
                // commune scopes the lookup.
                divWomanLocality.SelectedItem = Locality.GetLocality(divWomanCommune.SelectedItem as Commune, 
                    Convert.ToInt32(value));
            }
        }

        /// <summary>
        /// The local country is exchanged for "NNN" on the way out, so other nationalities keep
        /// their own symbol and the local one reads as "NNN".
        /// </summary>
        string DivManNationality
        {
            get { if (divManNationality.SelectedItem == null) throw new ArgumentNullException("manNationality");
                string symbol = (divManNationality.SelectedItem as Country).Symbol;
                if (symbol.Equals(Country.Local.Symbol)) return "NNN";
                return symbol; 
            }

            // The reverse mapping: "NNN" is turned back into the local country's symbol before
            // lookup. A null value throws here, because Equals is called on it.
            set { if (value.Equals("NNN")) value = Country.Local.Symbol;
                divManNationality.SelectedItem = Country.GetCountry(value, Country.CountryType.Nationality); 
            }
        }

        /// <summary>
        /// Same "NNN" exchange for the local country as the man's nationality, in both directions.
        /// </summary>
        string DivWomanNationality
        {
            get { if (divWomanNationality.SelectedItem == null) throw new ArgumentNullException("womanNationality");
                string symbol = (divWomanNationality.SelectedItem as Country).Symbol;
                if (symbol.Equals(Country.Local.Symbol)) return "NNN";
                return symbol; }
            set { if (value.Equals("NNN")) value = Country.Local.Symbol;
                divWomanNationality.SelectedItem = Country.GetCountry(value, Country.CountryType.Nationality); }
        }
        #endregion


        /// <summary>
        /// The separation properties below mirror the divorce ones field for field and read the
        /// sep-prefixed controls. Here empty or non-numeric text throws on read.
        /// </summary>
        int SepReportingYear
        {
            get
            {
                return Convert.ToInt32(sepReportingYear.Text);
            }
            set
            {
                sepReportingYear.Text = value.ToString();
            }
        }

        int SepReportingQuarter
        {
            get { return (int)sepReportingQuarter.Value; }
            set { sepReportingQuarter.Value = value; }
        }

        /// <summary>
        /// The voivodship code sits in Tag as an int and the name in Text, exactly as in the
        /// divorce version.
        /// </summary>
        string SepRegistrationVoivodship
        {
            get { return sepRegistrationVoivodship.Tag.ToString(); }
            set {
                int enteredCode = Convert.ToInt32(value);
                sepRegistrationVoivodship.Tag = enteredCode;
                sepRegistrationVoivodship.Text = Voivodship.GetVoivodship(enteredCode).ToString();
                }
        }

        /// <summary>
        /// Required department number: empty text throws ArgumentNullException.
        /// </summary>
        string SepCourtDepartmentNumber
        {
            get { if (string.IsNullOrEmpty(sepCourtDepartmentNumber.Text)) throw new ArgumentNullException("courtDepartmentNumber");
                return sepCourtDepartmentNumber.Text; }
        }

        string SepHeadCourtDepartmentNumber
        {
            get
            {
                if (string.IsNullOrEmpty(sepHeadCourtDepartmentNumber.Text))
                    throw new ArgumentNullException("courtDepartmentNumber");
                return sepHeadCourtDepartmentNumber.Text;
            }
        }

        /// <summary>
        /// Required department sign, read as plain text from its own control rather than from a
        /// list.
        /// </summary>
        string SepCourtDepartmentSign
        {
            get { if (string.IsNullOrEmpty(sepCourtDepartmentSign.Text)) throw new ArgumentNullException("courtDepartmentSign");
                return sepCourtDepartmentSign.Text; }
        }

        /// <summary>
        /// Index 0 or no selection both mean "no head sign" and return null, since the first entry
        /// is a placeholder.
        /// </summary>
        string SepHeadCourtDepartmentSign
        {
            get
            {
                if (sepHeadCourtDepartmentSign.SelectedIndex <= 0)
                    return null;
                return (sepHeadCourtDepartmentSign.SelectedItem as DictionaryElement).Code;
            }
            set { SelectDictionaryElement(sepHeadCourtDepartmentSign, value); }
        }

        /// <summary>
        /// Required separation case number, returned as typed.
        /// </summary>
        string SepCaseNumber
        {
            get { if (string.IsNullOrEmpty(sepCaseNumber.Text)) throw new ArgumentNullException("caseNumber");
                return sepCaseNumber.Text; }
        }

        /// <summary>
        /// Null when empty. Otherwise the number is formatted through the RangeDictionary kept in
        /// the control's Tag.
        /// </summary>
        string SepHeadCaseNumber
        {
            get {
                if (String.IsNullOrEmpty(sepHeadCaseNumber.Text))
                    return null;
                return (sepHeadCaseNumber.Tag as RangeDictionary).FormatValue((int)(sepHeadCaseNumber.Value)); }
            // Text is always taken, and the numeric Value moves only when the string parses as an
            // int.
            set {
                sepHeadCaseNumber.Text = value;
                int a;
                if (int.TryParse(value, out a))
                    sepHeadCaseNumber.Value = a;
                }
        }

        /// <summary>
        /// Required separation case year, returned as typed.
        /// </summary>
        string SepCaseYear
        {
            get { if (string.IsNullOrEmpty(sepCaseYear.Text)) throw new ArgumentNullException("caseYear");
                return sepCaseYear.Text; }
        }

        /// <summary>
        /// Optional head year: null when empty, otherwise formatted by the RangeDictionary in Tag.
        /// </summary>
        string SepHeadCaseYear
        {
            get {
                if (String.IsNullOrEmpty(sepHeadCaseYear.Text))
                    return null;
                return (sepHeadCaseYear.Tag as RangeDictionary).FormatValue((int)(sepHeadCaseYear.Value)); }
            // As with the head case number, unparsable text is shown but leaves Value unchanged.
            set {
                sepHeadCaseYear.Text = value;
                int a;
                if (int.TryParse(value, out a))
                    sepHeadCaseYear.Value = a;
                }
        }
    }
}
