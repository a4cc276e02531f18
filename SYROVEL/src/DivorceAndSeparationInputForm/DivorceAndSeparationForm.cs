/*
 * Holds the controls of a Windows Forms window with three tab pages: two nearly mirrored input
 * sets prefixed div and sep, and a header set prefixed rep that covers case signature, judgment
 * date and reporting period. It also keeps untyped Hashtable lookups that tie controls to labels
 * and list items, the court settings, a pair of tab flags and two report tables, none of which are
 * given values here. Dispose releases the component container first and then hands off to the base
 * Form.
 */
using System.Collections;
using System.Data.Sql;
using System.Windows.Forms;
using SYROVEL;
using SYROVEL.DAL;
using SYROVEL.BLL;
using System.Xml.XPath;
using System.Xml.Xsl;
using System.ComponentModel;
using System.Collections.Generic;
using FormatNumericUpDown;
using System.Xml.Serialization;
using SYROVEL.DataSet;

namespace DivorceAndSeparationInputForm
{
    public partial class DivorceAndSeparationForm : Form
    {
        #region Kontrolki

        /// <summary>
        /// Container that Dispose releases. It stays null unless something assigns it, which is why
        /// Dispose checks it before use.
        /// </summary>
        private System.ComponentModel.IContainer components;
        /// <summary>
        /// A TabControl shows one page at a time. The div, sep and rep control sets below are
        /// separate fields, so filling in one set changes nothing in the others.
        /// </summary>
        private System.Windows.Forms.TabControl tabControl1;
        private System.Windows.Forms.TabPage tabPage1;
        private System.Windows.Forms.TabPage tabPage2;
        private System.Windows.Forms.GroupBox groupBox1;
        private System.Windows.Forms.GroupBox groupBox2;
        /// <summary>
        /// The div-prefixed controls here and the sep-prefixed controls from groupBox7 on mostly
        /// pair up by suffix, for example divMarriageContractingDate and
        /// sepMarriageContractingDate, so a change to one usually needs the same change to its
        /// twin. The pairing is not complete. divJudgmentValidationDate, divSeparationRemained,
        /// divSeparationDecisionDate, divEntryAmount and divActionKind have no sep twin, and
        /// sepCaseType has no div twin.
        /// </summary>
        private System.Windows.Forms.Label divJudgmentPassingDateLabel;
        private System.Windows.Forms.DateTimePicker divJudgmentPassingDate;
        private System.Windows.Forms.Label divMarriageContractingDateLabel;
        private System.Windows.Forms.Label divActionLodgingDateLabel;
        private System.Windows.Forms.Label divJudgmentValidationDateLabel;
        private System.Windows.Forms.DateTimePicker divMarriageContractingDate;
        private System.Windows.Forms.DateTimePicker divActionLodgingDate;
        private System.Windows.Forms.DateTimePicker divJudgmentValidationDate;
        private System.Windows.Forms.ComboBox divSeparationRemained;
        private System.Windows.Forms.Label divEntryAmountLabel;
        /// <summary>
        /// NumericUpDown.Value is a decimal clamped between Minimum and Maximum, so reading it into
        /// an int field needs an explicit cast.
        /// </summary>
        private System.Windows.Forms.NumericUpDown divEntryAmount;
        private System.Windows.Forms.Label divSeparationRemainedLabel;
        private System.Windows.Forms.Label divSeparationDecisionDateLabel;
        private System.Windows.Forms.DateTimePicker divSeparationDecisionDate;
        private System.Windows.Forms.ComboBox divActionBroughtBy;
        private System.Windows.Forms.Label divActionBroughtByLabel;
        private System.Windows.Forms.ComboBox divMarriageBreakdownCulprit;
        private System.Windows.Forms.Label divMarriageBreakdownCulpritLabel;
        private System.Windows.Forms.ComboBox divDefendantConsent;
        private System.Windows.Forms.Label divDefendantConsentLabel;
        private System.Windows.Forms.ComboBox divActionKind;
        private System.Windows.Forms.Label divActionKindLabel;
        /// <summary>
        /// Breakdown reasons take exactly three combo boxes, Reason1 here and Reason2 and Reason3
        /// further down, as separate fields with no array. Code that walks the reasons has to name
        /// all three.
        /// </summary>
        private System.Windows.Forms.ComboBox divMarriageBreakdownReason1;
        private System.Windows.Forms.Label divMarriageBreakdownReasonsLabel;
        private System.Windows.Forms.GroupBox groupBox3;
        /// <summary>
        /// Children's birth dates use eight fixed pickers, Child1 to Child8, next to the
        /// divChildrenNumber counter. There is no collection, so per-child logic addresses each
        /// picker by name, and nothing in these declarations ties the counter's Maximum to eight.
        /// </summary>
        private System.Windows.Forms.DateTimePicker divChild1DateOfBirth;
        private System.Windows.Forms.Label divChildrenNumberLabel;
        private System.Windows.Forms.NumericUpDown divChildrenNumber;
        private System.Windows.Forms.Label divChild8DateOfBirthLabel;
        private System.Windows.Forms.DateTimePicker divChild8DateOfBirth;
        private System.Windows.Forms.Label divChild7DateOfBirthLabel;
        private System.Windows.Forms.DateTimePicker divChild7DateOfBirth;
        private System.Windows.Forms.Label divChild6DateOfBirthLabel;
        private System.Windows.Forms.DateTimePicker divChild6DateOfBirth;
        private System.Windows.Forms.Label divChild5DateOfBirthLabel;
        private System.Windows.Forms.DateTimePicker divChild5DateOfBirth;
        private System.Windows.Forms.Label divChild4DateOfBirthLabel;
        private System.Windows.Forms.DateTimePicker divChild4DateOfBirth;
        private System.Windows.Forms.Label divChild3DateOfBirthLabel;
        private System.Windows.Forms.DateTimePicker divChild3DateOfBirth;
        private System.Windows.Forms.Label divChild2DateOfBirthLabel;
        private System.Windows.Forms.DateTimePicker divChild2DateOfBirth;
        private System.Windows.Forms.Label divChild1DateOfBirthLabel;
        /// <summary>
        /// Parental authority follows the same fixed pattern of three combo boxes, numbered 1 to 3,
        /// with the other two declared further down.
        /// </summary>
        private System.Windows.Forms.ComboBox divParentalAuthorityEntrustedTo1;
        private System.Windows.Forms.Label divParentalAuthorityEntrustedToLabel;
        private System.Windows.Forms.NumericUpDown divAlimonyAmount;
        private System.Windows.Forms.Label divAlimonyAmountLabel;
        private System.Windows.Forms.Label divCommonApartmentLabel;
        private System.Windows.Forms.ComboBox divCommonApartment;
        private System.Windows.Forms.ComboBox divApartmentJudgment;
        private System.Windows.Forms.Label divApartmentJudgmentLabel;
        private System.Windows.Forms.GroupBox groupBox4;
        private System.Windows.Forms.Label divReportingQuarterLabel;
        private System.Windows.Forms.Label divReportingYearLabel;
        private System.Windows.Forms.Label divRegistrationVoivodshipLabel;
        /// <summary>
        /// Here the reporting quarter is a NumericUpDown, read through its decimal Value. The head
        /// quarter fields for div, sep and rep are ComboBoxes, read through SelectedItem or Text,
        /// so the same quarter comes out as different types depending on which control is read.
        /// </summary>
        private System.Windows.Forms.NumericUpDown divReportingQuarter;
        private System.Windows.Forms.ComboBox divMarriageBreakdownReason3;
        private System.Windows.Forms.ComboBox divMarriageBreakdownReason2;
        private System.Windows.Forms.ComboBox divParentalAuthorityEntrustedTo3;
        private System.Windows.Forms.ComboBox divParentalAuthorityEntrustedTo2;
        private System.Windows.Forms.Label divNationalityLabel;
        private System.Windows.Forms.Label divLocationLabel;
        private System.Windows.Forms.Label divLaborStatusLabel;
        private System.Windows.Forms.GroupBox groupBox5;
        private System.Windows.Forms.ComboBox divManNationality;
        /// <summary>
        /// The Location members are Panels, not value controls, so they hold no entered value of
        /// their own.
        /// </summary>
        private System.Windows.Forms.Panel divManLocation;
        private System.Windows.Forms.ComboBox divManCommune;
        private System.Windows.Forms.ComboBox divManVoivodship;
        private System.Windows.Forms.ComboBox divManLocality;
        private System.Windows.Forms.ComboBox divManPoviat;
        private System.Windows.Forms.ComboBox divManIncomeSource;
        private System.Windows.Forms.ComboBox divManLaborStatus;
        private System.Windows.Forms.ComboBox divManEducation;
        private System.Windows.Forms.DateTimePicker divManDateOfBirth;
        private System.Windows.Forms.Label divEducationLabel;
        private System.Windows.Forms.Label divDateOfBirthLabel;
        private System.Windows.Forms.GroupBox groupBox6;
        private System.Windows.Forms.ComboBox divWomanNationality;
        private System.Windows.Forms.Panel divWomanLocation;
        private System.Windows.Forms.ComboBox divWomanCommune;
        private System.Windows.Forms.ComboBox divWomanVoivodship;
        private System.Windows.Forms.ComboBox divWomanLocality;
        private System.Windows.Forms.ComboBox divWomanPoviat;
        private System.Windows.Forms.ComboBox divWomanIncomeSource;
        private System.Windows.Forms.ComboBox divWomanLaborStatus;
        private System.Windows.Forms.ComboBox divWomanEducation;
        private System.Windows.Forms.DateTimePicker divWomanDateOfBirth;
        /// <summary>
        /// Country combo boxes exist for each person on both tabs: divMan, divWoman, sepMan and
        /// sepWoman.
        /// </summary>
        private System.Windows.Forms.ComboBox divManCountry;
        private System.Windows.Forms.ComboBox divWomanCountry;
        private System.Windows.Forms.GroupBox groupBox7;
        private System.Windows.Forms.ComboBox sepMarriageBreakdownReason3;
        private System.Windows.Forms.ComboBox sepMarriageBreakdownReason2;
        private System.Windows.Forms.Label sepMarriageBreakdownReasonsLabel;
        private System.Windows.Forms.ComboBox sepMarriageBreakdownReason1;
        private System.Windows.Forms.Label sepDefendantConsentLabel;
        private System.Windows.Forms.ComboBox sepDefendantConsent;
        private System.Windows.Forms.Label sepMarriageBreakdownCulpritLabel;
        private System.Windows.Forms.ComboBox sepMarriageBreakdownCulprit;
        private System.Windows.Forms.Label sepActionBroughtByLabel;
        private System.Windows.Forms.ComboBox sepActionBroughtBy;
        private System.Windows.Forms.Label sepMarriageContractingDateLabel;
        private System.Windows.Forms.Label sepActionLodgingDateLabel;
        private System.Windows.Forms.DateTimePicker sepMarriageContractingDate;
        private System.Windows.Forms.DateTimePicker sepActionLodgingDate;
        private System.Windows.Forms.Label sepJudgmentPassingDateLabel;
        private System.Windows.Forms.DateTimePicker sepJudgmentPassingDate;
        private System.Windows.Forms.GroupBox groupBox8;
        private System.Windows.Forms.NumericUpDown sepReportingQuarter;
        private System.Windows.Forms.Label sepRegistrationVoivodshipLabel;
        private System.Windows.Forms.Label sepReportingQuarterLabel;
        private System.Windows.Forms.Label sepReportingYearLabel;
        private System.Windows.Forms.GroupBox groupBox10;
        private System.Windows.Forms.GroupBox groupBox11;
        private System.Windows.Forms.ComboBox sepWomanCountry;
        private System.Windows.Forms.ComboBox sepWomanNationality;
        private System.Windows.Forms.Panel sepWomanLocation;
        private System.Windows.Forms.ComboBox sepWomanCommune;
        private System.Windows.Forms.ComboBox sepWomanVoivodship;
        private System.Windows.Forms.ComboBox sepWomanLocality;
        private System.Windows.Forms.ComboBox sepWomanPoviat;
        private System.Windows.Forms.ComboBox sepWomanIncomeSource;
        private System.Windows.Forms.ComboBox sepWomanLaborStatus;
        private System.Windows.Forms.ComboBox sepWomanEducation;
        private System.Windows.Forms.DateTimePicker sepWomanDateOfBirth;
        private System.Windows.Forms.Label sepNationalityLabel;
        private System.Windows.Forms.Label sepLocationLabel;
        private System.Windows.Forms.Label sepLaborStatusLabel;
        private System.Windows.Forms.GroupBox groupBox9;
        private System.Windows.Forms.ComboBox sepManCountry;
        private System.Windows.Forms.ComboBox sepManNationality;
        private System.Windows.Forms.Panel sepManLocation;
        private System.Windows.Forms.ComboBox sepManCommune;
        private System.Windows.Forms.ComboBox sepManVoivodship;
        private System.Windows.Forms.ComboBox sepManLocality;
        private System.Windows.Forms.ComboBox sepManPoviat;
        private System.Windows.Forms.ComboBox sepManIncomeSource;
        private System.Windows.Forms.ComboBox sepManLaborStatus;
        private System.Windows.Forms.ComboBox sepManEducation;
        private System.Windows.Forms.DateTimePicker sepManDateOfBirth;
        private System.Windows.Forms.Label sepEducationLabel;
        private System.Windows.Forms.Label sepDateOfBirthLabel;
        private System.Windows.Forms.GroupBox groupBox12;
        private System.Windows.Forms.ComboBox sepParentalAuthorityEntrustedTo3;
        private System.Windows.Forms.ComboBox sepParentalAuthorityEntrustedTo2;
        private System.Windows.Forms.Label sepApartmentJudgmentLabel;
        private System.Windows.Forms.ComboBox sepApartmentJudgment;
        private System.Windows.Forms.Label sepCommonApartmentLabel;
        private System.Windows.Forms.ComboBox sepCommonApartment;
        private System.Windows.Forms.Label sepAlimonyAmountLabel;
        private System.Windows.Forms.NumericUpDown sepAlimonyAmount;
        private System.Windows.Forms.Label sepParentalAuthorityEntrustedToLabel;
        private System.Windows.Forms.ComboBox sepParentalAuthorityEntrustedTo1;
        private System.Windows.Forms.Label sepChild8DateOfBirthLabel;
        private System.Windows.Forms.DateTimePicker sepChild8DateOfBirth;
        private System.Windows.Forms.Label sepChild7DateOfBirthLabel;
        private System.Windows.Forms.DateTimePicker sepChild7DateOfBirth;
        private System.Windows.Forms.Label sepChild6DateOfBirthLabel;
        private System.Windows.Forms.DateTimePicker sepChild6DateOfBirth;
        private System.Windows.Forms.Label sepChild5DateOfBirthLabel;
        private System.Windows.Forms.DateTimePicker sepChild5DateOfBirth;
        private System.Windows.Forms.Label sepChild4DateOfBirthLabel;
        private System.Windows.Forms.DateTimePicker sepChild4DateOfBirth;
        private System.Windows.Forms.Label sepChild3DateOfBirthLabel;
        private System.Windows.Forms.DateTimePicker sepChild3DateOfBirth;
        private System.Windows.Forms.Label sepChild2DateOfBirthLabel;
        private System.Windows.Forms.DateTimePicker sepChild2DateOfBirth;
        private System.Windows.Forms.Label sepChild1DateOfBirthLabel;
        private System.Windows.Forms.DateTimePicker sepChild1DateOfBirth;
        private System.Windows.Forms.Label sepChildrenNumberLabel;
        private System.Windows.Forms.NumericUpDown sepChildrenNumber;
        private System.Windows.Forms.Label sepCaseTypeLabel;
        private System.Windows.Forms.ComboBox sepCaseType;
        private System.Windows.Forms.Label sepIncomeSourceLabel;
        private System.Windows.Forms.Label divIncomeSourceLabel;
        private System.Windows.Forms.Label divCountryLabel;
        private System.Windows.Forms.Label divLocalityLabel;
        private System.Windows.Forms.Label divCommuneLabel;
        private System.Windows.Forms.Label divPoviatLabel;
        private System.Windows.Forms.Label divVoivodshipLabel;
        private System.Windows.Forms.Label sepLocalityLabel;
        private System.Windows.Forms.Label sepCommuneLabel;
        private System.Windows.Forms.Label sepPoviatLabel;
        private System.Windows.Forms.Label sepVoivodshipLabel;
        private System.Windows.Forms.Label sepCountryLabel;
        /// <summary>
        /// There is one InsertCourtSymbol check box per person per tab, four in all. Their
        /// declaration order differs from the man then woman order used elsewhere, but field order
        /// has no effect on behaviour.
        /// </summary>
        private System.Windows.Forms.CheckBox sepManInsertCourtSymbol;
        private System.Windows.Forms.CheckBox divWomanInsertCourtSymbol;
        private System.Windows.Forms.CheckBox divManInsertCourtSymbol;
        private System.Windows.Forms.CheckBox sepWomanInsertCourtSymbol;
        private System.Windows.Forms.TabPage tabPage3;
        /// <summary>
        /// The body's court department number and sign are plain TextBoxes. The head counterparts
        /// differ: the head number is a TextBox, but the head sign is a ComboBox, so the two signs
        /// are read through different properties.
        /// </summary>
        private System.Windows.Forms.TextBox divCourtDepartmentNumber;
        private System.Windows.Forms.TextBox divCourtDepartmentSign;
        private System.Windows.Forms.SplitContainer splitContainer1;
        private System.Windows.Forms.SplitContainer splitContainer2;
        private System.Windows.Forms.SplitContainer splitContainer3;
        private System.Windows.Forms.Label divCaseSignatureLabel;
        private System.Windows.Forms.TextBox divCaseYear;
        /// <summary>
        /// The case number here is a TextBox holding any text. The head case number is a
        /// NumericUpDown with a decimal Value, so comparing the two needs a conversion, and parsing
        /// empty or non-numeric text fails.
        /// </summary>
        private System.Windows.Forms.TextBox divCaseNumber;
        private System.Windows.Forms.Label sepCaseSignatureLabel;
        private System.Windows.Forms.TextBox sepCaseYear;
        private System.Windows.Forms.TextBox sepCaseNumber;
        private System.Windows.Forms.TextBox sepCourtDepartmentSign;
        private System.Windows.Forms.TextBox sepCourtDepartmentNumber;
        private System.Windows.Forms.Label divHeadCaseYearLabel;
        private System.Windows.Forms.Label divHeadCaseNumberLabel;
        private System.Windows.Forms.Label divHeadCourtDepartmentSignLabel;
        private System.Windows.Forms.Label divHeadCourtDepartmentNumberLabel;
        private System.Windows.Forms.Label sepHeadCaseYearLabel;
        private System.Windows.Forms.Label sepHeadCaseNumberLabel;
        private System.Windows.Forms.Label sepHeadCourtDepartmentSignLabel;
        private System.Windows.Forms.Label sepHeadCourtDepartmentNumberLabel;
        /// <summary>
        /// The rep-prefixed header controls repeat the div and sep head controls (case year,
        /// number, department sign and number, judgment date, reporting quarter group) and add
        /// repHeadCaseType, which only sep shares through sepCaseType.
        /// </summary>
        private System.Windows.Forms.Label repHeadCaseYearLabel;
        private System.Windows.Forms.Label repHeadCaseNumberLabel;
        private System.Windows.Forms.Label repHeadCourtDepartmentSignLabel;
        private System.Windows.Forms.Label repHeadCourtDepartmentNumberLabel;
        private System.Windows.Forms.Label repHeadCaseTypeLabel;
        private System.Windows.Forms.ComboBox repHeadCaseType;
        /// <summary>
        /// Each input tab has its own Save, Search and Add buttons, all separate Button instances,
        /// so anything attached to the div buttons does not apply to the sep ones.
        /// </summary>
        private System.Windows.Forms.Button divSaveButton;
        private System.Windows.Forms.Button divSearchButton;
        private System.Windows.Forms.Button divAddButton;
        private System.Windows.Forms.ToolTip toolTip1;
        private System.Windows.Forms.Button sepSaveButton;
        private System.Windows.Forms.Button sepSearchButton;
        private System.Windows.Forms.Button sepAddButton;
        private System.Windows.Forms.ComboBox divOfficeVoivodship;
        private System.Windows.Forms.ComboBox divOfficeLocality;
        private System.Windows.Forms.CheckBox divOfficeEnabled;
        private System.Windows.Forms.TextBox divMarriageAct;
        private System.Windows.Forms.Panel divOfficePanel;
        private System.Windows.Forms.Panel sepOfficePanel;
        private System.Windows.Forms.ComboBox sepOfficeVoivodship;
        private System.Windows.Forms.ComboBox sepOfficeLocality;
        private System.Windows.Forms.TextBox sepMarriageAct;
        private System.Windows.Forms.CheckBox sepOfficeEnabled;
        private System.Windows.Forms.Label divOfficeLabel;
        private System.Windows.Forms.Label divMarriageActLabel;
        private System.Windows.Forms.Label divOfficeLocalityLabel;
        private System.Windows.Forms.Label divOfficeVoivodshipLabel;
        private System.Windows.Forms.Label sepMarriageActLabel;
        private System.Windows.Forms.Label sepOfficeLocalityLabel;
        private System.Windows.Forms.Label sepOfficeVoivodshipLabel;
        private System.Windows.Forms.Label sepOfficeLabel;
        private System.Windows.Forms.Button repGenerateButton;
        /// <summary>
        /// The reporting period is made of a Panel, a CheckBox, a ComboBox for the quarter and a
        /// NumericUpDown for the year, and the div and sep heads repeat this group. The quarter is
        /// a list choice while the year is a decimal Value.
        /// </summary>
        private System.Windows.Forms.DateTimePicker repHeadJudgmentDate;
        private System.Windows.Forms.Label repHeadJudgmentDateLabel;
        private System.Windows.Forms.Panel repHeadReportingQuarterPanel;
        private System.Windows.Forms.NumericUpDown repHeadReportingYear;
        private System.Windows.Forms.CheckBox repHeadReportingQuarterCheck;
        private System.Windows.Forms.ComboBox repHeadReportingQuarter;
        private System.Windows.Forms.Label repHeadReportingQuarterLabel;
        private System.Windows.Forms.Panel panel1;
        private System.Windows.Forms.Panel panel2;
        private System.Windows.Forms.NumericUpDown divHeadCaseNumber;
        private System.Windows.Forms.NumericUpDown sepHeadCaseNumber;
        private System.Windows.Forms.NumericUpDown repHeadCaseNumber;
        private System.Windows.Forms.MenuStrip menuStrip1;
        /// <summary>
        /// The menu items have Polish names. uruchomWysyłkęToolStripMenuItem and
        /// uruchomWysyłkęToolStripMenuItem1 are two distinct objects whose names differ only by the
        /// trailing 1, so one must not be mistaken for the other.
        /// </summary>
        private System.Windows.Forms.ToolStripMenuItem plikToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem rozwodyToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem separacjeToolStripMenuItem;
        private System.Windows.Forms.ToolStripSeparator toolStripSeparator1;
        private System.Windows.Forms.ToolStripMenuItem zamknijToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem uruchomWysyłkęToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem pomocToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem rapostWysyłkiToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem uruchomWysyłkęToolStripMenuItem1;
        private System.Windows.Forms.ToolStripMenuItem oProgramieToolStripMenuItem;
        private System.Windows.Forms.Button repPrintButton;
        /// <summary>
        /// The type is written out in full because the namespace imported at the top is also called
        /// FormatNumericUpDown. In this scope the bare name resolves to that namespace, not to the
        /// class.
        /// </summary>
        private FormatNumericUpDown.FormatNumericUpDown divHeadCaseYear;
        private FormatNumericUpDown.FormatNumericUpDown sepHeadCaseYear;
        private FormatNumericUpDown.FormatNumericUpDown repHeadCaseYear;
        /// <summary>
        /// The registration voivodship is shown in a TextBox, while registrationVoivodshipCode is
        /// an int. Moving a value between them needs parsing: int.Parse throws on empty or
        /// non-digit text, and int.TryParse returns false instead.
        /// </summary>
        private System.Windows.Forms.TextBox divRegistrationVoivodship;
        private System.Windows.Forms.TextBox sepRegistrationVoivodship;
        private System.Windows.Forms.TextBox divHeadCourtDepartmentNumber;
        private System.Windows.Forms.TextBox sepHeadCourtDepartmentNumber;
        private System.Windows.Forms.TextBox repHeadCourtDepartmentNumber;
        private System.Windows.Forms.Label divHeadReportingQuarterLabel;
        private System.Windows.Forms.Panel divHeadReportingQuarterPanel;
        private System.Windows.Forms.ComboBox divHeadReportingQuarter;
        private System.Windows.Forms.NumericUpDown divHeadReportingYear;
        private System.Windows.Forms.CheckBox divHeadReportingQuarterCheck;
        private System.Windows.Forms.Label divHeadJudgmentDateLabel;
        private System.Windows.Forms.DateTimePicker divHeadJudgmentDate;
        private System.Windows.Forms.Label sepHeadReportingQuarterLabel;
        private System.Windows.Forms.Panel sepHeadReportingQuarterPanel;
        private System.Windows.Forms.ComboBox sepHeadReportingQuarter;
        private System.Windows.Forms.NumericUpDown sepHeadReportingYear;
        private System.Windows.Forms.CheckBox sepHeadReportingQuarterCheck;
        private System.Windows.Forms.Label sepHeadJudgmentDateLabel;
        private System.Windows.Forms.DateTimePicker sepHeadJudgmentDate;
        /// <summary>
        /// There are four grids: a case list and a send list for divorce, and the same pair for
        /// separation. Column or binding changes made to one divorce grid usually have to be
        /// repeated on its separation twin.
        /// </summary>
        private System.Windows.Forms.DataGridView divorceDGV;
        private System.Windows.Forms.DataGridView separationDGV;
        private System.Windows.Forms.DataGridView divorceSendDGV;
        private System.Windows.Forms.DataGridView separationSendDGV;
        private System.Windows.Forms.ToolStripMenuItem administracjaToolStripMenuItem1;
        private System.Windows.Forms.ToolStripMenuItem administracjaDanymiToolStripMenuItem;
        /// <summary>
        /// The body's reporting year is a TextBox, while the head reporting year is a
        /// NumericUpDown. The same year is therefore held once as text and once as a decimal.
        /// </summary>
        private System.Windows.Forms.TextBox divReportingYear;
        private System.Windows.Forms.TextBox sepReportingYear;
        private System.Windows.Forms.ToolStripMenuItem sprawdźPołączenieZGUSToolStripMenuItem;
        private System.Windows.Forms.ComboBox divHeadCourtDepartmentSign;
        private System.Windows.Forms.ComboBox sepHeadCourtDepartmentSign;
        private System.Windows.Forms.ComboBox repHeadCourtDepartmentSign;
        /// <summary>
        /// The marriage act appears both as the single divMarriageAct box and as separate year and
        /// number boxes. label1 and label2 have generic names, so check what they show before
        /// moving them.
        /// </summary>
        private System.Windows.Forms.TextBox divMarriageActYear;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.TextBox divMarriageActNumber;
        private System.Windows.Forms.TextBox sepMarriageActNumber;
        private System.Windows.Forms.TextBox sepMarriageActYear;
        private System.Windows.Forms.Label label2;

        #endregion

        #region Pola

        /// <summary>
        /// Hashtable is untyped, so every value read back is an object and needs a cast. A missing
        /// key gives null instead of an exception. Control keys compare by reference. The indexer
        /// overwrites an existing key, while Add throws on a duplicate.
        /// </summary>
        private Hashtable controlLabels;            // przypisuje obiektom klasy Control obiekty klasy Lable
        /// <summary>
        /// The div and sep tables are kept apart per tab. A control that appears on both tabs, or a
        /// new one, has to be registered in the right table.
        /// </summary>
        private Hashtable divControlLabels;         // przypisuje obiektom klasy ControlLable obiekty klasy Lable (rozwody)
        private Hashtable sepControlLabels;         // przypisuje obiektom klasy ControlLable obiekty klasy Lable (separacje)
        private Hashtable divControls;              // przypisuje opisowi obiektom klasy Control (rozwody)
        private Hashtable sepControls;              // przypisuje opisowi obiektom klasy Control (separacje)
        /// <summary>
        /// Values come back as object and need a cast before use, for example to SortedList. A
        /// combo box with no entry gets null.
        /// </summary>
        private Hashtable dictionaries;             // przypisuje obiektom klasy ComboBox obiekty klasy SortedList z pozycjami do listy rozwijalnej
        /// <summary>
        /// This table follows the same Hashtable rules: untyped values, null for a missing key, and
        /// reference equality for object keys.
        /// </summary>
        private Hashtable dbDictionaries;

        /// <summary>
        /// As a reference-type field with no initializer, it is null until assigned, so every read
        /// before that point must expect null.
        /// </summary>
        private Court court;                        // sąd, do którego wysyłane będą sprawozdania
        private string courtLocality;               // miejscowość sądu (bez nazwy województwa)
        /// <summary>
        /// An int field defaults to 0 until assigned, so a read before assignment sees 0, not a
        /// missing value.
        /// </summary>
        private int registrationVoivodshipCode;     // kod województwa ze strony
        /// <summary>
        /// String fields default to null, not empty. String concatenation treats null as empty, for
        /// example "W" + null gives "W", but null == "" is false and calling a member on null
        /// throws.
        /// </summary>
        private string courtDepartmentNumber;       // numer wydziału ze strony
        private string divorceCourtDepartmentSign;
        private string separationCourtDepartmentSign;
        /// <summary>
        /// Both flags start false. Being two separate bools, nothing here keeps them opposite, so
        /// code that sets one has to set the other explicitly.
        /// </summary>
        private bool divorceSelected;               // true = zaznaczona zakładka rozporządzeń o rozwodach
        private bool separationSelected;            // true = zaznaczona zakładka rozporządzeń o separacjach        
        
        /// <summary>
        /// Both report tables start null until assigned, so code that reads a table has to expect
        /// null before one exists.
        /// </summary>
        private Classes.ReportTable divorceSendReport;       // lista rozwodów do wysłania (wszystkie z wymaganymi polami)
        private Classes.ReportTable separationSendReport;    // lista separacji do wysłania (wszystkie z wymaganymi polami)

        #endregion

        #region Dispose
        /// <summary>
        /// The disposing flag is true on an explicit Dispose and false when the call comes from the
        /// finalizer, where other managed objects may already be gone.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            // The container is touched only on the explicit path. The null check covers a form
            // that never got one.
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            // The base call has to run on both paths. Form.Dispose disposes the child controls in
            // its Controls collection and releases the window handle, so skipping it would leave
            // those resources alive.
            base.Dispose(disposing);
        }
        #endregion
    }
}
