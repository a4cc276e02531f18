using System.Windows.Forms;
namespace DivorceAndSeparationInputForm
{
    partial class DivorceAndSeparationForm
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components;

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
			this.components = new System.ComponentModel.Container();
			System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(DivorceAndSeparationForm));
			this.splitContainer1 = new System.Windows.Forms.SplitContainer();
			this.divHeadCourtDepartmentSign = new System.Windows.Forms.ComboBox();
			this.divHeadReportingQuarterLabel = new System.Windows.Forms.Label();
			this.divHeadReportingQuarterPanel = new System.Windows.Forms.Panel();
			this.divHeadReportingQuarter = new System.Windows.Forms.ComboBox();
			this.divHeadReportingYear = new System.Windows.Forms.NumericUpDown();
			this.divHeadReportingQuarterCheck = new System.Windows.Forms.CheckBox();
			this.divHeadJudgmentDateLabel = new System.Windows.Forms.Label();
			this.divHeadJudgmentDate = new System.Windows.Forms.DateTimePicker();
			this.divHeadCourtDepartmentNumber = new System.Windows.Forms.TextBox();
			this.divHeadCaseYear = new FormatNumericUpDown.FormatNumericUpDown();
			this.divHeadCaseNumber = new System.Windows.Forms.NumericUpDown();
			this.divSaveButton = new System.Windows.Forms.Button();
			this.divSearchButton = new System.Windows.Forms.Button();
			this.divAddButton = new System.Windows.Forms.Button();
			this.divHeadCaseYearLabel = new System.Windows.Forms.Label();
			this.divHeadCaseNumberLabel = new System.Windows.Forms.Label();
			this.divHeadCourtDepartmentSignLabel = new System.Windows.Forms.Label();
			this.divHeadCourtDepartmentNumberLabel = new System.Windows.Forms.Label();
			this.divorceDGV = new System.Windows.Forms.DataGridView();
			this.panel1 = new System.Windows.Forms.Panel();
			this.groupBox1 = new System.Windows.Forms.GroupBox();
			this.divReportingYear = new System.Windows.Forms.TextBox();
			this.divRegistrationVoivodship = new System.Windows.Forms.TextBox();
			this.divCaseSignatureLabel = new System.Windows.Forms.Label();
			this.divCaseYear = new System.Windows.Forms.TextBox();
			this.divReportingQuarter = new System.Windows.Forms.NumericUpDown();
			this.divCaseNumber = new System.Windows.Forms.TextBox();
			this.divRegistrationVoivodshipLabel = new System.Windows.Forms.Label();
			this.divReportingQuarterLabel = new System.Windows.Forms.Label();
			this.divReportingYearLabel = new System.Windows.Forms.Label();
			this.divCourtDepartmentSign = new System.Windows.Forms.TextBox();
			this.divCourtDepartmentNumber = new System.Windows.Forms.TextBox();
			this.groupBox4 = new System.Windows.Forms.GroupBox();
			this.divLocalityLabel = new System.Windows.Forms.Label();
			this.divCommuneLabel = new System.Windows.Forms.Label();
			this.divPoviatLabel = new System.Windows.Forms.Label();
			this.divVoivodshipLabel = new System.Windows.Forms.Label();
			this.divCountryLabel = new System.Windows.Forms.Label();
			this.divIncomeSourceLabel = new System.Windows.Forms.Label();
			this.groupBox6 = new System.Windows.Forms.GroupBox();
			this.divWomanCountry = new System.Windows.Forms.ComboBox();
			this.divWomanNationality = new System.Windows.Forms.ComboBox();
			this.divWomanLocation = new System.Windows.Forms.Panel();
			this.divWomanInsertCourtSymbol = new System.Windows.Forms.CheckBox();
			this.divWomanCommune = new System.Windows.Forms.ComboBox();
			this.divWomanVoivodship = new System.Windows.Forms.ComboBox();
			this.divWomanLocality = new System.Windows.Forms.ComboBox();
			this.divWomanPoviat = new System.Windows.Forms.ComboBox();
			this.divWomanIncomeSource = new System.Windows.Forms.ComboBox();
			this.divWomanLaborStatus = new System.Windows.Forms.ComboBox();
			this.divWomanEducation = new System.Windows.Forms.ComboBox();
			this.divWomanDateOfBirth = new System.Windows.Forms.DateTimePicker();
			this.divNationalityLabel = new System.Windows.Forms.Label();
			this.divLocationLabel = new System.Windows.Forms.Label();
			this.divLaborStatusLabel = new System.Windows.Forms.Label();
			this.groupBox5 = new System.Windows.Forms.GroupBox();
			this.divManCountry = new System.Windows.Forms.ComboBox();
			this.divManNationality = new System.Windows.Forms.ComboBox();
			this.divManLocation = new System.Windows.Forms.Panel();
			this.divManInsertCourtSymbol = new System.Windows.Forms.CheckBox();
			this.divManCommune = new System.Windows.Forms.ComboBox();
			this.divManVoivodship = new System.Windows.Forms.ComboBox();
			this.divManLocality = new System.Windows.Forms.ComboBox();
			this.divManPoviat = new System.Windows.Forms.ComboBox();
			this.divManIncomeSource = new System.Windows.Forms.ComboBox();
			this.divManLaborStatus = new System.Windows.Forms.ComboBox();
			this.divManEducation = new System.Windows.Forms.ComboBox();
			this.divManDateOfBirth = new System.Windows.Forms.DateTimePicker();
			this.divEducationLabel = new System.Windows.Forms.Label();
			this.divDateOfBirthLabel = new System.Windows.Forms.Label();
			this.groupBox2 = new System.Windows.Forms.GroupBox();
			this.divMarriageActLabel = new System.Windows.Forms.Label();
			this.divOfficeLocalityLabel = new System.Windows.Forms.Label();
			this.divOfficeVoivodshipLabel = new System.Windows.Forms.Label();
			this.divOfficeLabel = new System.Windows.Forms.Label();
			this.divOfficePanel = new System.Windows.Forms.Panel();
			this.divMarriageActNumber = new System.Windows.Forms.TextBox();
			this.divMarriageActYear = new System.Windows.Forms.TextBox();
			this.label1 = new System.Windows.Forms.Label();
			this.divOfficeVoivodship = new System.Windows.Forms.ComboBox();
			this.divOfficeLocality = new System.Windows.Forms.ComboBox();
			this.divMarriageAct = new System.Windows.Forms.TextBox();
			this.divOfficeEnabled = new System.Windows.Forms.CheckBox();
			this.divMarriageBreakdownReason3 = new System.Windows.Forms.ComboBox();
			this.divMarriageBreakdownReason2 = new System.Windows.Forms.ComboBox();
			this.divMarriageBreakdownReasonsLabel = new System.Windows.Forms.Label();
			this.divMarriageBreakdownReason1 = new System.Windows.Forms.ComboBox();
			this.divActionKindLabel = new System.Windows.Forms.Label();
			this.divActionKind = new System.Windows.Forms.ComboBox();
			this.divDefendantConsentLabel = new System.Windows.Forms.Label();
			this.divDefendantConsent = new System.Windows.Forms.ComboBox();
			this.divMarriageBreakdownCulpritLabel = new System.Windows.Forms.Label();
			this.divMarriageBreakdownCulprit = new System.Windows.Forms.ComboBox();
			this.divActionBroughtByLabel = new System.Windows.Forms.Label();
			this.divActionBroughtBy = new System.Windows.Forms.ComboBox();
			this.divSeparationDecisionDateLabel = new System.Windows.Forms.Label();
			this.divSeparationDecisionDate = new System.Windows.Forms.DateTimePicker();
			this.divSeparationRemainedLabel = new System.Windows.Forms.Label();
			this.divSeparationRemained = new System.Windows.Forms.ComboBox();
			this.divEntryAmountLabel = new System.Windows.Forms.Label();
			this.divEntryAmount = new System.Windows.Forms.NumericUpDown();
			this.divMarriageContractingDateLabel = new System.Windows.Forms.Label();
			this.divActionLodgingDateLabel = new System.Windows.Forms.Label();
			this.divJudgmentValidationDateLabel = new System.Windows.Forms.Label();
			this.divMarriageContractingDate = new System.Windows.Forms.DateTimePicker();
			this.divActionLodgingDate = new System.Windows.Forms.DateTimePicker();
			this.divJudgmentValidationDate = new System.Windows.Forms.DateTimePicker();
			this.divJudgmentPassingDateLabel = new System.Windows.Forms.Label();
			this.divJudgmentPassingDate = new System.Windows.Forms.DateTimePicker();
			this.groupBox3 = new System.Windows.Forms.GroupBox();
			this.divParentalAuthorityEntrustedTo3 = new System.Windows.Forms.ComboBox();
			this.divParentalAuthorityEntrustedTo2 = new System.Windows.Forms.ComboBox();
			this.divApartmentJudgmentLabel = new System.Windows.Forms.Label();
			this.divApartmentJudgment = new System.Windows.Forms.ComboBox();
			this.divCommonApartmentLabel = new System.Windows.Forms.Label();
			this.divCommonApartment = new System.Windows.Forms.ComboBox();
			this.divAlimonyAmountLabel = new System.Windows.Forms.Label();
			this.divAlimonyAmount = new System.Windows.Forms.NumericUpDown();
			this.divParentalAuthorityEntrustedToLabel = new System.Windows.Forms.Label();
			this.divParentalAuthorityEntrustedTo1 = new System.Windows.Forms.ComboBox();
			this.divChild8DateOfBirthLabel = new System.Windows.Forms.Label();
			this.divChild8DateOfBirth = new System.Windows.Forms.DateTimePicker();
			this.divChild7DateOfBirthLabel = new System.Windows.Forms.Label();
			this.divChild7DateOfBirth = new System.Windows.Forms.DateTimePicker();
			this.divChild6DateOfBirthLabel = new System.Windows.Forms.Label();
			this.divChild6DateOfBirth = new System.Windows.Forms.DateTimePicker();
			this.divChild5DateOfBirthLabel = new System.Windows.Forms.Label();
			this.divChild5DateOfBirth = new System.Windows.Forms.DateTimePicker();
			this.divChild4DateOfBirthLabel = new System.Windows.Forms.Label();
			this.divChild4DateOfBirth = new System.Windows.Forms.DateTimePicker();
			this.divChild3DateOfBirthLabel = new System.Windows.Forms.Label();
			this.divChild3DateOfBirth = new System.Windows.Forms.DateTimePicker();
			this.divChild2DateOfBirthLabel = new System.Windows.Forms.Label();
			this.divChild2DateOfBirth = new System.Windows.Forms.DateTimePicker();
			this.divChild1DateOfBirthLabel = new System.Windows.Forms.Label();
			this.divChild1DateOfBirth = new System.Windows.Forms.DateTimePicker();
			this.divChildrenNumberLabel = new System.Windows.Forms.Label();
			this.divChildrenNumber = new System.Windows.Forms.NumericUpDown();
			this.splitContainer2 = new System.Windows.Forms.SplitContainer();
			this.sepHeadCourtDepartmentSign = new System.Windows.Forms.ComboBox();
			this.sepHeadReportingQuarterLabel = new System.Windows.Forms.Label();
			this.sepHeadReportingQuarterPanel = new System.Windows.Forms.Panel();
			this.sepHeadReportingQuarter = new System.Windows.Forms.ComboBox();
			this.sepHeadReportingYear = new System.Windows.Forms.NumericUpDown();
			this.sepHeadReportingQuarterCheck = new System.Windows.Forms.CheckBox();
			this.sepHeadJudgmentDateLabel = new System.Windows.Forms.Label();
			this.sepHeadJudgmentDate = new System.Windows.Forms.DateTimePicker();
			this.sepHeadCourtDepartmentNumber = new System.Windows.Forms.TextBox();
			this.sepHeadCaseYear = new FormatNumericUpDown.FormatNumericUpDown();
			this.sepHeadCaseNumber = new System.Windows.Forms.NumericUpDown();
			this.sepSaveButton = new System.Windows.Forms.Button();
			this.sepSearchButton = new System.Windows.Forms.Button();
			this.sepAddButton = new System.Windows.Forms.Button();
			this.sepHeadCaseYearLabel = new System.Windows.Forms.Label();
			this.sepHeadCaseNumberLabel = new System.Windows.Forms.Label();
			this.sepHeadCourtDepartmentSignLabel = new System.Windows.Forms.Label();
			this.sepHeadCourtDepartmentNumberLabel = new System.Windows.Forms.Label();
			this.separationDGV = new System.Windows.Forms.DataGridView();
			this.panel2 = new System.Windows.Forms.Panel();
			this.groupBox8 = new System.Windows.Forms.GroupBox();
			this.sepReportingYear = new System.Windows.Forms.TextBox();
			this.sepRegistrationVoivodship = new System.Windows.Forms.TextBox();
			this.sepCaseSignatureLabel = new System.Windows.Forms.Label();
			this.sepCaseYear = new System.Windows.Forms.TextBox();
			this.sepCaseNumber = new System.Windows.Forms.TextBox();
			this.sepCourtDepartmentSign = new System.Windows.Forms.TextBox();
			this.sepCourtDepartmentNumber = new System.Windows.Forms.TextBox();
			this.sepCaseTypeLabel = new System.Windows.Forms.Label();
			this.sepCaseType = new System.Windows.Forms.ComboBox();
			this.sepReportingQuarter = new System.Windows.Forms.NumericUpDown();
			this.sepRegistrationVoivodshipLabel = new System.Windows.Forms.Label();
			this.sepReportingQuarterLabel = new System.Windows.Forms.Label();
			this.sepReportingYearLabel = new System.Windows.Forms.Label();
			this.groupBox7 = new System.Windows.Forms.GroupBox();
			this.sepMarriageActLabel = new System.Windows.Forms.Label();
			this.sepOfficeLocalityLabel = new System.Windows.Forms.Label();
			this.sepOfficeVoivodshipLabel = new System.Windows.Forms.Label();
			this.sepOfficeLabel = new System.Windows.Forms.Label();
			this.sepOfficePanel = new System.Windows.Forms.Panel();
			this.sepMarriageActNumber = new System.Windows.Forms.TextBox();
			this.sepMarriageActYear = new System.Windows.Forms.TextBox();
			this.label2 = new System.Windows.Forms.Label();
			this.sepOfficeVoivodship = new System.Windows.Forms.ComboBox();
			this.sepOfficeLocality = new System.Windows.Forms.ComboBox();
			this.sepMarriageAct = new System.Windows.Forms.TextBox();
			this.sepOfficeEnabled = new System.Windows.Forms.CheckBox();
			this.sepMarriageBreakdownReason3 = new System.Windows.Forms.ComboBox();
			this.sepMarriageBreakdownReason2 = new System.Windows.Forms.ComboBox();
			this.sepMarriageBreakdownReasonsLabel = new System.Windows.Forms.Label();
			this.sepMarriageBreakdownReason1 = new System.Windows.Forms.ComboBox();
			this.sepDefendantConsentLabel = new System.Windows.Forms.Label();
			this.sepDefendantConsent = new System.Windows.Forms.ComboBox();
			this.sepMarriageBreakdownCulpritLabel = new System.Windows.Forms.Label();
			this.sepMarriageBreakdownCulprit = new System.Windows.Forms.ComboBox();
			this.sepActionBroughtByLabel = new System.Windows.Forms.Label();
			this.sepActionBroughtBy = new System.Windows.Forms.ComboBox();
			this.sepMarriageContractingDateLabel = new System.Windows.Forms.Label();
			this.sepActionLodgingDateLabel = new System.Windows.Forms.Label();
			this.sepMarriageContractingDate = new System.Windows.Forms.DateTimePicker();
			this.sepActionLodgingDate = new System.Windows.Forms.DateTimePicker();
			this.sepJudgmentPassingDateLabel = new System.Windows.Forms.Label();
			this.sepJudgmentPassingDate = new System.Windows.Forms.DateTimePicker();
			this.groupBox12 = new System.Windows.Forms.GroupBox();
			this.sepParentalAuthorityEntrustedTo3 = new System.Windows.Forms.ComboBox();
			this.sepParentalAuthorityEntrustedTo2 = new System.Windows.Forms.ComboBox();
			this.sepApartmentJudgmentLabel = new System.Windows.Forms.Label();
			this.sepApartmentJudgment = new System.Windows.Forms.ComboBox();
			this.sepCommonApartmentLabel = new System.Windows.Forms.Label();
			this.sepCommonApartment = new System.Windows.Forms.ComboBox();
			this.sepAlimonyAmountLabel = new System.Windows.Forms.Label();
			this.sepAlimonyAmount = new System.Windows.Forms.NumericUpDown();
			this.sepParentalAuthorityEntrustedToLabel = new System.Windows.Forms.Label();
			this.sepParentalAuthorityEntrustedTo1 = new System.Windows.Forms.ComboBox();
			this.sepChild8DateOfBirthLabel = new System.Windows.Forms.Label();
			this.sepChild8DateOfBirth = new System.Windows.Forms.DateTimePicker();
			this.sepChild7DateOfBirthLabel = new System.Windows.Forms.Label();
			this.sepChild7DateOfBirth = new System.Windows.Forms.DateTimePicker();
			this.sepChild6DateOfBirthLabel = new System.Windows.Forms.Label();
			this.sepChild6DateOfBirth = new System.Windows.Forms.DateTimePicker();
			this.sepChild5DateOfBirthLabel = new System.Windows.Forms.Label();
			this.sepChild5DateOfBirth = new System.Windows.Forms.DateTimePicker();
			this.sepChild4DateOfBirthLabel = new System.Windows.Forms.Label();
			this.sepChild4DateOfBirth = new System.Windows.Forms.DateTimePicker();
			this.sepChild3DateOfBirthLabel = new System.Windows.Forms.Label();
			this.sepChild3DateOfBirth = new System.Windows.Forms.DateTimePicker();
			this.sepChild2DateOfBirthLabel = new System.Windows.Forms.Label();
			this.sepChild2DateOfBirth = new System.Windows.Forms.DateTimePicker();
			this.sepChild1DateOfBirthLabel = new System.Windows.Forms.Label();
			this.sepChild1DateOfBirth = new System.Windows.Forms.DateTimePicker();
			this.sepChildrenNumberLabel = new System.Windows.Forms.Label();
			this.sepChildrenNumber = new System.Windows.Forms.NumericUpDown();
			this.groupBox10 = new System.Windows.Forms.GroupBox();
			this.sepLocalityLabel = new System.Windows.Forms.Label();
			this.sepCommuneLabel = new System.Windows.Forms.Label();
			this.sepPoviatLabel = new System.Windows.Forms.Label();
			this.sepVoivodshipLabel = new System.Windows.Forms.Label();
			this.sepCountryLabel = new System.Windows.Forms.Label();
			this.sepIncomeSourceLabel = new System.Windows.Forms.Label();
			this.groupBox11 = new System.Windows.Forms.GroupBox();
			this.sepWomanCountry = new System.Windows.Forms.ComboBox();
			this.sepWomanNationality = new System.Windows.Forms.ComboBox();
			this.sepWomanLocation = new System.Windows.Forms.Panel();
			this.sepWomanInsertCourtSymbol = new System.Windows.Forms.CheckBox();
			this.sepWomanCommune = new System.Windows.Forms.ComboBox();
			this.sepWomanVoivodship = new System.Windows.Forms.ComboBox();
			this.sepWomanLocality = new System.Windows.Forms.ComboBox();
			this.sepWomanPoviat = new System.Windows.Forms.ComboBox();
			this.sepWomanIncomeSource = new System.Windows.Forms.ComboBox();
			this.sepWomanLaborStatus = new System.Windows.Forms.ComboBox();
			this.sepWomanEducation = new System.Windows.Forms.ComboBox();
			this.sepWomanDateOfBirth = new System.Windows.Forms.DateTimePicker();
			this.sepNationalityLabel = new System.Windows.Forms.Label();
			this.sepLocationLabel = new System.Windows.Forms.Label();
			this.sepLaborStatusLabel = new System.Windows.Forms.Label();
			this.groupBox9 = new System.Windows.Forms.GroupBox();
			this.sepManCountry = new System.Windows.Forms.ComboBox();
			this.sepManNationality = new System.Windows.Forms.ComboBox();
			this.sepManLocation = new System.Windows.Forms.Panel();
			this.sepManInsertCourtSymbol = new System.Windows.Forms.CheckBox();
			this.sepManCommune = new System.Windows.Forms.ComboBox();
			this.sepManVoivodship = new System.Windows.Forms.ComboBox();
			this.sepManLocality = new System.Windows.Forms.ComboBox();
			this.sepManPoviat = new System.Windows.Forms.ComboBox();
			this.sepManIncomeSource = new System.Windows.Forms.ComboBox();
			this.sepManLaborStatus = new System.Windows.Forms.ComboBox();
			this.sepManEducation = new System.Windows.Forms.ComboBox();
			this.sepManDateOfBirth = new System.Windows.Forms.DateTimePicker();
			this.sepEducationLabel = new System.Windows.Forms.Label();
			this.sepDateOfBirthLabel = new System.Windows.Forms.Label();
			this.tabControl1 = new System.Windows.Forms.TabControl();
			this.tabPage1 = new System.Windows.Forms.TabPage();
			this.tabPage2 = new System.Windows.Forms.TabPage();
			this.tabPage3 = new System.Windows.Forms.TabPage();
			this.splitContainer3 = new System.Windows.Forms.SplitContainer();
			this.repHeadCourtDepartmentSign = new System.Windows.Forms.ComboBox();
			this.repHeadCourtDepartmentNumber = new System.Windows.Forms.TextBox();
			this.repHeadCaseYear = new FormatNumericUpDown.FormatNumericUpDown();
			this.repPrintButton = new System.Windows.Forms.Button();
			this.repHeadCaseNumber = new System.Windows.Forms.NumericUpDown();
			this.repHeadReportingQuarterLabel = new System.Windows.Forms.Label();
			this.repHeadReportingQuarterPanel = new System.Windows.Forms.Panel();
			this.repHeadReportingQuarter = new System.Windows.Forms.ComboBox();
			this.repHeadReportingYear = new System.Windows.Forms.NumericUpDown();
			this.repHeadReportingQuarterCheck = new System.Windows.Forms.CheckBox();
			this.repHeadJudgmentDateLabel = new System.Windows.Forms.Label();
			this.repHeadJudgmentDate = new System.Windows.Forms.DateTimePicker();
			this.repGenerateButton = new System.Windows.Forms.Button();
			this.repHeadCaseTypeLabel = new System.Windows.Forms.Label();
			this.repHeadCaseType = new System.Windows.Forms.ComboBox();
			this.repHeadCaseYearLabel = new System.Windows.Forms.Label();
			this.repHeadCaseNumberLabel = new System.Windows.Forms.Label();
			this.repHeadCourtDepartmentSignLabel = new System.Windows.Forms.Label();
			this.repHeadCourtDepartmentNumberLabel = new System.Windows.Forms.Label();
			this.separationSendDGV = new System.Windows.Forms.DataGridView();
			this.divorceSendDGV = new System.Windows.Forms.DataGridView();
			this.toolTip1 = new System.Windows.Forms.ToolTip(this.components);
			this.menuStrip1 = new System.Windows.Forms.MenuStrip();
			this.plikToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
			this.rozwodyToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
			this.separacjeToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
			this.rapostWysyłkiToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
			this.toolStripSeparator1 = new System.Windows.Forms.ToolStripSeparator();
			this.zamknijToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
			this.uruchomWysyłkęToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
			this.uruchomWysyłkęToolStripMenuItem1 = new System.Windows.Forms.ToolStripMenuItem();
			this.sprawdźPołączenieZGUSToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
			this.administracjaToolStripMenuItem1 = new System.Windows.Forms.ToolStripMenuItem();
			this.administracjaDanymiToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
			this.pomocToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
			this.oProgramieToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
			this.splitContainer1.Panel1.SuspendLayout();
			this.splitContainer1.Panel2.SuspendLayout();
			this.splitContainer1.SuspendLayout();
			this.divHeadReportingQuarterPanel.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.divHeadReportingYear)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.divHeadCaseYear)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.divHeadCaseNumber)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.divorceDGV)).BeginInit();
			this.groupBox1.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.divReportingQuarter)).BeginInit();
			this.groupBox4.SuspendLayout();
			this.groupBox6.SuspendLayout();
			this.divWomanLocation.SuspendLayout();
			this.groupBox5.SuspendLayout();
			this.divManLocation.SuspendLayout();
			this.groupBox2.SuspendLayout();
			this.divOfficePanel.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.divEntryAmount)).BeginInit();
			this.groupBox3.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.divAlimonyAmount)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.divChildrenNumber)).BeginInit();
			this.splitContainer2.Panel1.SuspendLayout();
			this.splitContainer2.Panel2.SuspendLayout();
			this.splitContainer2.SuspendLayout();
			this.sepHeadReportingQuarterPanel.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.sepHeadReportingYear)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.sepHeadCaseYear)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.sepHeadCaseNumber)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.separationDGV)).BeginInit();
			this.groupBox8.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.sepReportingQuarter)).BeginInit();
			this.groupBox7.SuspendLayout();
			this.sepOfficePanel.SuspendLayout();
			this.groupBox12.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.sepAlimonyAmount)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.sepChildrenNumber)).BeginInit();
			this.groupBox10.SuspendLayout();
			this.groupBox11.SuspendLayout();
			this.sepWomanLocation.SuspendLayout();
			this.groupBox9.SuspendLayout();
			this.sepManLocation.SuspendLayout();
			this.tabControl1.SuspendLayout();
			this.tabPage1.SuspendLayout();
			this.tabPage2.SuspendLayout();
			this.tabPage3.SuspendLayout();
			this.splitContainer3.Panel1.SuspendLayout();
			this.splitContainer3.Panel2.SuspendLayout();
			this.splitContainer3.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.repHeadCaseYear)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.repHeadCaseNumber)).BeginInit();
			this.repHeadReportingQuarterPanel.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.repHeadReportingYear)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.separationSendDGV)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.divorceSendDGV)).BeginInit();
			this.menuStrip1.SuspendLayout();
			this.SuspendLayout();
			// 
			// splitContainer1
			// 
			resources.ApplyResources(this.splitContainer1, "splitContainer1");
			this.splitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
			this.splitContainer1.Name = "splitContainer1";
			// 
			// splitContainer1.Panel1
			// 
			resources.ApplyResources(this.splitContainer1.Panel1, "splitContainer1.Panel1");
			this.splitContainer1.Panel1.Controls.Add(this.divHeadCourtDepartmentSign);
			this.splitContainer1.Panel1.Controls.Add(this.divHeadReportingQuarterLabel);
			this.splitContainer1.Panel1.Controls.Add(this.divHeadReportingQuarterPanel);
			this.splitContainer1.Panel1.Controls.Add(this.divHeadReportingQuarterCheck);
			this.splitContainer1.Panel1.Controls.Add(this.divHeadJudgmentDateLabel);
			this.splitContainer1.Panel1.Controls.Add(this.divHeadJudgmentDate);
			this.splitContainer1.Panel1.Controls.Add(this.divHeadCourtDepartmentNumber);
			this.splitContainer1.Panel1.Controls.Add(this.divHeadCaseYear);
			this.splitContainer1.Panel1.Controls.Add(this.divHeadCaseNumber);
			this.splitContainer1.Panel1.Controls.Add(this.divSaveButton);
			this.splitContainer1.Panel1.Controls.Add(this.divSearchButton);
			this.splitContainer1.Panel1.Controls.Add(this.divAddButton);
			this.splitContainer1.Panel1.Controls.Add(this.divHeadCaseYearLabel);
			this.splitContainer1.Panel1.Controls.Add(this.divHeadCaseNumberLabel);
			this.splitContainer1.Panel1.Controls.Add(this.divHeadCourtDepartmentSignLabel);
			this.splitContainer1.Panel1.Controls.Add(this.divHeadCourtDepartmentNumberLabel);
			// 
			// splitContainer1.Panel2
			// 
			resources.ApplyResources(this.splitContainer1.Panel2, "splitContainer1.Panel2");
			this.splitContainer1.Panel2.Controls.Add(this.divorceDGV);
			this.splitContainer1.Panel2.Controls.Add(this.panel1);
			this.splitContainer1.Panel2.Controls.Add(this.groupBox1);
			this.splitContainer1.Panel2.Controls.Add(this.groupBox4);
			this.splitContainer1.Panel2.Controls.Add(this.groupBox2);
			this.splitContainer1.Panel2.Controls.Add(this.groupBox3);
			this.splitContainer1.Panel2Collapsed = true;
			// 
			// divHeadCourtDepartmentSign
			// 
			this.divHeadCourtDepartmentSign.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			resources.ApplyResources(this.divHeadCourtDepartmentSign, "divHeadCourtDepartmentSign");
			this.divHeadCourtDepartmentSign.FormattingEnabled = true;
			this.divHeadCourtDepartmentSign.Name = "divHeadCourtDepartmentSign";
			this.toolTip1.SetToolTip(this.divHeadCourtDepartmentSign, resources.GetString("divHeadCourtDepartmentSign.ToolTip"));
			// 
			// divHeadReportingQuarterLabel
			// 
			resources.ApplyResources(this.divHeadReportingQuarterLabel, "divHeadReportingQuarterLabel");
			this.divHeadReportingQuarterLabel.Name = "divHeadReportingQuarterLabel";
			// 
			// divHeadReportingQuarterPanel
			// 
			this.divHeadReportingQuarterPanel.Controls.Add(this.divHeadReportingQuarter);
			this.divHeadReportingQuarterPanel.Controls.Add(this.divHeadReportingYear);
			resources.ApplyResources(this.divHeadReportingQuarterPanel, "divHeadReportingQuarterPanel");
			this.divHeadReportingQuarterPanel.Name = "divHeadReportingQuarterPanel";
			// 
			// divHeadReportingQuarter
			// 
			this.divHeadReportingQuarter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			resources.ApplyResources(this.divHeadReportingQuarter, "divHeadReportingQuarter");
			this.divHeadReportingQuarter.FormattingEnabled = true;
			this.divHeadReportingQuarter.Items.AddRange(new object[] {
            resources.GetString("divHeadReportingQuarter.Items"),
            resources.GetString("divHeadReportingQuarter.Items1"),
            resources.GetString("divHeadReportingQuarter.Items2"),
            resources.GetString("divHeadReportingQuarter.Items3"),
            resources.GetString("divHeadReportingQuarter.Items4")});
			this.divHeadReportingQuarter.Name = "divHeadReportingQuarter";
			this.toolTip1.SetToolTip(this.divHeadReportingQuarter, resources.GetString("divHeadReportingQuarter.ToolTip"));
			// 
			// divHeadReportingYear
			// 
			resources.ApplyResources(this.divHeadReportingYear, "divHeadReportingYear");
			this.divHeadReportingYear.Maximum = new decimal(new int[] {
            9999,
            0,
            0,
            0});
			this.divHeadReportingYear.Minimum = new decimal(new int[] {
            1000,
            0,
            0,
            0});
			this.divHeadReportingYear.Name = "divHeadReportingYear";
			this.toolTip1.SetToolTip(this.divHeadReportingYear, resources.GetString("divHeadReportingYear.ToolTip"));
			this.divHeadReportingYear.Value = new decimal(new int[] {
            2000,
            0,
            0,
            0});
			// 
			// divHeadReportingQuarterCheck
			// 
			resources.ApplyResources(this.divHeadReportingQuarterCheck, "divHeadReportingQuarterCheck");
			this.divHeadReportingQuarterCheck.Name = "divHeadReportingQuarterCheck";
			this.toolTip1.SetToolTip(this.divHeadReportingQuarterCheck, resources.GetString("divHeadReportingQuarterCheck.ToolTip"));
			this.divHeadReportingQuarterCheck.UseVisualStyleBackColor = true;
			this.divHeadReportingQuarterCheck.CheckedChanged += new System.EventHandler(this.divHeadReportingQuarterCheck_CheckedChanged);
			// 
			// divHeadJudgmentDateLabel
			// 
			resources.ApplyResources(this.divHeadJudgmentDateLabel, "divHeadJudgmentDateLabel");
			this.divHeadJudgmentDateLabel.Name = "divHeadJudgmentDateLabel";
			// 
			// divHeadJudgmentDate
			// 
			this.divHeadJudgmentDate.Checked = false;
			resources.ApplyResources(this.divHeadJudgmentDate, "divHeadJudgmentDate");
			this.divHeadJudgmentDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom;
			this.divHeadJudgmentDate.Name = "divHeadJudgmentDate";
			this.divHeadJudgmentDate.ShowCheckBox = true;
			this.divHeadJudgmentDate.ShowUpDown = true;
			this.toolTip1.SetToolTip(this.divHeadJudgmentDate, resources.GetString("divHeadJudgmentDate.ToolTip"));
			// 
			// divHeadCourtDepartmentNumber
			// 
			resources.ApplyResources(this.divHeadCourtDepartmentNumber, "divHeadCourtDepartmentNumber");
			this.divHeadCourtDepartmentNumber.Name = "divHeadCourtDepartmentNumber";
			this.divHeadCourtDepartmentNumber.ReadOnly = true;
			this.toolTip1.SetToolTip(this.divHeadCourtDepartmentNumber, resources.GetString("divHeadCourtDepartmentNumber.ToolTip"));
			// 
			// divHeadCaseYear
			// 
			resources.ApplyResources(this.divHeadCaseYear, "divHeadCaseYear");
			this.divHeadCaseYear.IntegerPlaces = 2;
			this.divHeadCaseYear.InvalidValuesMax = 0;
			this.divHeadCaseYear.InvalidValuesMin = 0;
			this.divHeadCaseYear.MaxLength = 2;
			this.divHeadCaseYear.MinMaxJump = true;
			this.divHeadCaseYear.Name = "divHeadCaseYear";
			this.toolTip1.SetToolTip(this.divHeadCaseYear, resources.GetString("divHeadCaseYear.ToolTip"));
			this.divHeadCaseYear.UseInvalidValues = true;
			// 
			// divHeadCaseNumber
			// 
			resources.ApplyResources(this.divHeadCaseNumber, "divHeadCaseNumber");
			this.divHeadCaseNumber.Name = "divHeadCaseNumber";
			this.toolTip1.SetToolTip(this.divHeadCaseNumber, resources.GetString("divHeadCaseNumber.ToolTip"));
			// 
			// divSaveButton
			// 
			resources.ApplyResources(this.divSaveButton, "divSaveButton");
			this.divSaveButton.Name = "divSaveButton";
			this.divSaveButton.UseVisualStyleBackColor = true;
			this.divSaveButton.Click += new System.EventHandler(this.divSaveButton_Click);
			// 
			// divSearchButton
			// 
			resources.ApplyResources(this.divSearchButton, "divSearchButton");
			this.divSearchButton.Name = "divSearchButton";
			this.divSearchButton.UseVisualStyleBackColor = true;
			this.divSearchButton.Click += new System.EventHandler(this.divSearchButton_Click);
			// 
			// divAddButton
			// 
			resources.ApplyResources(this.divAddButton, "divAddButton");
			this.divAddButton.Name = "divAddButton";
			this.divAddButton.UseVisualStyleBackColor = true;
			this.divAddButton.Click += new System.EventHandler(this.divAddButton_Click);
			// 
			// divHeadCaseYearLabel
			// 
			resources.ApplyResources(this.divHeadCaseYearLabel, "divHeadCaseYearLabel");
			this.divHeadCaseYearLabel.Name = "divHeadCaseYearLabel";
			// 
			// divHeadCaseNumberLabel
			// 
			resources.ApplyResources(this.divHeadCaseNumberLabel, "divHeadCaseNumberLabel");
			this.divHeadCaseNumberLabel.Name = "divHeadCaseNumberLabel";
			// 
			// divHeadCourtDepartmentSignLabel
			// 
			resources.ApplyResources(this.divHeadCourtDepartmentSignLabel, "divHeadCourtDepartmentSignLabel");
			this.divHeadCourtDepartmentSignLabel.Name = "divHeadCourtDepartmentSignLabel";
			// 
			// divHeadCourtDepartmentNumberLabel
			// 
			resources.ApplyResources(this.divHeadCourtDepartmentNumberLabel, "divHeadCourtDepartmentNumberLabel");
			this.divHeadCourtDepartmentNumberLabel.Name = "divHeadCourtDepartmentNumberLabel";
			// 
			// divorceDGV
			// 
			this.divorceDGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
			resources.ApplyResources(this.divorceDGV, "divorceDGV");
			this.divorceDGV.Name = "divorceDGV";
			// 
			// panel1
			// 
			resources.ApplyResources(this.panel1, "panel1");
			this.panel1.Name = "panel1";
			// 
			// groupBox1
			// 
			this.groupBox1.Controls.Add(this.divReportingYear);
			this.groupBox1.Controls.Add(this.divRegistrationVoivodship);
			this.groupBox1.Controls.Add(this.divCaseSignatureLabel);
			this.groupBox1.Controls.Add(this.divCaseYear);
			this.groupBox1.Controls.Add(this.divReportingQuarter);
			this.groupBox1.Controls.Add(this.divCaseNumber);
			this.groupBox1.Controls.Add(this.divRegistrationVoivodshipLabel);
			this.groupBox1.Controls.Add(this.divReportingQuarterLabel);
			this.groupBox1.Controls.Add(this.divReportingYearLabel);
			this.groupBox1.Controls.Add(this.divCourtDepartmentSign);
			this.groupBox1.Controls.Add(this.divCourtDepartmentNumber);
			resources.ApplyResources(this.groupBox1, "groupBox1");
			this.groupBox1.Name = "groupBox1";
			this.groupBox1.TabStop = false;
			// 
			// divReportingYear
			// 
			resources.ApplyResources(this.divReportingYear, "divReportingYear");
			this.divReportingYear.Name = "divReportingYear";
			this.divReportingYear.ReadOnly = true;
			// 
			// divRegistrationVoivodship
			// 
			resources.ApplyResources(this.divRegistrationVoivodship, "divRegistrationVoivodship");
			this.divRegistrationVoivodship.Name = "divRegistrationVoivodship";
			this.divRegistrationVoivodship.ReadOnly = true;
			// 
			// divCaseSignatureLabel
			// 
			resources.ApplyResources(this.divCaseSignatureLabel, "divCaseSignatureLabel");
			this.divCaseSignatureLabel.Name = "divCaseSignatureLabel";
			// 
			// divCaseYear
			// 
			resources.ApplyResources(this.divCaseYear, "divCaseYear");
			this.divCaseYear.Name = "divCaseYear";
			this.divCaseYear.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.divCaseYear_KeyPress);
			// 
			// divReportingQuarter
			// 
			resources.ApplyResources(this.divReportingQuarter, "divReportingQuarter");
			this.divReportingQuarter.Maximum = new decimal(new int[] {
            4,
            0,
            0,
            0});
			this.divReportingQuarter.Minimum = new decimal(new int[] {
            1,
            0,
            0,
            0});
			this.divReportingQuarter.Name = "divReportingQuarter";
			this.divReportingQuarter.Value = new decimal(new int[] {
            1,
            0,
            0,
            0});
			// 
			// divCaseNumber
			// 
			resources.ApplyResources(this.divCaseNumber, "divCaseNumber");
			this.divCaseNumber.Name = "divCaseNumber";
			this.divCaseNumber.Leave += new System.EventHandler(this.divCaseNumber_Leave);
			this.divCaseNumber.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.divCaseNumber_KeyPress);
			// 
			// divRegistrationVoivodshipLabel
			// 
			resources.ApplyResources(this.divRegistrationVoivodshipLabel, "divRegistrationVoivodshipLabel");
			this.divRegistrationVoivodshipLabel.Name = "divRegistrationVoivodshipLabel";
			// 
			// divReportingQuarterLabel
			// 
			resources.ApplyResources(this.divReportingQuarterLabel, "divReportingQuarterLabel");
			this.divReportingQuarterLabel.Name = "divReportingQuarterLabel";
			// 
			// divReportingYearLabel
			// 
			resources.ApplyResources(this.divReportingYearLabel, "divReportingYearLabel");
			this.divReportingYearLabel.Name = "divReportingYearLabel";
			// 
			// divCourtDepartmentSign
			// 
			resources.ApplyResources(this.divCourtDepartmentSign, "divCourtDepartmentSign");
			this.divCourtDepartmentSign.Name = "divCourtDepartmentSign";
			this.divCourtDepartmentSign.ReadOnly = true;
			// 
			// divCourtDepartmentNumber
			// 
			resources.ApplyResources(this.divCourtDepartmentNumber, "divCourtDepartmentNumber");
			this.divCourtDepartmentNumber.Name = "divCourtDepartmentNumber";
			this.divCourtDepartmentNumber.ReadOnly = true;
			// 
			// groupBox4
			// 
			resources.ApplyResources(this.groupBox4, "groupBox4");
			this.groupBox4.Controls.Add(this.divLocalityLabel);
			this.groupBox4.Controls.Add(this.divCommuneLabel);
			this.groupBox4.Controls.Add(this.divPoviatLabel);
			this.groupBox4.Controls.Add(this.divVoivodshipLabel);
			this.groupBox4.Controls.Add(this.divCountryLabel);
			this.groupBox4.Controls.Add(this.divIncomeSourceLabel);
			this.groupBox4.Controls.Add(this.groupBox6);
			this.groupBox4.Controls.Add(this.divNationalityLabel);
			this.groupBox4.Controls.Add(this.divLocationLabel);
			this.groupBox4.Controls.Add(this.divLaborStatusLabel);
			this.groupBox4.Controls.Add(this.groupBox5);
			this.groupBox4.Controls.Add(this.divEducationLabel);
			this.groupBox4.Controls.Add(this.divDateOfBirthLabel);
			this.groupBox4.Name = "groupBox4";
			this.groupBox4.TabStop = false;
			// 
			// divLocalityLabel
			// 
			resources.ApplyResources(this.divLocalityLabel, "divLocalityLabel");
			this.divLocalityLabel.Name = "divLocalityLabel";
			// 
			// divCommuneLabel
			// 
			resources.ApplyResources(this.divCommuneLabel, "divCommuneLabel");
			this.divCommuneLabel.Name = "divCommuneLabel";
			// 
			// divPoviatLabel
			// 
			resources.ApplyResources(this.divPoviatLabel, "divPoviatLabel");
			this.divPoviatLabel.Name = "divPoviatLabel";
			// 
			// divVoivodshipLabel
			// 
			resources.ApplyResources(this.divVoivodshipLabel, "divVoivodshipLabel");
			this.divVoivodshipLabel.Name = "divVoivodshipLabel";
			// 
			// divCountryLabel
			// 
			resources.ApplyResources(this.divCountryLabel, "divCountryLabel");
			this.divCountryLabel.Name = "divCountryLabel";
			// 
			// divIncomeSourceLabel
			// 
			resources.ApplyResources(this.divIncomeSourceLabel, "divIncomeSourceLabel");
			this.divIncomeSourceLabel.Name = "divIncomeSourceLabel";
			// 
			// groupBox6
			// 
			this.groupBox6.Controls.Add(this.divWomanCountry);
			this.groupBox6.Controls.Add(this.divWomanNationality);
			this.groupBox6.Controls.Add(this.divWomanLocation);
			this.groupBox6.Controls.Add(this.divWomanIncomeSource);
			this.groupBox6.Controls.Add(this.divWomanLaborStatus);
			this.groupBox6.Controls.Add(this.divWomanEducation);
			this.groupBox6.Controls.Add(this.divWomanDateOfBirth);
			resources.ApplyResources(this.groupBox6, "groupBox6");
			this.groupBox6.Name = "groupBox6";
			this.groupBox6.TabStop = false;
			// 
			// divWomanCountry
			// 
			this.divWomanCountry.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest;
			this.divWomanCountry.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
			this.divWomanCountry.DropDownWidth = 355;
			resources.ApplyResources(this.divWomanCountry, "divWomanCountry");
			this.divWomanCountry.FormattingEnabled = true;
			this.divWomanCountry.Name = "divWomanCountry";
			this.divWomanCountry.Sorted = true;
			this.divWomanCountry.SelectedIndexChanged += new System.EventHandler(this.Country_SelectedIndexChanged);
			// 
			// divWomanNationality
			// 
			this.divWomanNationality.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest;
			this.divWomanNationality.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
			this.divWomanNationality.DropDownWidth = 355;
			resources.ApplyResources(this.divWomanNationality, "divWomanNationality");
			this.divWomanNationality.FormattingEnabled = true;
			this.divWomanNationality.Name = "divWomanNationality";
			this.divWomanNationality.Sorted = true;
			// 
			// divWomanLocation
			// 
			this.divWomanLocation.Controls.Add(this.divWomanInsertCourtSymbol);
			this.divWomanLocation.Controls.Add(this.divWomanCommune);
			this.divWomanLocation.Controls.Add(this.divWomanVoivodship);
			this.divWomanLocation.Controls.Add(this.divWomanLocality);
			this.divWomanLocation.Controls.Add(this.divWomanPoviat);
			resources.ApplyResources(this.divWomanLocation, "divWomanLocation");
			this.divWomanLocation.Name = "divWomanLocation";
			// 
			// divWomanInsertCourtSymbol
			// 
			resources.ApplyResources(this.divWomanInsertCourtSymbol, "divWomanInsertCourtSymbol");
			this.divWomanInsertCourtSymbol.Name = "divWomanInsertCourtSymbol";
			this.divWomanInsertCourtSymbol.UseVisualStyleBackColor = true;
			this.divWomanInsertCourtSymbol.CheckedChanged += new System.EventHandler(this.divWomanInsertCourtSymbol_CheckedChanged);
			// 
			// divWomanCommune
			// 
			this.divWomanCommune.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest;
			this.divWomanCommune.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
			this.divWomanCommune.DropDownWidth = 340;
			this.divWomanCommune.FormattingEnabled = true;
			resources.ApplyResources(this.divWomanCommune, "divWomanCommune");
			this.divWomanCommune.Name = "divWomanCommune";
			this.divWomanCommune.Sorted = true;
			this.divWomanCommune.SelectedIndexChanged += new System.EventHandler(this.Commune_SelectedIndexChanged);
			// 
			// divWomanVoivodship
			// 
			this.divWomanVoivodship.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest;
			this.divWomanVoivodship.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
			this.divWomanVoivodship.FormattingEnabled = true;
			resources.ApplyResources(this.divWomanVoivodship, "divWomanVoivodship");
			this.divWomanVoivodship.Name = "divWomanVoivodship";
			this.divWomanVoivodship.Sorted = true;
			this.divWomanVoivodship.SelectedIndexChanged += new System.EventHandler(this.Voivodship_SelectedIndexChanged);
			// 
			// divWomanLocality
			// 
			this.divWomanLocality.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest;
			this.divWomanLocality.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
			this.divWomanLocality.FormattingEnabled = true;
			resources.ApplyResources(this.divWomanLocality, "divWomanLocality");
			this.divWomanLocality.Name = "divWomanLocality";
			this.divWomanLocality.Sorted = true;
			// 
			// divWomanPoviat
			// 
			this.divWomanPoviat.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest;
			this.divWomanPoviat.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
			this.divWomanPoviat.FormattingEnabled = true;
			resources.ApplyResources(this.divWomanPoviat, "divWomanPoviat");
			this.divWomanPoviat.Name = "divWomanPoviat";
			this.divWomanPoviat.Sorted = true;
			this.divWomanPoviat.SelectedIndexChanged += new System.EventHandler(this.Poviat_SelectedIndexChanged);
			// 
			// divWomanIncomeSource
			// 
			this.divWomanIncomeSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			resources.ApplyResources(this.divWomanIncomeSource, "divWomanIncomeSource");
			this.divWomanIncomeSource.FormattingEnabled = true;
			this.divWomanIncomeSource.Name = "divWomanIncomeSource";
			// 
			// divWomanLaborStatus
			// 
			this.divWomanLaborStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			resources.ApplyResources(this.divWomanLaborStatus, "divWomanLaborStatus");
			this.divWomanLaborStatus.FormattingEnabled = true;
			this.divWomanLaborStatus.Name = "divWomanLaborStatus";
			this.divWomanLaborStatus.SelectedIndexChanged += new System.EventHandler(this.LaborStatus_SelectedIndexChanged);
			// 
			// divWomanEducation
			// 
			this.divWomanEducation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			resources.ApplyResources(this.divWomanEducation, "divWomanEducation");
			this.divWomanEducation.FormattingEnabled = true;
			this.divWomanEducation.Name = "divWomanEducation";
			// 
			// divWomanDateOfBirth
			// 
			resources.ApplyResources(this.divWomanDateOfBirth, "divWomanDateOfBirth");
			this.divWomanDateOfBirth.Name = "divWomanDateOfBirth";
			// 
			// divNationalityLabel
			// 
			resources.ApplyResources(this.divNationalityLabel, "divNationalityLabel");
			this.divNationalityLabel.Name = "divNationalityLabel";
			// 
			// divLocationLabel
			// 
			resources.ApplyResources(this.divLocationLabel, "divLocationLabel");
			this.divLocationLabel.Name = "divLocationLabel";
			// 
			// divLaborStatusLabel
			// 
			resources.ApplyResources(this.divLaborStatusLabel, "divLaborStatusLabel");
			this.divLaborStatusLabel.Name = "divLaborStatusLabel";
			// 
			// groupBox5
			// 
			this.groupBox5.Controls.Add(this.divManCountry);
			this.groupBox5.Controls.Add(this.divManNationality);
			this.groupBox5.Controls.Add(this.divManLocation);
			this.groupBox5.Controls.Add(this.divManIncomeSource);
			this.groupBox5.Controls.Add(this.divManLaborStatus);
			this.groupBox5.Controls.Add(this.divManEducation);
			this.groupBox5.Controls.Add(this.divManDateOfBirth);
			resources.ApplyResources(this.groupBox5, "groupBox5");
			this.groupBox5.Name = "groupBox5";
			this.groupBox5.TabStop = false;
			// 
			// divManCountry
			// 
			this.divManCountry.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest;
			this.divManCountry.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
			this.divManCountry.DropDownWidth = 355;
			resources.ApplyResources(this.divManCountry, "divManCountry");
			this.divManCountry.FormattingEnabled = true;
			this.divManCountry.Name = "divManCountry";
			this.divManCountry.Sorted = true;
			this.divManCountry.SelectedIndexChanged += new System.EventHandler(this.Country_SelectedIndexChanged);
			// 
			// divManNationality
			// 
			this.divManNationality.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest;
			this.divManNationality.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
			this.divManNationality.DropDownWidth = 355;
			resources.ApplyResources(this.divManNationality, "divManNationality");
			this.divManNationality.FormattingEnabled = true;
			this.divManNationality.Name = "divManNationality";
			this.divManNationality.Sorted = true;
			// 
			// divManLocation
			// 
			this.divManLocation.Controls.Add(this.divManInsertCourtSymbol);
			this.divManLocation.Controls.Add(this.divManCommune);
			this.divManLocation.Controls.Add(this.divManVoivodship);
			this.divManLocation.Controls.Add(this.divManLocality);
			this.divManLocation.Controls.Add(this.divManPoviat);
			resources.ApplyResources(this.divManLocation, "divManLocation");
			this.divManLocation.Name = "divManLocation";
			// 
			// divManInsertCourtSymbol
			// 
			resources.ApplyResources(this.divManInsertCourtSymbol, "divManInsertCourtSymbol");
			this.divManInsertCourtSymbol.Name = "divManInsertCourtSymbol";
			this.divManInsertCourtSymbol.UseVisualStyleBackColor = true;
			this.divManInsertCourtSymbol.CheckedChanged += new System.EventHandler(this.divManInsertCourtSymbol_CheckedChanged);
			// 
			// divManCommune
			// 
			this.divManCommune.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest;
			this.divManCommune.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
			this.divManCommune.DropDownWidth = 340;
			this.divManCommune.FormattingEnabled = true;
			resources.ApplyResources(this.divManCommune, "divManCommune");
			this.divManCommune.Name = "divManCommune";
			this.divManCommune.Sorted = true;
			this.divManCommune.SelectedIndexChanged += new System.EventHandler(this.Commune_SelectedIndexChanged);
			// 
			// divManVoivodship
			// 
			this.divManVoivodship.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest;
			this.divManVoivodship.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
			this.divManVoivodship.FormattingEnabled = true;
			resources.ApplyResources(this.divManVoivodship, "divManVoivodship");
			this.divManVoivodship.Name = "divManVoivodship";
			this.divManVoivodship.Sorted = true;
			this.divManVoivodship.SelectedIndexChanged += new System.EventHandler(this.Voivodship_SelectedIndexChanged);
			// 
			// divManLocality
			// 
			this.divManLocality.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest;
			this.divManLocality.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
			this.divManLocality.FormattingEnabled = true;
			resources.ApplyResources(this.divManLocality, "divManLocality");
			this.divManLocality.Name = "divManLocality";
			this.divManLocality.Sorted = true;
			// 
			// divManPoviat
			// 
			this.divManPoviat.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest;
			this.divManPoviat.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
			this.divManPoviat.FormattingEnabled = true;
			resources.ApplyResources(this.divManPoviat, "divManPoviat");
			this.divManPoviat.Name = "divManPoviat";
			this.divManPoviat.Sorted = true;
			this.divManPoviat.SelectedIndexChanged += new System.EventHandler(this.Poviat_SelectedIndexChanged);
			// 
			// divManIncomeSource
			// 
			this.divManIncomeSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			resources.ApplyResources(this.divManIncomeSource, "divManIncomeSource");
			this.divManIncomeSource.FormattingEnabled = true;
			this.divManIncomeSource.Name = "divManIncomeSource";
			// 
			// divManLaborStatus
			// 
			this.divManLaborStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			resources.ApplyResources(this.divManLaborStatus, "divManLaborStatus");
			this.divManLaborStatus.FormattingEnabled = true;
			this.divManLaborStatus.Name = "divManLaborStatus";
			this.divManLaborStatus.SelectedIndexChanged += new System.EventHandler(this.LaborStatus_SelectedIndexChanged);
			// 
			// divManEducation
			// 
			this.divManEducation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			resources.ApplyResources(this.divManEducation, "divManEducation");
			this.divManEducation.FormattingEnabled = true;
			this.divManEducation.Name = "divManEducation";
			// 
			// divManDateOfBirth
			// 
			resources.ApplyResources(this.divManDateOfBirth, "divManDateOfBirth");
			this.divManDateOfBirth.Name = "divManDateOfBirth";
			// 
			// divEducationLabel
			// 
			resources.ApplyResources(this.divEducationLabel, "divEducationLabel");
			this.divEducationLabel.Name = "divEducationLabel";
			// 
			// divDateOfBirthLabel
			// 
			resources.ApplyResources(this.divDateOfBirthLabel, "divDateOfBirthLabel");
			this.divDateOfBirthLabel.Name = "divDateOfBirthLabel";
			// 
			// groupBox2
			// 
			this.groupBox2.Controls.Add(this.divMarriageActLabel);
			this.groupBox2.Controls.Add(this.divOfficeLocalityLabel);
			this.groupBox2.Controls.Add(this.divOfficeVoivodshipLabel);
			this.groupBox2.Controls.Add(this.divOfficeLabel);
			this.groupBox2.Controls.Add(this.divOfficePanel);
			this.groupBox2.Controls.Add(this.divOfficeEnabled);
			this.groupBox2.Controls.Add(this.divMarriageBreakdownReason3);
			this.groupBox2.Controls.Add(this.divMarriageBreakdownReason2);
			this.groupBox2.Controls.Add(this.divMarriageBreakdownReasonsLabel);
			this.groupBox2.Controls.Add(this.divMarriageBreakdownReason1);
			this.groupBox2.Controls.Add(this.divActionKindLabel);
			this.groupBox2.Controls.Add(this.divActionKind);
			this.groupBox2.Controls.Add(this.divDefendantConsentLabel);
			this.groupBox2.Controls.Add(this.divDefendantConsent);
			this.groupBox2.Controls.Add(this.divMarriageBreakdownCulpritLabel);
			this.groupBox2.Controls.Add(this.divMarriageBreakdownCulprit);
			this.groupBox2.Controls.Add(this.divActionBroughtByLabel);
			this.groupBox2.Controls.Add(this.divActionBroughtBy);
			this.groupBox2.Controls.Add(this.divSeparationDecisionDateLabel);
			this.groupBox2.Controls.Add(this.divSeparationDecisionDate);
			this.groupBox2.Controls.Add(this.divSeparationRemainedLabel);
			this.groupBox2.Controls.Add(this.divSeparationRemained);
			this.groupBox2.Controls.Add(this.divEntryAmountLabel);
			this.groupBox2.Controls.Add(this.divEntryAmount);
			this.groupBox2.Controls.Add(this.divMarriageContractingDateLabel);
			this.groupBox2.Controls.Add(this.divActionLodgingDateLabel);
			this.groupBox2.Controls.Add(this.divJudgmentValidationDateLabel);
			this.groupBox2.Controls.Add(this.divMarriageContractingDate);
			this.groupBox2.Controls.Add(this.divActionLodgingDate);
			this.groupBox2.Controls.Add(this.divJudgmentValidationDate);
			this.groupBox2.Controls.Add(this.divJudgmentPassingDateLabel);
			this.groupBox2.Controls.Add(this.divJudgmentPassingDate);
			resources.ApplyResources(this.groupBox2, "groupBox2");
			this.groupBox2.Name = "groupBox2";
			this.groupBox2.TabStop = false;
			// 
			// divMarriageActLabel
			// 
			resources.ApplyResources(this.divMarriageActLabel, "divMarriageActLabel");
			this.divMarriageActLabel.Name = "divMarriageActLabel";
			// 
			// divOfficeLocalityLabel
			// 
			resources.ApplyResources(this.divOfficeLocalityLabel, "divOfficeLocalityLabel");
			this.divOfficeLocalityLabel.Name = "divOfficeLocalityLabel";
			// 
			// divOfficeVoivodshipLabel
			// 
			resources.ApplyResources(this.divOfficeVoivodshipLabel, "divOfficeVoivodshipLabel");
			this.divOfficeVoivodshipLabel.Name = "divOfficeVoivodshipLabel";
			// 
			// divOfficeLabel
			// 
			resources.ApplyResources(this.divOfficeLabel, "divOfficeLabel");
			this.divOfficeLabel.Name = "divOfficeLabel";
			// 
			// divOfficePanel
			// 
			this.divOfficePanel.Controls.Add(this.divMarriageActNumber);
			this.divOfficePanel.Controls.Add(this.divMarriageActYear);
			this.divOfficePanel.Controls.Add(this.label1);
			this.divOfficePanel.Controls.Add(this.divOfficeVoivodship);
			this.divOfficePanel.Controls.Add(this.divOfficeLocality);
			this.divOfficePanel.Controls.Add(this.divMarriageAct);
			resources.ApplyResources(this.divOfficePanel, "divOfficePanel");
			this.divOfficePanel.Name = "divOfficePanel";
			// 
			// divMarriageActNumber
			// 
			resources.ApplyResources(this.divMarriageActNumber, "divMarriageActNumber");
			this.divMarriageActNumber.Name = "divMarriageActNumber";
			this.divMarriageActNumber.Leave += new System.EventHandler(this.divMarriageActNumber_Leave);
			this.divMarriageActNumber.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.divMarriageActNumber_KeyPress);
			// 
			// divMarriageActYear
			// 
			resources.ApplyResources(this.divMarriageActYear, "divMarriageActYear");
			this.divMarriageActYear.Name = "divMarriageActYear";
			this.divMarriageActYear.Leave += new System.EventHandler(this.divMarriageActYear_Leave);
			this.divMarriageActYear.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.divMarriageActYear_KeyPress);
			// 
			// label1
			// 
			resources.ApplyResources(this.label1, "label1");
			this.label1.Name = "label1";
			// 
			// divOfficeVoivodship
			// 
			this.divOfficeVoivodship.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest;
			this.divOfficeVoivodship.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
			resources.ApplyResources(this.divOfficeVoivodship, "divOfficeVoivodship");
			this.divOfficeVoivodship.FormattingEnabled = true;
			this.divOfficeVoivodship.Name = "divOfficeVoivodship";
			this.divOfficeVoivodship.Sorted = true;
			this.divOfficeVoivodship.SelectedIndexChanged += new System.EventHandler(this.divOfficeVoivodship_SelectedIndexChanged);
			// 
			// divOfficeLocality
			// 
			this.divOfficeLocality.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest;
			this.divOfficeLocality.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
			resources.ApplyResources(this.divOfficeLocality, "divOfficeLocality");
			this.divOfficeLocality.FormattingEnabled = true;
			this.divOfficeLocality.Name = "divOfficeLocality";
			this.divOfficeLocality.Sorted = true;
			// 
			// divMarriageAct
			// 
			this.divMarriageAct.BorderStyle = System.Windows.Forms.BorderStyle.None;
			resources.ApplyResources(this.divMarriageAct, "divMarriageAct");
			this.divMarriageAct.Name = "divMarriageAct";
			this.divMarriageAct.ReadOnly = true;
			// 
			// divOfficeEnabled
			// 
			resources.ApplyResources(this.divOfficeEnabled, "divOfficeEnabled");
			this.divOfficeEnabled.Checked = true;
			this.divOfficeEnabled.CheckState = System.Windows.Forms.CheckState.Checked;
			this.divOfficeEnabled.Name = "divOfficeEnabled";
			this.divOfficeEnabled.UseVisualStyleBackColor = true;
			this.divOfficeEnabled.CheckedChanged += new System.EventHandler(this.divOfficeEnabled_CheckedChanged);
			// 
			// divMarriageBreakdownReason3
			// 
			this.divMarriageBreakdownReason3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			resources.ApplyResources(this.divMarriageBreakdownReason3, "divMarriageBreakdownReason3");
			this.divMarriageBreakdownReason3.FormattingEnabled = true;
			this.divMarriageBreakdownReason3.Name = "divMarriageBreakdownReason3";
			// 
			// divMarriageBreakdownReason2
			// 
			this.divMarriageBreakdownReason2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			resources.ApplyResources(this.divMarriageBreakdownReason2, "divMarriageBreakdownReason2");
			this.divMarriageBreakdownReason2.FormattingEnabled = true;
			this.divMarriageBreakdownReason2.Name = "divMarriageBreakdownReason2";
			this.divMarriageBreakdownReason2.SelectedIndexChanged += new System.EventHandler(this.divMarriageBreakdownReason2_SelectedIndexChanged);
			// 
			// divMarriageBreakdownReasonsLabel
			// 
			resources.ApplyResources(this.divMarriageBreakdownReasonsLabel, "divMarriageBreakdownReasonsLabel");
			this.divMarriageBreakdownReasonsLabel.Name = "divMarriageBreakdownReasonsLabel";
			// 
			// divMarriageBreakdownReason1
			// 
			this.divMarriageBreakdownReason1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			resources.ApplyResources(this.divMarriageBreakdownReason1, "divMarriageBreakdownReason1");
			this.divMarriageBreakdownReason1.FormattingEnabled = true;
			this.divMarriageBreakdownReason1.Name = "divMarriageBreakdownReason1";
			// 
			// divActionKindLabel
			// 
			resources.ApplyResources(this.divActionKindLabel, "divActionKindLabel");
			this.divActionKindLabel.Name = "divActionKindLabel";
			// 
			// divActionKind
			// 
			this.divActionKind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			resources.ApplyResources(this.divActionKind, "divActionKind");
			this.divActionKind.FormattingEnabled = true;
			this.divActionKind.Name = "divActionKind";
			// 
			// divDefendantConsentLabel
			// 
			resources.ApplyResources(this.divDefendantConsentLabel, "divDefendantConsentLabel");
			this.divDefendantConsentLabel.Name = "divDefendantConsentLabel";
			// 
			// divDefendantConsent
			// 
			this.divDefendantConsent.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			resources.ApplyResources(this.divDefendantConsent, "divDefendantConsent");
			this.divDefendantConsent.FormattingEnabled = true;
			this.divDefendantConsent.Name = "divDefendantConsent";
			// 
			// divMarriageBreakdownCulpritLabel
			// 
			resources.ApplyResources(this.divMarriageBreakdownCulpritLabel, "divMarriageBreakdownCulpritLabel");
			this.divMarriageBreakdownCulpritLabel.Name = "divMarriageBreakdownCulpritLabel";
			// 
			// divMarriageBreakdownCulprit
			// 
			this.divMarriageBreakdownCulprit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			resources.ApplyResources(this.divMarriageBreakdownCulprit, "divMarriageBreakdownCulprit");
			this.divMarriageBreakdownCulprit.FormattingEnabled = true;
			this.divMarriageBreakdownCulprit.Name = "divMarriageBreakdownCulprit";
			this.divMarriageBreakdownCulprit.SelectedIndexChanged += new System.EventHandler(this.SetDivDefendantConsent);
			// 
			// divActionBroughtByLabel
			// 
			resources.ApplyResources(this.divActionBroughtByLabel, "divActionBroughtByLabel");
			this.divActionBroughtByLabel.Name = "divActionBroughtByLabel";
			// 
			// divActionBroughtBy
			// 
			this.divActionBroughtBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			resources.ApplyResources(this.divActionBroughtBy, "divActionBroughtBy");
			this.divActionBroughtBy.FormattingEnabled = true;
			this.divActionBroughtBy.Name = "divActionBroughtBy";
			this.divActionBroughtBy.SelectedIndexChanged += new System.EventHandler(this.SetDivDefendantConsent);
			// 
			// divSeparationDecisionDateLabel
			// 
			resources.ApplyResources(this.divSeparationDecisionDateLabel, "divSeparationDecisionDateLabel");
			this.divSeparationDecisionDateLabel.Name = "divSeparationDecisionDateLabel";
			// 
			// divSeparationDecisionDate
			// 
			resources.ApplyResources(this.divSeparationDecisionDate, "divSeparationDecisionDate");
			this.divSeparationDecisionDate.Name = "divSeparationDecisionDate";
			this.divSeparationDecisionDate.EnabledChanged += new System.EventHandler(this.DateTimePicker_EnabledChanged);
			// 
			// divSeparationRemainedLabel
			// 
			resources.ApplyResources(this.divSeparationRemainedLabel, "divSeparationRemainedLabel");
			this.divSeparationRemainedLabel.Name = "divSeparationRemainedLabel";
			// 
			// divSeparationRemained
			// 
			this.divSeparationRemained.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			resources.ApplyResources(this.divSeparationRemained, "divSeparationRemained");
			this.divSeparationRemained.FormattingEnabled = true;
			this.divSeparationRemained.Name = "divSeparationRemained";
			this.divSeparationRemained.SelectedIndexChanged += new System.EventHandler(this.divSeparationRemained_SelectedIndexChanged);
			// 
			// divEntryAmountLabel
			// 
			resources.ApplyResources(this.divEntryAmountLabel, "divEntryAmountLabel");
			this.divEntryAmountLabel.Name = "divEntryAmountLabel";
			// 
			// divEntryAmount
			// 
			resources.ApplyResources(this.divEntryAmount, "divEntryAmount");
			this.divEntryAmount.Maximum = new decimal(new int[] {
            99999,
            0,
            0,
            0});
			this.divEntryAmount.Name = "divEntryAmount";
			// 
			// divMarriageContractingDateLabel
			// 
			resources.ApplyResources(this.divMarriageContractingDateLabel, "divMarriageContractingDateLabel");
			this.divMarriageContractingDateLabel.Name = "divMarriageContractingDateLabel";
			// 
			// divActionLodgingDateLabel
			// 
			resources.ApplyResources(this.divActionLodgingDateLabel, "divActionLodgingDateLabel");
			this.divActionLodgingDateLabel.Name = "divActionLodgingDateLabel";
			// 
			// divJudgmentValidationDateLabel
			// 
			resources.ApplyResources(this.divJudgmentValidationDateLabel, "divJudgmentValidationDateLabel");
			this.divJudgmentValidationDateLabel.Name = "divJudgmentValidationDateLabel";
			// 
			// divMarriageContractingDate
			// 
			resources.ApplyResources(this.divMarriageContractingDate, "divMarriageContractingDate");
			this.divMarriageContractingDate.Name = "divMarriageContractingDate";
			// 
			// divActionLodgingDate
			// 
			resources.ApplyResources(this.divActionLodgingDate, "divActionLodgingDate");
			this.divActionLodgingDate.Name = "divActionLodgingDate";
			// 
			// divJudgmentValidationDate
			// 
			resources.ApplyResources(this.divJudgmentValidationDate, "divJudgmentValidationDate");
			this.divJudgmentValidationDate.Name = "divJudgmentValidationDate";
			// 
			// divJudgmentPassingDateLabel
			// 
			resources.ApplyResources(this.divJudgmentPassingDateLabel, "divJudgmentPassingDateLabel");
			this.divJudgmentPassingDateLabel.Name = "divJudgmentPassingDateLabel";
			// 
			// divJudgmentPassingDate
			// 
			resources.ApplyResources(this.divJudgmentPassingDate, "divJudgmentPassingDate");
			this.divJudgmentPassingDate.Name = "divJudgmentPassingDate";
			// 
			// groupBox3
			// 
			this.groupBox3.Controls.Add(this.divParentalAuthorityEntrustedTo3);
			this.groupBox3.Controls.Add(this.divParentalAuthorityEntrustedTo2);
			this.groupBox3.Controls.Add(this.divApartmentJudgmentLabel);
			this.groupBox3.Controls.Add(this.divApartmentJudgment);
			this.groupBox3.Controls.Add(this.divCommonApartmentLabel);
			this.groupBox3.Controls.Add(this.divCommonApartment);
			this.groupBox3.Controls.Add(this.divAlimonyAmountLabel);
			this.groupBox3.Controls.Add(this.divAlimonyAmount);
			this.groupBox3.Controls.Add(this.divParentalAuthorityEntrustedToLabel);
			this.groupBox3.Controls.Add(this.divParentalAuthorityEntrustedTo1);
			this.groupBox3.Controls.Add(this.divChild8DateOfBirthLabel);
			this.groupBox3.Controls.Add(this.divChild8DateOfBirth);
			this.groupBox3.Controls.Add(this.divChild7DateOfBirthLabel);
			this.groupBox3.Controls.Add(this.divChild7DateOfBirth);
			this.groupBox3.Controls.Add(this.divChild6DateOfBirthLabel);
			this.groupBox3.Controls.Add(this.divChild6DateOfBirth);
			this.groupBox3.Controls.Add(this.divChild5DateOfBirthLabel);
			this.groupBox3.Controls.Add(this.divChild5DateOfBirth);
			this.groupBox3.Controls.Add(this.divChild4DateOfBirthLabel);
			this.groupBox3.Controls.Add(this.divChild4DateOfBirth);
			this.groupBox3.Controls.Add(this.divChild3DateOfBirthLabel);
			this.groupBox3.Controls.Add(this.divChild3DateOfBirth);
			this.groupBox3.Controls.Add(this.divChild2DateOfBirthLabel);
			this.groupBox3.Controls.Add(this.divChild2DateOfBirth);
			this.groupBox3.Controls.Add(this.divChild1DateOfBirthLabel);
			this.groupBox3.Controls.Add(this.divChild1DateOfBirth);
			this.groupBox3.Controls.Add(this.divChildrenNumberLabel);
			this.groupBox3.Controls.Add(this.divChildrenNumber);
			resources.ApplyResources(this.groupBox3, "groupBox3");
			this.groupBox3.Name = "groupBox3";
			this.groupBox3.TabStop = false;
			this.groupBox3.EnabledChanged += new System.EventHandler(this.DateTimePicker_EnabledChanged);
			// 
			// divParentalAuthorityEntrustedTo3
			// 
			this.divParentalAuthorityEntrustedTo3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			resources.ApplyResources(this.divParentalAuthorityEntrustedTo3, "divParentalAuthorityEntrustedTo3");
			this.divParentalAuthorityEntrustedTo3.FormattingEnabled = true;
			this.divParentalAuthorityEntrustedTo3.Name = "divParentalAuthorityEntrustedTo3";
			// 
			// divParentalAuthorityEntrustedTo2
			// 
			this.divParentalAuthorityEntrustedTo2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			resources.ApplyResources(this.divParentalAuthorityEntrustedTo2, "divParentalAuthorityEntrustedTo2");
			this.divParentalAuthorityEntrustedTo2.FormattingEnabled = true;
			this.divParentalAuthorityEntrustedTo2.Name = "divParentalAuthorityEntrustedTo2";
			this.divParentalAuthorityEntrustedTo2.SelectedIndexChanged += new System.EventHandler(this.divParentalAuthorityEntrustedTo2_SelectedIndexChanged);
			// 
			// divApartmentJudgmentLabel
			// 
			resources.ApplyResources(this.divApartmentJudgmentLabel, "divApartmentJudgmentLabel");
			this.divApartmentJudgmentLabel.Name = "divApartmentJudgmentLabel";
			// 
			// divApartmentJudgment
			// 
			this.divApartmentJudgment.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			this.divApartmentJudgment.DropDownWidth = 555;
			resources.ApplyResources(this.divApartmentJudgment, "divApartmentJudgment");
			this.divApartmentJudgment.FormattingEnabled = true;
			this.divApartmentJudgment.Name = "divApartmentJudgment";
			// 
			// divCommonApartmentLabel
			// 
			resources.ApplyResources(this.divCommonApartmentLabel, "divCommonApartmentLabel");
			this.divCommonApartmentLabel.Name = "divCommonApartmentLabel";
			// 
			// divCommonApartment
			// 
			this.divCommonApartment.AutoCompleteCustomSource.AddRange(new string[] {
            resources.GetString("divCommonApartment.AutoCompleteCustomSource"),
            resources.GetString("divCommonApartment.AutoCompleteCustomSource1")});
			this.divCommonApartment.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			resources.ApplyResources(this.divCommonApartment, "divCommonApartment");
			this.divCommonApartment.FormattingEnabled = true;
			this.divCommonApartment.Name = "divCommonApartment";
			this.divCommonApartment.SelectedIndexChanged += new System.EventHandler(this.CommonApartment_SelectedIndexChanged);
			// 
			// divAlimonyAmountLabel
			// 
			resources.ApplyResources(this.divAlimonyAmountLabel, "divAlimonyAmountLabel");
			this.divAlimonyAmountLabel.Name = "divAlimonyAmountLabel";
			// 
			// divAlimonyAmount
			// 
			resources.ApplyResources(this.divAlimonyAmount, "divAlimonyAmount");
			this.divAlimonyAmount.Maximum = new decimal(new int[] {
            99999,
            0,
            0,
            0});
			this.divAlimonyAmount.Name = "divAlimonyAmount";
			// 
			// divParentalAuthorityEntrustedToLabel
			// 
			resources.ApplyResources(this.divParentalAuthorityEntrustedToLabel, "divParentalAuthorityEntrustedToLabel");
			this.divParentalAuthorityEntrustedToLabel.Name = "divParentalAuthorityEntrustedToLabel";
			// 
			// divParentalAuthorityEntrustedTo1
			// 
			this.divParentalAuthorityEntrustedTo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			resources.ApplyResources(this.divParentalAuthorityEntrustedTo1, "divParentalAuthorityEntrustedTo1");
			this.divParentalAuthorityEntrustedTo1.FormattingEnabled = true;
			this.divParentalAuthorityEntrustedTo1.Name = "divParentalAuthorityEntrustedTo1";
			this.divParentalAuthorityEntrustedTo1.SelectedIndexChanged += new System.EventHandler(this.divParentalAuthorityEntrustedTo1_SelectedIndexChanged);
			// 
			// divChild8DateOfBirthLabel
			// 
			resources.ApplyResources(this.divChild8DateOfBirthLabel, "divChild8DateOfBirthLabel");
			this.divChild8DateOfBirthLabel.Name = "divChild8DateOfBirthLabel";
			// 
			// divChild8DateOfBirth
			// 
			resources.ApplyResources(this.divChild8DateOfBirth, "divChild8DateOfBirth");
			this.divChild8DateOfBirth.Name = "divChild8DateOfBirth";
			this.divChild8DateOfBirth.EnabledChanged += new System.EventHandler(this.DateTimePicker_EnabledChanged);
			// 
			// divChild7DateOfBirthLabel
			// 
			resources.ApplyResources(this.divChild7DateOfBirthLabel, "divChild7DateOfBirthLabel");
			this.divChild7DateOfBirthLabel.Name = "divChild7DateOfBirthLabel";
			// 
			// divChild7DateOfBirth
			// 
			resources.ApplyResources(this.divChild7DateOfBirth, "divChild7DateOfBirth");
			this.divChild7DateOfBirth.Name = "divChild7DateOfBirth";
			this.divChild7DateOfBirth.EnabledChanged += new System.EventHandler(this.DateTimePicker_EnabledChanged);
			// 
			// divChild6DateOfBirthLabel
			// 
			resources.ApplyResources(this.divChild6DateOfBirthLabel, "divChild6DateOfBirthLabel");
			this.divChild6DateOfBirthLabel.Name = "divChild6DateOfBirthLabel";
			// 
			// divChild6DateOfBirth
			// 
			resources.ApplyResources(this.divChild6DateOfBirth, "divChild6DateOfBirth");
			this.divChild6DateOfBirth.Name = "divChild6DateOfBirth";
			this.divChild6DateOfBirth.EnabledChanged += new System.EventHandler(this.DateTimePicker_EnabledChanged);
			// 
			// divChild5DateOfBirthLabel
			// 
			resources.ApplyResources(this.divChild5DateOfBirthLabel, "divChild5DateOfBirthLabel");
			this.divChild5DateOfBirthLabel.Name = "divChild5DateOfBirthLabel";
			// 
			// divChild5DateOfBirth
			// 
			resources.ApplyResources(this.divChild5DateOfBirth, "divChild5DateOfBirth");
			this.divChild5DateOfBirth.Name = "divChild5DateOfBirth";
			this.divChild5DateOfBirth.EnabledChanged += new System.EventHandler(this.DateTimePicker_EnabledChanged);
			// 
			// divChild4DateOfBirthLabel
			// 
			resources.ApplyResources(this.divChild4DateOfBirthLabel, "divChild4DateOfBirthLabel");
			this.divChild4DateOfBirthLabel.Name = "divChild4DateOfBirthLabel";
			// 
			// divChild4DateOfBirth
			// 
			resources.ApplyResources(this.divChild4DateOfBirth, "divChild4DateOfBirth");
			this.divChild4DateOfBirth.Name = "divChild4DateOfBirth";
			this.divChild4DateOfBirth.EnabledChanged += new System.EventHandler(this.DateTimePicker_EnabledChanged);
			// 
			// divChild3DateOfBirthLabel
			// 
			resources.ApplyResources(this.divChild3DateOfBirthLabel, "divChild3DateOfBirthLabel");
			this.divChild3DateOfBirthLabel.Name = "divChild3DateOfBirthLabel";
			// 
			// divChild3DateOfBirth
			// 
			resources.ApplyResources(this.divChild3DateOfBirth, "divChild3DateOfBirth");
			this.divChild3DateOfBirth.Name = "divChild3DateOfBirth";
			this.divChild3DateOfBirth.EnabledChanged += new System.EventHandler(this.DateTimePicker_EnabledChanged);
			// 
			// divChild2DateOfBirthLabel
			// 
			resources.ApplyResources(this.divChild2DateOfBirthLabel, "divChild2DateOfBirthLabel");
			this.divChild2DateOfBirthLabel.Name = "divChild2DateOfBirthLabel";
			// 
			// divChild2DateOfBirth
			// 
			resources.ApplyResources(this.divChild2DateOfBirth, "divChild2DateOfBirth");
			this.divChild2DateOfBirth.Name = "divChild2DateOfBirth";
			this.divChild2DateOfBirth.EnabledChanged += new System.EventHandler(this.DateTimePicker_EnabledChanged);
			// 
			// divChild1DateOfBirthLabel
			// 
			resources.ApplyResources(this.divChild1DateOfBirthLabel, "divChild1DateOfBirthLabel");
			this.divChild1DateOfBirthLabel.Name = "divChild1DateOfBirthLabel";
			// 
			// divChild1DateOfBirth
			// 
			resources.ApplyResources(this.divChild1DateOfBirth, "divChild1DateOfBirth");
			this.divChild1DateOfBirth.Name = "divChild1DateOfBirth";
			this.divChild1DateOfBirth.EnabledChanged += new System.EventHandler(this.DateTimePicker_EnabledChanged);
			// 
			// divChildrenNumberLabel
			// 
			resources.ApplyResources(this.divChildrenNumberLabel, "divChildrenNumberLabel");
			this.divChildrenNumberLabel.Name = "divChildrenNumberLabel";
			// 
			// divChildrenNumber
			// 
			resources.ApplyResources(this.divChildrenNumber, "divChildrenNumber");
			this.divChildrenNumber.Maximum = new decimal(new int[] {
            99,
            0,
            0,
            0});
			this.divChildrenNumber.Name = "divChildrenNumber";
			this.divChildrenNumber.ValueChanged += new System.EventHandler(this.ChildrenNumber_ValueChanged);
			// 
			// splitContainer2
			// 
			resources.ApplyResources(this.splitContainer2, "splitContainer2");
			this.splitContainer2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
			this.splitContainer2.Name = "splitContainer2";
			// 
			// splitContainer2.Panel1
			// 
			resources.ApplyResources(this.splitContainer2.Panel1, "splitContainer2.Panel1");
			this.splitContainer2.Panel1.Controls.Add(this.sepHeadCourtDepartmentSign);
			this.splitContainer2.Panel1.Controls.Add(this.sepHeadReportingQuarterLabel);
			this.splitContainer2.Panel1.Controls.Add(this.sepHeadReportingQuarterPanel);
			this.splitContainer2.Panel1.Controls.Add(this.sepHeadReportingQuarterCheck);
			this.splitContainer2.Panel1.Controls.Add(this.sepHeadJudgmentDateLabel);
			this.splitContainer2.Panel1.Controls.Add(this.sepHeadJudgmentDate);
			this.splitContainer2.Panel1.Controls.Add(this.sepHeadCourtDepartmentNumber);
			this.splitContainer2.Panel1.Controls.Add(this.sepHeadCaseYear);
			this.splitContainer2.Panel1.Controls.Add(this.sepHeadCaseNumber);
			this.splitContainer2.Panel1.Controls.Add(this.sepSaveButton);
			this.splitContainer2.Panel1.Controls.Add(this.sepSearchButton);
			this.splitContainer2.Panel1.Controls.Add(this.sepAddButton);
			this.splitContainer2.Panel1.Controls.Add(this.sepHeadCaseYearLabel);
			this.splitContainer2.Panel1.Controls.Add(this.sepHeadCaseNumberLabel);
			this.splitContainer2.Panel1.Controls.Add(this.sepHeadCourtDepartmentSignLabel);
			this.splitContainer2.Panel1.Controls.Add(this.sepHeadCourtDepartmentNumberLabel);
			// 
			// splitContainer2.Panel2
			// 
			resources.ApplyResources(this.splitContainer2.Panel2, "splitContainer2.Panel2");
			this.splitContainer2.Panel2.Controls.Add(this.separationDGV);
			this.splitContainer2.Panel2.Controls.Add(this.panel2);
			this.splitContainer2.Panel2.Controls.Add(this.groupBox8);
			this.splitContainer2.Panel2.Controls.Add(this.groupBox7);
			this.splitContainer2.Panel2.Controls.Add(this.groupBox12);
			this.splitContainer2.Panel2.Controls.Add(this.groupBox10);
			this.splitContainer2.Panel2Collapsed = true;
			// 
			// sepHeadCourtDepartmentSign
			// 
			this.sepHeadCourtDepartmentSign.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			resources.ApplyResources(this.sepHeadCourtDepartmentSign, "sepHeadCourtDepartmentSign");
			this.sepHeadCourtDepartmentSign.FormattingEnabled = true;
			this.sepHeadCourtDepartmentSign.Name = "sepHeadCourtDepartmentSign";
			this.toolTip1.SetToolTip(this.sepHeadCourtDepartmentSign, resources.GetString("sepHeadCourtDepartmentSign.ToolTip"));
			// 
			// sepHeadReportingQuarterLabel
			// 
			resources.ApplyResources(this.sepHeadReportingQuarterLabel, "sepHeadReportingQuarterLabel");
			this.sepHeadReportingQuarterLabel.Name = "sepHeadReportingQuarterLabel";
			// 
			// sepHeadReportingQuarterPanel
			// 
			this.sepHeadReportingQuarterPanel.Controls.Add(this.sepHeadReportingQuarter);
			this.sepHeadReportingQuarterPanel.Controls.Add(this.sepHeadReportingYear);
			resources.ApplyResources(this.sepHeadReportingQuarterPanel, "sepHeadReportingQuarterPanel");
			this.sepHeadReportingQuarterPanel.Name = "sepHeadReportingQuarterPanel";
			// 
			// sepHeadReportingQuarter
			// 
			this.sepHeadReportingQuarter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			resources.ApplyResources(this.sepHeadReportingQuarter, "sepHeadReportingQuarter");
			this.sepHeadReportingQuarter.FormattingEnabled = true;
			this.sepHeadReportingQuarter.Items.AddRange(new object[] {
            resources.GetString("sepHeadReportingQuarter.Items"),
            resources.GetString("sepHeadReportingQuarter.Items1"),
            resources.GetString("sepHeadReportingQuarter.Items2"),
            resources.GetString("sepHeadReportingQuarter.Items3"),
            resources.GetString("sepHeadReportingQuarter.Items4")});
			this.sepHeadReportingQuarter.Name = "sepHeadReportingQuarter";
			this.toolTip1.SetToolTip(this.sepHeadReportingQuarter, resources.GetString("sepHeadReportingQuarter.ToolTip"));
			// 
			// sepHeadReportingYear
			// 
			resources.ApplyResources(this.sepHeadReportingYear, "sepHeadReportingYear");
			this.sepHeadReportingYear.Maximum = new decimal(new int[] {
            9999,
            0,
            0,
            0});
			this.sepHeadReportingYear.Minimum = new decimal(new int[] {
            1000,
            0,
            0,
            0});
			this.sepHeadReportingYear.Name = "sepHeadReportingYear";
			this.toolTip1.SetToolTip(this.sepHeadReportingYear, resources.GetString("sepHeadReportingYear.ToolTip"));
			this.sepHeadReportingYear.Value = new decimal(new int[] {
            2000,
            0,
            0,
            0});
			// 
			// sepHeadReportingQuarterCheck
			// 
			resources.ApplyResources(this.sepHeadReportingQuarterCheck, "sepHeadReportingQuarterCheck");
			this.sepHeadReportingQuarterCheck.Name = "sepHeadReportingQuarterCheck";
			this.toolTip1.SetToolTip(this.sepHeadReportingQuarterCheck, resources.GetString("sepHeadReportingQuarterCheck.ToolTip"));
			this.sepHeadReportingQuarterCheck.UseVisualStyleBackColor = true;
			this.sepHeadReportingQuarterCheck.CheckedChanged += new System.EventHandler(this.sepHeadReportingQuarterCheck_CheckedChanged);
			// 
			// sepHeadJudgmentDateLabel
			// 
			resources.ApplyResources(this.sepHeadJudgmentDateLabel, "sepHeadJudgmentDateLabel");
			this.sepHeadJudgmentDateLabel.Name = "sepHeadJudgmentDateLabel";
			// 
			// sepHeadJudgmentDate
			// 
			this.sepHeadJudgmentDate.Checked = false;
			resources.ApplyResources(this.sepHeadJudgmentDate, "sepHeadJudgmentDate");
			this.sepHeadJudgmentDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom;
			this.sepHeadJudgmentDate.Name = "sepHeadJudgmentDate";
			this.sepHeadJudgmentDate.ShowCheckBox = true;
			this.sepHeadJudgmentDate.ShowUpDown = true;
			this.toolTip1.SetToolTip(this.sepHeadJudgmentDate, resources.GetString("sepHeadJudgmentDate.ToolTip"));
			// 
			// sepHeadCourtDepartmentNumber
			// 
			resources.ApplyResources(this.sepHeadCourtDepartmentNumber, "sepHeadCourtDepartmentNumber");
			this.sepHeadCourtDepartmentNumber.Name = "sepHeadCourtDepartmentNumber";
			this.sepHeadCourtDepartmentNumber.ReadOnly = true;
			this.toolTip1.SetToolTip(this.sepHeadCourtDepartmentNumber, resources.GetString("sepHeadCourtDepartmentNumber.ToolTip"));
			// 
			// sepHeadCaseYear
			// 
			resources.ApplyResources(this.sepHeadCaseYear, "sepHeadCaseYear");
			this.sepHeadCaseYear.IntegerPlaces = 2;
			this.sepHeadCaseYear.InvalidValuesMax = 0;
			this.sepHeadCaseYear.InvalidValuesMin = 0;
			this.sepHeadCaseYear.MaxLength = 2;
			this.sepHeadCaseYear.MinMaxJump = true;
			this.sepHeadCaseYear.Name = "sepHeadCaseYear";
			this.toolTip1.SetToolTip(this.sepHeadCaseYear, resources.GetString("sepHeadCaseYear.ToolTip"));
			this.sepHeadCaseYear.UseInvalidValues = true;
			// 
			// sepHeadCaseNumber
			// 
			resources.ApplyResources(this.sepHeadCaseNumber, "sepHeadCaseNumber");
			this.sepHeadCaseNumber.Name = "sepHeadCaseNumber";
			this.toolTip1.SetToolTip(this.sepHeadCaseNumber, resources.GetString("sepHeadCaseNumber.ToolTip"));
			// 
			// sepSaveButton
			// 
			resources.ApplyResources(this.sepSaveButton, "sepSaveButton");
			this.sepSaveButton.Name = "sepSaveButton";
			this.sepSaveButton.UseVisualStyleBackColor = true;
			this.sepSaveButton.Click += new System.EventHandler(this.sepSaveButton_Click);
			// 
			// sepSearchButton
			// 
			resources.ApplyResources(this.sepSearchButton, "sepSearchButton");
			this.sepSearchButton.Name = "sepSearchButton";
			this.sepSearchButton.UseVisualStyleBackColor = true;
			this.sepSearchButton.Click += new System.EventHandler(this.sepSearchButton_Click);
			// 
			// sepAddButton
			// 
			resources.ApplyResources(this.sepAddButton, "sepAddButton");
			this.sepAddButton.Name = "sepAddButton";
			this.sepAddButton.UseVisualStyleBackColor = true;
			this.sepAddButton.Click += new System.EventHandler(this.sepAddButton_Click);
			// 
			// sepHeadCaseYearLabel
			// 
			resources.ApplyResources(this.sepHeadCaseYearLabel, "sepHeadCaseYearLabel");
			this.sepHeadCaseYearLabel.Name = "sepHeadCaseYearLabel";
			// 
			// sepHeadCaseNumberLabel
			// 
			resources.ApplyResources(this.sepHeadCaseNumberLabel, "sepHeadCaseNumberLabel");
			this.sepHeadCaseNumberLabel.Name = "sepHeadCaseNumberLabel";
			// 
			// sepHeadCourtDepartmentSignLabel
			// 
			resources.ApplyResources(this.sepHeadCourtDepartmentSignLabel, "sepHeadCourtDepartmentSignLabel");
			this.sepHeadCourtDepartmentSignLabel.Name = "sepHeadCourtDepartmentSignLabel";
			// 
			// sepHeadCourtDepartmentNumberLabel
			// 
			resources.ApplyResources(this.sepHeadCourtDepartmentNumberLabel, "sepHeadCourtDepartmentNumberLabel");
			this.sepHeadCourtDepartmentNumberLabel.Name = "sepHeadCourtDepartmentNumberLabel";
			// 
			// separationDGV
			// 
			this.separationDGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
			resources.ApplyResources(this.separationDGV, "separationDGV");
			this.separationDGV.Name = "separationDGV";
			// 
			// panel2
			// 
			resources.ApplyResources(this.panel2, "panel2");
			this.panel2.Name = "panel2";
			// 
			// groupBox8
			// 
			this.groupBox8.Controls.Add(this.sepReportingYear);
			this.groupBox8.Controls.Add(this.sepRegistrationVoivodship);
			this.groupBox8.Controls.Add(this.sepCaseSignatureLabel);
			this.groupBox8.Controls.Add(this.sepCaseYear);
			this.groupBox8.Controls.Add(this.sepCaseNumber);
			this.groupBox8.Controls.Add(this.sepCourtDepartmentSign);
			this.groupBox8.Controls.Add(this.sepCourtDepartmentNumber);
			this.groupBox8.Controls.Add(this.sepCaseTypeLabel);
			this.groupBox8.Controls.Add(this.sepCaseType);
			this.groupBox8.Controls.Add(this.sepReportingQuarter);
			this.groupBox8.Controls.Add(this.sepRegistrationVoivodshipLabel);
			this.groupBox8.Controls.Add(this.sepReportingQuarterLabel);
			this.groupBox8.Controls.Add(this.sepReportingYearLabel);
			resources.ApplyResources(this.groupBox8, "groupBox8");
			this.groupBox8.Name = "groupBox8";
			this.groupBox8.TabStop = false;
			// 
			// sepReportingYear
			// 
			resources.ApplyResources(this.sepReportingYear, "sepReportingYear");
			this.sepReportingYear.Name = "sepReportingYear";
			this.sepReportingYear.ReadOnly = true;
			// 
			// sepRegistrationVoivodship
			// 
			resources.ApplyResources(this.sepRegistrationVoivodship, "sepRegistrationVoivodship");
			this.sepRegistrationVoivodship.Name = "sepRegistrationVoivodship";
			this.sepRegistrationVoivodship.ReadOnly = true;
			// 
			// sepCaseSignatureLabel
			// 
			resources.ApplyResources(this.sepCaseSignatureLabel, "sepCaseSignatureLabel");
			this.sepCaseSignatureLabel.Name = "sepCaseSignatureLabel";
			// 
			// sepCaseYear
			// 
			resources.ApplyResources(this.sepCaseYear, "sepCaseYear");
			this.sepCaseYear.Name = "sepCaseYear";
			this.sepCaseYear.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.sepCaseYear_KeyPress);
			// 
			// sepCaseNumber
			// 
			resources.ApplyResources(this.sepCaseNumber, "sepCaseNumber");
			this.sepCaseNumber.Name = "sepCaseNumber";
			this.sepCaseNumber.Leave += new System.EventHandler(this.sepCaseNumber_Leave);
			this.sepCaseNumber.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.sepCaseNumber_KeyPress);
			// 
			// sepCourtDepartmentSign
			// 
			resources.ApplyResources(this.sepCourtDepartmentSign, "sepCourtDepartmentSign");
			this.sepCourtDepartmentSign.Name = "sepCourtDepartmentSign";
			this.sepCourtDepartmentSign.ReadOnly = true;
			// 
			// sepCourtDepartmentNumber
			// 
			resources.ApplyResources(this.sepCourtDepartmentNumber, "sepCourtDepartmentNumber");
			this.sepCourtDepartmentNumber.Name = "sepCourtDepartmentNumber";
			this.sepCourtDepartmentNumber.ReadOnly = true;
			// 
			// sepCaseTypeLabel
			// 
			resources.ApplyResources(this.sepCaseTypeLabel, "sepCaseTypeLabel");
			this.sepCaseTypeLabel.Name = "sepCaseTypeLabel";
			// 
			// sepCaseType
			// 
			this.sepCaseType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			resources.ApplyResources(this.sepCaseType, "sepCaseType");
			this.sepCaseType.FormattingEnabled = true;
			this.sepCaseType.Name = "sepCaseType";
			this.sepCaseType.SelectedIndexChanged += new System.EventHandler(this.sepCaseType_SelectedIndexChanged);
			// 
			// sepReportingQuarter
			// 
			resources.ApplyResources(this.sepReportingQuarter, "sepReportingQuarter");
			this.sepReportingQuarter.Maximum = new decimal(new int[] {
            4,
            0,
            0,
            0});
			this.sepReportingQuarter.Minimum = new decimal(new int[] {
            1,
            0,
            0,
            0});
			this.sepReportingQuarter.Name = "sepReportingQuarter";
			this.sepReportingQuarter.Value = new decimal(new int[] {
            1,
            0,
            0,
            0});
			// 
			// sepRegistrationVoivodshipLabel
			// 
			resources.ApplyResources(this.sepRegistrationVoivodshipLabel, "sepRegistrationVoivodshipLabel");
			this.sepRegistrationVoivodshipLabel.Name = "sepRegistrationVoivodshipLabel";
			// 
			// sepReportingQuarterLabel
			// 
			resources.ApplyResources(this.sepReportingQuarterLabel, "sepReportingQuarterLabel");
			this.sepReportingQuarterLabel.Name = "sepReportingQuarterLabel";
			// 
			// sepReportingYearLabel
			// 
			resources.ApplyResources(this.sepReportingYearLabel, "sepReportingYearLabel");
			this.sepReportingYearLabel.Name = "sepReportingYearLabel";
			// 
			// groupBox7
			// 
			this.groupBox7.Controls.Add(this.sepMarriageActLabel);
			this.groupBox7.Controls.Add(this.sepOfficeLocalityLabel);
			this.groupBox7.Controls.Add(this.sepOfficeVoivodshipLabel);
			this.groupBox7.Controls.Add(this.sepOfficeLabel);
			this.groupBox7.Controls.Add(this.sepOfficePanel);
			this.groupBox7.Controls.Add(this.sepOfficeEnabled);
			this.groupBox7.Controls.Add(this.sepMarriageBreakdownReason3);
			this.groupBox7.Controls.Add(this.sepMarriageBreakdownReason2);
			this.groupBox7.Controls.Add(this.sepMarriageBreakdownReasonsLabel);
			this.groupBox7.Controls.Add(this.sepMarriageBreakdownReason1);
			this.groupBox7.Controls.Add(this.sepDefendantConsentLabel);
			this.groupBox7.Controls.Add(this.sepDefendantConsent);
			this.groupBox7.Controls.Add(this.sepMarriageBreakdownCulpritLabel);
			this.groupBox7.Controls.Add(this.sepMarriageBreakdownCulprit);
			this.groupBox7.Controls.Add(this.sepActionBroughtByLabel);
			this.groupBox7.Controls.Add(this.sepActionBroughtBy);
			this.groupBox7.Controls.Add(this.sepMarriageContractingDateLabel);
			this.groupBox7.Controls.Add(this.sepActionLodgingDateLabel);
			this.groupBox7.Controls.Add(this.sepMarriageContractingDate);
			this.groupBox7.Controls.Add(this.sepActionLodgingDate);
			this.groupBox7.Controls.Add(this.sepJudgmentPassingDateLabel);
			this.groupBox7.Controls.Add(this.sepJudgmentPassingDate);
			resources.ApplyResources(this.groupBox7, "groupBox7");
			this.groupBox7.Name = "groupBox7";
			this.groupBox7.TabStop = false;
			// 
			// sepMarriageActLabel
			// 
			resources.ApplyResources(this.sepMarriageActLabel, "sepMarriageActLabel");
			this.sepMarriageActLabel.Name = "sepMarriageActLabel";
			// 
			// sepOfficeLocalityLabel
			// 
			resources.ApplyResources(this.sepOfficeLocalityLabel, "sepOfficeLocalityLabel");
			this.sepOfficeLocalityLabel.Name = "sepOfficeLocalityLabel";
			// 
			// sepOfficeVoivodshipLabel
			// 
			resources.ApplyResources(this.sepOfficeVoivodshipLabel, "sepOfficeVoivodshipLabel");
			this.sepOfficeVoivodshipLabel.Name = "sepOfficeVoivodshipLabel";
			// 
			// sepOfficeLabel
			// 
			resources.ApplyResources(this.sepOfficeLabel, "sepOfficeLabel");
			this.sepOfficeLabel.Name = "sepOfficeLabel";
			// 
			// sepOfficePanel
			// 
			this.sepOfficePanel.Controls.Add(this.sepMarriageActNumber);
			this.sepOfficePanel.Controls.Add(this.sepMarriageActYear);
			this.sepOfficePanel.Controls.Add(this.label2);
			this.sepOfficePanel.Controls.Add(this.sepOfficeVoivodship);
			this.sepOfficePanel.Controls.Add(this.sepOfficeLocality);
			this.sepOfficePanel.Controls.Add(this.sepMarriageAct);
			resources.ApplyResources(this.sepOfficePanel, "sepOfficePanel");
			this.sepOfficePanel.Name = "sepOfficePanel";
			// 
			// sepMarriageActNumber
			// 
			resources.ApplyResources(this.sepMarriageActNumber, "sepMarriageActNumber");
			this.sepMarriageActNumber.Name = "sepMarriageActNumber";
			this.sepMarriageActNumber.Leave += new System.EventHandler(this.sepMarriageActNumber_Leave);
			this.sepMarriageActNumber.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.sepMarriageActNumber_KeyPress);
			// 
			// sepMarriageActYear
			// 
			resources.ApplyResources(this.sepMarriageActYear, "sepMarriageActYear");
			this.sepMarriageActYear.Name = "sepMarriageActYear";
			this.sepMarriageActYear.Leave += new System.EventHandler(this.sepMarriageActYear_Leave);
			this.sepMarriageActYear.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.sepMarriageActYear_KeyPress);
			// 
			// label2
			// 
			resources.ApplyResources(this.label2, "label2");
			this.label2.Name = "label2";
			// 
			// sepOfficeVoivodship
			// 
			this.sepOfficeVoivodship.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest;
			this.sepOfficeVoivodship.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
			resources.ApplyResources(this.sepOfficeVoivodship, "sepOfficeVoivodship");
			this.sepOfficeVoivodship.FormattingEnabled = true;
			this.sepOfficeVoivodship.Name = "sepOfficeVoivodship";
			this.sepOfficeVoivodship.Sorted = true;
			this.sepOfficeVoivodship.SelectedIndexChanged += new System.EventHandler(this.sepOfficeVoivodship_SelectedIndexChanged);
			// 
			// sepOfficeLocality
			// 
			this.sepOfficeLocality.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest;
			this.sepOfficeLocality.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
			resources.ApplyResources(this.sepOfficeLocality, "sepOfficeLocality");
			this.sepOfficeLocality.FormattingEnabled = true;
			this.sepOfficeLocality.Name = "sepOfficeLocality";
			this.sepOfficeLocality.Sorted = true;
			// 
			// sepMarriageAct
			// 
			this.sepMarriageAct.BorderStyle = System.Windows.Forms.BorderStyle.None;
			resources.ApplyResources(this.sepMarriageAct, "sepMarriageAct");
			this.sepMarriageAct.Name = "sepMarriageAct";
			this.sepMarriageAct.ReadOnly = true;
			// 
			// sepOfficeEnabled
			// 
			resources.ApplyResources(this.sepOfficeEnabled, "sepOfficeEnabled");
			this.sepOfficeEnabled.Checked = true;
			this.sepOfficeEnabled.CheckState = System.Windows.Forms.CheckState.Checked;
			this.sepOfficeEnabled.Name = "sepOfficeEnabled";
			this.sepOfficeEnabled.UseVisualStyleBackColor = true;
			this.sepOfficeEnabled.CheckedChanged += new System.EventHandler(this.sepOfficeEnabled_CheckedChanged);
			// 
			// sepMarriageBreakdownReason3
			// 
			this.sepMarriageBreakdownReason3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			resources.ApplyResources(this.sepMarriageBreakdownReason3, "sepMarriageBreakdownReason3");
			this.sepMarriageBreakdownReason3.FormattingEnabled = true;
			this.sepMarriageBreakdownReason3.Name = "sepMarriageBreakdownReason3";
			// 
			// sepMarriageBreakdownReason2
			// 
			this.sepMarriageBreakdownReason2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			resources.ApplyResources(this.sepMarriageBreakdownReason2, "sepMarriageBreakdownReason2");
			this.sepMarriageBreakdownReason2.FormattingEnabled = true;
			this.sepMarriageBreakdownReason2.Name = "sepMarriageBreakdownReason2";
			this.sepMarriageBreakdownReason2.SelectedIndexChanged += new System.EventHandler(this.sepMarriageBreakdownReason2_SelectedIndexChanged);
			// 
			// sepMarriageBreakdownReasonsLabel
			// 
			resources.ApplyResources(this.sepMarriageBreakdownReasonsLabel, "sepMarriageBreakdownReasonsLabel");
			this.sepMarriageBreakdownReasonsLabel.Name = "sepMarriageBreakdownReasonsLabel";
			// 
			// sepMarriageBreakdownReason1
			// 
			this.sepMarriageBreakdownReason1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			resources.ApplyResources(this.sepMarriageBreakdownReason1, "sepMarriageBreakdownReason1");
			this.sepMarriageBreakdownReason1.FormattingEnabled = true;
			this.sepMarriageBreakdownReason1.Name = "sepMarriageBreakdownReason1";
			// 
			// sepDefendantConsentLabel
			// 
			resources.ApplyResources(this.sepDefendantConsentLabel, "sepDefendantConsentLabel");
			this.sepDefendantConsentLabel.Name = "sepDefendantConsentLabel";
			// 
			// sepDefendantConsent
			// 
			this.sepDefendantConsent.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			resources.ApplyResources(this.sepDefendantConsent, "sepDefendantConsent");
			this.sepDefendantConsent.FormattingEnabled = true;
			this.sepDefendantConsent.Name = "sepDefendantConsent";
			// 
			// sepMarriageBreakdownCulpritLabel
			// 
			resources.ApplyResources(this.sepMarriageBreakdownCulpritLabel, "sepMarriageBreakdownCulpritLabel");
			this.sepMarriageBreakdownCulpritLabel.Name = "sepMarriageBreakdownCulpritLabel";
			// 
			// sepMarriageBreakdownCulprit
			// 
			this.sepMarriageBreakdownCulprit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			resources.ApplyResources(this.sepMarriageBreakdownCulprit, "sepMarriageBreakdownCulprit");
			this.sepMarriageBreakdownCulprit.FormattingEnabled = true;
			this.sepMarriageBreakdownCulprit.Name = "sepMarriageBreakdownCulprit";
			this.sepMarriageBreakdownCulprit.SelectedIndexChanged += new System.EventHandler(this.SetSepDefendantConsent);
			// 
			// sepActionBroughtByLabel
			// 
			resources.ApplyResources(this.sepActionBroughtByLabel, "sepActionBroughtByLabel");
			this.sepActionBroughtByLabel.Name = "sepActionBroughtByLabel";
			// 
			// sepActionBroughtBy
			// 
			this.sepActionBroughtBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			resources.ApplyResources(this.sepActionBroughtBy, "sepActionBroughtBy");
			this.sepActionBroughtBy.FormattingEnabled = true;
			this.sepActionBroughtBy.Name = "sepActionBroughtBy";
			this.sepActionBroughtBy.SelectedIndexChanged += new System.EventHandler(this.SetSepDefendantConsent);
			// 
			// sepMarriageContractingDateLabel
			// 
			resources.ApplyResources(this.sepMarriageContractingDateLabel, "sepMarriageContractingDateLabel");
			this.sepMarriageContractingDateLabel.Name = "sepMarriageContractingDateLabel";
			// 
			// sepActionLodgingDateLabel
			// 
			resources.ApplyResources(this.sepActionLodgingDateLabel, "sepActionLodgingDateLabel");
			this.sepActionLodgingDateLabel.Name = "sepActionLodgingDateLabel";
			// 
			// sepMarriageContractingDate
			// 
			resources.ApplyResources(this.sepMarriageContractingDate, "sepMarriageContractingDate");
			this.sepMarriageContractingDate.Name = "sepMarriageContractingDate";
			// 
			// sepActionLodgingDate
			// 
			resources.ApplyResources(this.sepActionLodgingDate, "sepActionLodgingDate");
			this.sepActionLodgingDate.Name = "sepActionLodgingDate";
			// 
			// sepJudgmentPassingDateLabel
			// 
			resources.ApplyResources(this.sepJudgmentPassingDateLabel, "sepJudgmentPassingDateLabel");
			this.sepJudgmentPassingDateLabel.Name = "sepJudgmentPassingDateLabel";
			// 
			// sepJudgmentPassingDate
			// 
			resources.ApplyResources(this.sepJudgmentPassingDate, "sepJudgmentPassingDate");
			this.sepJudgmentPassingDate.Name = "sepJudgmentPassingDate";
			// 
			// groupBox12
			// 
			this.groupBox12.Controls.Add(this.sepParentalAuthorityEntrustedTo3);
			this.groupBox12.Controls.Add(this.sepParentalAuthorityEntrustedTo2);
			this.groupBox12.Controls.Add(this.sepApartmentJudgmentLabel);
			this.groupBox12.Controls.Add(this.sepApartmentJudgment);
			this.groupBox12.Controls.Add(this.sepCommonApartmentLabel);
			this.groupBox12.Controls.Add(this.sepCommonApartment);
			this.groupBox12.Controls.Add(this.sepAlimonyAmountLabel);
			this.groupBox12.Controls.Add(this.sepAlimonyAmount);
			this.groupBox12.Controls.Add(this.sepParentalAuthorityEntrustedToLabel);
			this.groupBox12.Controls.Add(this.sepParentalAuthorityEntrustedTo1);
			this.groupBox12.Controls.Add(this.sepChild8DateOfBirthLabel);
			this.groupBox12.Controls.Add(this.sepChild8DateOfBirth);
			this.groupBox12.Controls.Add(this.sepChild7DateOfBirthLabel);
			this.groupBox12.Controls.Add(this.sepChild7DateOfBirth);
			this.groupBox12.Controls.Add(this.sepChild6DateOfBirthLabel);
			this.groupBox12.Controls.Add(this.sepChild6DateOfBirth);
			this.groupBox12.Controls.Add(this.sepChild5DateOfBirthLabel);
			this.groupBox12.Controls.Add(this.sepChild5DateOfBirth);
			this.groupBox12.Controls.Add(this.sepChild4DateOfBirthLabel);
			this.groupBox12.Controls.Add(this.sepChild4DateOfBirth);
			this.groupBox12.Controls.Add(this.sepChild3DateOfBirthLabel);
			this.groupBox12.Controls.Add(this.sepChild3DateOfBirth);
			this.groupBox12.Controls.Add(this.sepChild2DateOfBirthLabel);
			this.groupBox12.Controls.Add(this.sepChild2DateOfBirth);
			this.groupBox12.Controls.Add(this.sepChild1DateOfBirthLabel);
			this.groupBox12.Controls.Add(this.sepChild1DateOfBirth);
			this.groupBox12.Controls.Add(this.sepChildrenNumberLabel);
			this.groupBox12.Controls.Add(this.sepChildrenNumber);
			resources.ApplyResources(this.groupBox12, "groupBox12");
			this.groupBox12.Name = "groupBox12";
			this.groupBox12.TabStop = false;
			// 
			// sepParentalAuthorityEntrustedTo3
			// 
			this.sepParentalAuthorityEntrustedTo3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			resources.ApplyResources(this.sepParentalAuthorityEntrustedTo3, "sepParentalAuthorityEntrustedTo3");
			this.sepParentalAuthorityEntrustedTo3.FormattingEnabled = true;
			this.sepParentalAuthorityEntrustedTo3.Name = "sepParentalAuthorityEntrustedTo3";
			// 
			// sepParentalAuthorityEntrustedTo2
			// 
			this.sepParentalAuthorityEntrustedTo2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			resources.ApplyResources(this.sepParentalAuthorityEntrustedTo2, "sepParentalAuthorityEntrustedTo2");
			this.sepParentalAuthorityEntrustedTo2.FormattingEnabled = true;
			this.sepParentalAuthorityEntrustedTo2.Name = "sepParentalAuthorityEntrustedTo2";
			this.sepParentalAuthorityEntrustedTo2.SelectedIndexChanged += new System.EventHandler(this.sepParentalAuthorityEntrustedTo2_SelectedIndexChanged);
			// 
			// sepApartmentJudgmentLabel
			// 
			resources.ApplyResources(this.sepApartmentJudgmentLabel, "sepApartmentJudgmentLabel");
			this.sepApartmentJudgmentLabel.Name = "sepApartmentJudgmentLabel";
			// 
			// sepApartmentJudgment
			// 
			this.sepApartmentJudgment.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			this.sepApartmentJudgment.DropDownWidth = 555;
			resources.ApplyResources(this.sepApartmentJudgment, "sepApartmentJudgment");
			this.sepApartmentJudgment.FormattingEnabled = true;
			this.sepApartmentJudgment.Name = "sepApartmentJudgment";
			// 
			// sepCommonApartmentLabel
			// 
			resources.ApplyResources(this.sepCommonApartmentLabel, "sepCommonApartmentLabel");
			this.sepCommonApartmentLabel.Name = "sepCommonApartmentLabel";
			// 
			// sepCommonApartment
			// 
			this.sepCommonApartment.AutoCompleteCustomSource.AddRange(new string[] {
            resources.GetString("sepCommonApartment.AutoCompleteCustomSource"),
            resources.GetString("sepCommonApartment.AutoCompleteCustomSource1")});
			this.sepCommonApartment.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			resources.ApplyResources(this.sepCommonApartment, "sepCommonApartment");
			this.sepCommonApartment.FormattingEnabled = true;
			this.sepCommonApartment.Name = "sepCommonApartment";
			this.sepCommonApartment.SelectedIndexChanged += new System.EventHandler(this.CommonApartment_SelectedIndexChanged);
			// 
			// sepAlimonyAmountLabel
			// 
			resources.ApplyResources(this.sepAlimonyAmountLabel, "sepAlimonyAmountLabel");
			this.sepAlimonyAmountLabel.Name = "sepAlimonyAmountLabel";
			// 
			// sepAlimonyAmount
			// 
			resources.ApplyResources(this.sepAlimonyAmount, "sepAlimonyAmount");
			this.sepAlimonyAmount.Maximum = new decimal(new int[] {
            99999,
            0,
            0,
            0});
			this.sepAlimonyAmount.Name = "sepAlimonyAmount";
			// 
			// sepParentalAuthorityEntrustedToLabel
			// 
			resources.ApplyResources(this.sepParentalAuthorityEntrustedToLabel, "sepParentalAuthorityEntrustedToLabel");
			this.sepParentalAuthorityEntrustedToLabel.Name = "sepParentalAuthorityEntrustedToLabel";
			// 
			// sepParentalAuthorityEntrustedTo1
			// 
			this.sepParentalAuthorityEntrustedTo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			resources.ApplyResources(this.sepParentalAuthorityEntrustedTo1, "sepParentalAuthorityEntrustedTo1");
			this.sepParentalAuthorityEntrustedTo1.FormattingEnabled = true;
			this.sepParentalAuthorityEntrustedTo1.Name = "sepParentalAuthorityEntrustedTo1";
			this.sepParentalAuthorityEntrustedTo1.SelectedIndexChanged += new System.EventHandler(this.sepParentalAuthorityEntrustedTo1_SelectedIndexChanged);
			// 
			// sepChild8DateOfBirthLabel
			// 
			resources.ApplyResources(this.sepChild8DateOfBirthLabel, "sepChild8DateOfBirthLabel");
			this.sepChild8DateOfBirthLabel.Name = "sepChild8DateOfBirthLabel";
			// 
			// sepChild8DateOfBirth
			// 
			resources.ApplyResources(this.sepChild8DateOfBirth, "sepChild8DateOfBirth");
			this.sepChild8DateOfBirth.Name = "sepChild8DateOfBirth";
			this.sepChild8DateOfBirth.EnabledChanged += new System.EventHandler(this.DateTimePicker_EnabledChanged);
			// 
			// sepChild7DateOfBirthLabel
			// 
			resources.ApplyResources(this.sepChild7DateOfBirthLabel, "sepChild7DateOfBirthLabel");
			this.sepChild7DateOfBirthLabel.Name = "sepChild7DateOfBirthLabel";
			// 
			// sepChild7DateOfBirth
			// 
			resources.ApplyResources(this.sepChild7DateOfBirth, "sepChild7DateOfBirth");
			this.sepChild7DateOfBirth.Name = "sepChild7DateOfBirth";
			this.sepChild7DateOfBirth.EnabledChanged += new System.EventHandler(this.DateTimePicker_EnabledChanged);
			// 
			// sepChild6DateOfBirthLabel
			// 
			resources.ApplyResources(this.sepChild6DateOfBirthLabel, "sepChild6DateOfBirthLabel");
			this.sepChild6DateOfBirthLabel.Name = "sepChild6DateOfBirthLabel";
			// 
			// sepChild6DateOfBirth
			// 
			resources.ApplyResources(this.sepChild6DateOfBirth, "sepChild6DateOfBirth");
			this.sepChild6DateOfBirth.Name = "sepChild6DateOfBirth";
			this.sepChild6DateOfBirth.EnabledChanged += new System.EventHandler(this.DateTimePicker_EnabledChanged);
			// 
			// sepChild5DateOfBirthLabel
			// 
			resources.ApplyResources(this.sepChild5DateOfBirthLabel, "sepChild5DateOfBirthLabel");
			this.sepChild5DateOfBirthLabel.Name = "sepChild5DateOfBirthLabel";
			// 
			// sepChild5DateOfBirth
			// 
			resources.ApplyResources(this.sepChild5DateOfBirth, "sepChild5DateOfBirth");
			this.sepChild5DateOfBirth.Name = "sepChild5DateOfBirth";
			this.sepChild5DateOfBirth.EnabledChanged += new System.EventHandler(this.DateTimePicker_EnabledChanged);
			// 
			// sepChild4DateOfBirthLabel
			// 
			resources.ApplyResources(this.sepChild4DateOfBirthLabel, "sepChild4DateOfBirthLabel");
			this.sepChild4DateOfBirthLabel.Name = "sepChild4DateOfBirthLabel";
			// 
			// sepChild4DateOfBirth
			// 
			resources.ApplyResources(this.sepChild4DateOfBirth, "sepChild4DateOfBirth");
			this.sepChild4DateOfBirth.Name = "sepChild4DateOfBirth";
			this.sepChild4DateOfBirth.EnabledChanged += new System.EventHandler(this.DateTimePicker_EnabledChanged);
			// 
			// sepChild3DateOfBirthLabel
			// 
			resources.ApplyResources(this.sepChild3DateOfBirthLabel, "sepChild3DateOfBirthLabel");
			this.sepChild3DateOfBirthLabel.Name = "sepChild3DateOfBirthLabel";
			// 
			// sepChild3DateOfBirth
			// 
			resources.ApplyResources(this.sepChild3DateOfBirth, "sepChild3DateOfBirth");
			this.sepChild3DateOfBirth.Name = "sepChild3DateOfBirth";
			this.sepChild3DateOfBirth.EnabledChanged += new System.EventHandler(this.DateTimePicker_EnabledChanged);
			// 
			// sepChild2DateOfBirthLabel
			// 
			resources.ApplyResources(this.sepChild2DateOfBirthLabel, "sepChild2DateOfBirthLabel");
			this.sepChild2DateOfBirthLabel.Name = "sepChild2DateOfBirthLabel";
			// 
			// sepChild2DateOfBirth
			// 
			resources.ApplyResources(this.sepChild2DateOfBirth, "sepChild2DateOfBirth");
			this.sepChild2DateOfBirth.Name = "sepChild2DateOfBirth";
			this.sepChild2DateOfBirth.EnabledChanged += new System.EventHandler(this.DateTimePicker_EnabledChanged);
			// 
			// sepChild1DateOfBirthLabel
			// 
			resources.ApplyResources(this.sepChild1DateOfBirthLabel, "sepChild1DateOfBirthLabel");
			this.sepChild1DateOfBirthLabel.Name = "sepChild1DateOfBirthLabel";
			// 
			// sepChild1DateOfBirth
			// 
			resources.ApplyResources(this.sepChild1DateOfBirth, "sepChild1DateOfBirth");
			this.sepChild1DateOfBirth.Name = "sepChild1DateOfBirth";
			this.sepChild1DateOfBirth.EnabledChanged += new System.EventHandler(this.DateTimePicker_EnabledChanged);
			// 
			// sepChildrenNumberLabel
			// 
			resources.ApplyResources(this.sepChildrenNumberLabel, "sepChildrenNumberLabel");
			this.sepChildrenNumberLabel.Name = "sepChildrenNumberLabel";
			// 
			// sepChildrenNumber
			// 
			resources.ApplyResources(this.sepChildrenNumber, "sepChildrenNumber");
			this.sepChildrenNumber.Maximum = new decimal(new int[] {
            99,
            0,
            0,
            0});
			this.sepChildrenNumber.Name = "sepChildrenNumber";
			this.sepChildrenNumber.ValueChanged += new System.EventHandler(this.ChildrenNumber_ValueChanged);
			// 
			// groupBox10
			// 
			this.groupBox10.Controls.Add(this.sepLocalityLabel);
			this.groupBox10.Controls.Add(this.sepCommuneLabel);
			this.groupBox10.Controls.Add(this.sepPoviatLabel);
			this.groupBox10.Controls.Add(this.sepVoivodshipLabel);
			this.groupBox10.Controls.Add(this.sepCountryLabel);
			this.groupBox10.Controls.Add(this.sepIncomeSourceLabel);
			this.groupBox10.Controls.Add(this.groupBox11);
			this.groupBox10.Controls.Add(this.sepNationalityLabel);
			this.groupBox10.Controls.Add(this.sepLocationLabel);
			this.groupBox10.Controls.Add(this.sepLaborStatusLabel);
			this.groupBox10.Controls.Add(this.groupBox9);
			this.groupBox10.Controls.Add(this.sepEducationLabel);
			this.groupBox10.Controls.Add(this.sepDateOfBirthLabel);
			resources.ApplyResources(this.groupBox10, "groupBox10");
			this.groupBox10.Name = "groupBox10";
			this.groupBox10.TabStop = false;
			// 
			// sepLocalityLabel
			// 
			resources.ApplyResources(this.sepLocalityLabel, "sepLocalityLabel");
			this.sepLocalityLabel.Name = "sepLocalityLabel";
			// 
			// sepCommuneLabel
			// 
			resources.ApplyResources(this.sepCommuneLabel, "sepCommuneLabel");
			this.sepCommuneLabel.Name = "sepCommuneLabel";
			// 
			// sepPoviatLabel
			// 
			resources.ApplyResources(this.sepPoviatLabel, "sepPoviatLabel");
			this.sepPoviatLabel.Name = "sepPoviatLabel";
			// 
			// sepVoivodshipLabel
			// 
			resources.ApplyResources(this.sepVoivodshipLabel, "sepVoivodshipLabel");
			this.sepVoivodshipLabel.Name = "sepVoivodshipLabel";
			// 
			// sepCountryLabel
			// 
			resources.ApplyResources(this.sepCountryLabel, "sepCountryLabel");
			this.sepCountryLabel.Name = "sepCountryLabel";
			// 
			// sepIncomeSourceLabel
			// 
			resources.ApplyResources(this.sepIncomeSourceLabel, "sepIncomeSourceLabel");
			this.sepIncomeSourceLabel.Name = "sepIncomeSourceLabel";
			// 
			// groupBox11
			// 
			this.groupBox11.Controls.Add(this.sepWomanCountry);
			this.groupBox11.Controls.Add(this.sepWomanNationality);
			this.groupBox11.Controls.Add(this.sepWomanLocation);
			this.groupBox11.Controls.Add(this.sepWomanIncomeSource);
			this.groupBox11.Controls.Add(this.sepWomanLaborStatus);
			this.groupBox11.Controls.Add(this.sepWomanEducation);
			this.groupBox11.Controls.Add(this.sepWomanDateOfBirth);
			resources.ApplyResources(this.groupBox11, "groupBox11");
			this.groupBox11.Name = "groupBox11";
			this.groupBox11.TabStop = false;
			// 
			// sepWomanCountry
			// 
			this.sepWomanCountry.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest;
			this.sepWomanCountry.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
			this.sepWomanCountry.DropDownWidth = 355;
			resources.ApplyResources(this.sepWomanCountry, "sepWomanCountry");
			this.sepWomanCountry.FormattingEnabled = true;
			this.sepWomanCountry.Name = "sepWomanCountry";
			this.sepWomanCountry.Sorted = true;
			this.sepWomanCountry.SelectedIndexChanged += new System.EventHandler(this.Country_SelectedIndexChanged);
			// 
			// sepWomanNationality
			// 
			this.sepWomanNationality.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest;
			this.sepWomanNationality.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
			this.sepWomanNationality.DropDownWidth = 355;
			resources.ApplyResources(this.sepWomanNationality, "sepWomanNationality");
			this.sepWomanNationality.FormattingEnabled = true;
			this.sepWomanNationality.Name = "sepWomanNationality";
			this.sepWomanNationality.Sorted = true;
			// 
			// sepWomanLocation
			// 
			this.sepWomanLocation.Controls.Add(this.sepWomanInsertCourtSymbol);
			this.sepWomanLocation.Controls.Add(this.sepWomanCommune);
			this.sepWomanLocation.Controls.Add(this.sepWomanVoivodship);
			this.sepWomanLocation.Controls.Add(this.sepWomanLocality);
			this.sepWomanLocation.Controls.Add(this.sepWomanPoviat);
			resources.ApplyResources(this.sepWomanLocation, "sepWomanLocation");
			this.sepWomanLocation.Name = "sepWomanLocation";
			// 
			// sepWomanInsertCourtSymbol
			// 
			resources.ApplyResources(this.sepWomanInsertCourtSymbol, "sepWomanInsertCourtSymbol");
			this.sepWomanInsertCourtSymbol.Name = "sepWomanInsertCourtSymbol";
			this.sepWomanInsertCourtSymbol.UseVisualStyleBackColor = true;
			this.sepWomanInsertCourtSymbol.CheckedChanged += new System.EventHandler(this.sepWomanInsertCourtSymbol_CheckedChanged);
			// 
			// sepWomanCommune
			// 
			this.sepWomanCommune.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest;
			this.sepWomanCommune.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
			this.sepWomanCommune.DropDownWidth = 340;
			this.sepWomanCommune.FormattingEnabled = true;
			resources.ApplyResources(this.sepWomanCommune, "sepWomanCommune");
			this.sepWomanCommune.Name = "sepWomanCommune";
			this.sepWomanCommune.Sorted = true;
			this.sepWomanCommune.SelectedIndexChanged += new System.EventHandler(this.Commune_SelectedIndexChanged);
			// 
			// sepWomanVoivodship
			// 
			this.sepWomanVoivodship.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest;
			this.sepWomanVoivodship.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
			this.sepWomanVoivodship.FormattingEnabled = true;
			resources.ApplyResources(this.sepWomanVoivodship, "sepWomanVoivodship");
			this.sepWomanVoivodship.Name = "sepWomanVoivodship";
			this.sepWomanVoivodship.Sorted = true;
			this.sepWomanVoivodship.SelectedIndexChanged += new System.EventHandler(this.Voivodship_SelectedIndexChanged);
			// 
			// sepWomanLocality
			// 
			this.sepWomanLocality.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest;
			this.sepWomanLocality.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
			this.sepWomanLocality.FormattingEnabled = true;
			resources.ApplyResources(this.sepWomanLocality, "sepWomanLocality");
			this.sepWomanLocality.Name = "sepWomanLocality";
			this.sepWomanLocality.Sorted = true;
			// 
			// sepWomanPoviat
			// 
			this.sepWomanPoviat.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest;
			this.sepWomanPoviat.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
			this.sepWomanPoviat.FormattingEnabled = true;
			resources.ApplyResources(this.sepWomanPoviat, "sepWomanPoviat");
			this.sepWomanPoviat.Name = "sepWomanPoviat";
			this.sepWomanPoviat.Sorted = true;
			this.sepWomanPoviat.SelectedIndexChanged += new System.EventHandler(this.Poviat_SelectedIndexChanged);
			// 
			// sepWomanIncomeSource
			// 
			this.sepWomanIncomeSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			resources.ApplyResources(this.sepWomanIncomeSource, "sepWomanIncomeSource");
			this.sepWomanIncomeSource.FormattingEnabled = true;
			this.sepWomanIncomeSource.Name = "sepWomanIncomeSource";
			// 
			// sepWomanLaborStatus
			// 
			this.sepWomanLaborStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			resources.ApplyResources(this.sepWomanLaborStatus, "sepWomanLaborStatus");
			this.sepWomanLaborStatus.FormattingEnabled = true;
			this.sepWomanLaborStatus.Name = "sepWomanLaborStatus";
			this.sepWomanLaborStatus.SelectedIndexChanged += new System.EventHandler(this.LaborStatus_SelectedIndexChanged);
			// 
			// sepWomanEducation
			// 
			this.sepWomanEducation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			resources.ApplyResources(this.sepWomanEducation, "sepWomanEducation");
			this.sepWomanEducation.FormattingEnabled = true;
			this.sepWomanEducation.Name = "sepWomanEducation";
			// 
			// sepWomanDateOfBirth
			// 
			resources.ApplyResources(this.sepWomanDateOfBirth, "sepWomanDateOfBirth");
			this.sepWomanDateOfBirth.Name = "sepWomanDateOfBirth";
			// 
			// sepNationalityLabel
			// 
			resources.ApplyResources(this.sepNationalityLabel, "sepNationalityLabel");
			this.sepNationalityLabel.Name = "sepNationalityLabel";
			// 
			// sepLocationLabel
			// 
			resources.ApplyResources(this.sepLocationLabel, "sepLocationLabel");
			this.sepLocationLabel.Name = "sepLocationLabel";
			// 
			// sepLaborStatusLabel
			// 
			resources.ApplyResources(this.sepLaborStatusLabel, "sepLaborStatusLabel");
			this.sepLaborStatusLabel.Name = "sepLaborStatusLabel";
			// 
			// groupBox9
			// 
			this.groupBox9.Controls.Add(this.sepManCountry);
			this.groupBox9.Controls.Add(this.sepManNationality);
			this.groupBox9.Controls.Add(this.sepManLocation);
			this.groupBox9.Controls.Add(this.sepManIncomeSource);
			this.groupBox9.Controls.Add(this.sepManLaborStatus);
			this.groupBox9.Controls.Add(this.sepManEducation);
			this.groupBox9.Controls.Add(this.sepManDateOfBirth);
			resources.ApplyResources(this.groupBox9, "groupBox9");
			this.groupBox9.Name = "groupBox9";
			this.groupBox9.TabStop = false;
			// 
			// sepManCountry
			// 
			this.sepManCountry.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest;
			this.sepManCountry.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
			this.sepManCountry.DropDownWidth = 355;
			resources.ApplyResources(this.sepManCountry, "sepManCountry");
			this.sepManCountry.FormattingEnabled = true;
			this.sepManCountry.Name = "sepManCountry";
			this.sepManCountry.Sorted = true;
			this.sepManCountry.SelectedIndexChanged += new System.EventHandler(this.Country_SelectedIndexChanged);
			// 
			// sepManNationality
			// 
			this.sepManNationality.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest;
			this.sepManNationality.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
			this.sepManNationality.DropDownWidth = 355;
			resources.ApplyResources(this.sepManNationality, "sepManNationality");
			this.sepManNationality.FormattingEnabled = true;
			this.sepManNationality.Name = "sepManNationality";
			this.sepManNationality.Sorted = true;
			// 
			// sepManLocation
			// 
			this.sepManLocation.Controls.Add(this.sepManInsertCourtSymbol);
			this.sepManLocation.Controls.Add(this.sepManCommune);
			this.sepManLocation.Controls.Add(this.sepManVoivodship);
			this.sepManLocation.Controls.Add(this.sepManLocality);
			this.sepManLocation.Controls.Add(this.sepManPoviat);
			resources.ApplyResources(this.sepManLocation, "sepManLocation");
			this.sepManLocation.Name = "sepManLocation";
			// 
			// sepManInsertCourtSymbol
			// 
			resources.ApplyResources(this.sepManInsertCourtSymbol, "sepManInsertCourtSymbol");
			this.sepManInsertCourtSymbol.Name = "sepManInsertCourtSymbol";
			this.sepManInsertCourtSymbol.UseVisualStyleBackColor = true;
			this.sepManInsertCourtSymbol.CheckedChanged += new System.EventHandler(this.sepManInsertCourtSymbol_CheckedChanged);
			// 
			// sepManCommune
			// 
			this.sepManCommune.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest;
			this.sepManCommune.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
			this.sepManCommune.DropDownWidth = 340;
			this.sepManCommune.FormattingEnabled = true;
			resources.ApplyResources(this.sepManCommune, "sepManCommune");
			this.sepManCommune.Name = "sepManCommune";
			this.sepManCommune.Sorted = true;
			this.sepManCommune.SelectedIndexChanged += new System.EventHandler(this.Commune_SelectedIndexChanged);
			// 
			// sepManVoivodship
			// 
			this.sepManVoivodship.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest;
			this.sepManVoivodship.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
			this.sepManVoivodship.FormattingEnabled = true;
			resources.ApplyResources(this.sepManVoivodship, "sepManVoivodship");
			this.sepManVoivodship.Name = "sepManVoivodship";
			this.sepManVoivodship.Sorted = true;
			this.sepManVoivodship.SelectedIndexChanged += new System.EventHandler(this.Voivodship_SelectedIndexChanged);
			// 
			// sepManLocality
			// 
			this.sepManLocality.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest;
			this.sepManLocality.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
			this.sepManLocality.FormattingEnabled = true;
			resources.ApplyResources(this.sepManLocality, "sepManLocality");
			this.sepManLocality.Name = "sepManLocality";
			this.sepManLocality.Sorted = true;
			// 
			// sepManPoviat
			// 
			this.sepManPoviat.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest;
			this.sepManPoviat.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
			this.sepManPoviat.FormattingEnabled = true;
			resources.ApplyResources(this.sepManPoviat, "sepManPoviat");
			this.sepManPoviat.Name = "sepManPoviat";
			this.sepManPoviat.Sorted = true;
			this.sepManPoviat.SelectedIndexChanged += new System.EventHandler(this.Poviat_SelectedIndexChanged);
			// 
			// sepManIncomeSource
			// 
			this.sepManIncomeSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			resources.ApplyResources(this.sepManIncomeSource, "sepManIncomeSource");
			this.sepManIncomeSource.FormattingEnabled = true;
			this.sepManIncomeSource.Name = "sepManIncomeSource";
			// 
			// sepManLaborStatus
			// 
			this.sepManLaborStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			resources.ApplyResources(this.sepManLaborStatus, "sepManLaborStatus");
			this.sepManLaborStatus.FormattingEnabled = true;
			this.sepManLaborStatus.Name = "sepManLaborStatus";
			this.sepManLaborStatus.SelectedIndexChanged += new System.EventHandler(this.LaborStatus_SelectedIndexChanged);
			// 
			// sepManEducation
			// 
			this.sepManEducation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			resources.ApplyResources(this.sepManEducation, "sepManEducation");
			this.sepManEducation.FormattingEnabled = true;
			this.sepManEducation.Name = "sepManEducation";
			// 
			// sepManDateOfBirth
			// 
			resources.ApplyResources(this.sepManDateOfBirth, "sepManDateOfBirth");
			this.sepManDateOfBirth.Name = "sepManDateOfBirth";
			// 
			// sepEducationLabel
			// 
			resources.ApplyResources(this.sepEducationLabel, "sepEducationLabel");
			this.sepEducationLabel.Name = "sepEducationLabel";
			// 
			// sepDateOfBirthLabel
			// 
			resources.ApplyResources(this.sepDateOfBirthLabel, "sepDateOfBirthLabel");
			this.sepDateOfBirthLabel.Name = "sepDateOfBirthLabel";
			// 
			// tabControl1
			// 
			this.tabControl1.Controls.Add(this.tabPage1);
			this.tabControl1.Controls.Add(this.tabPage2);
			this.tabControl1.Controls.Add(this.tabPage3);
			resources.ApplyResources(this.tabControl1, "tabControl1");
			this.tabControl1.Name = "tabControl1";
			this.tabControl1.SelectedIndex = 0;
			// 
			// tabPage1
			// 
			resources.ApplyResources(this.tabPage1, "tabPage1");
			this.tabPage1.BackColor = System.Drawing.SystemColors.ButtonFace;
			this.tabPage1.Controls.Add(this.splitContainer1);
			this.tabPage1.Name = "tabPage1";
			// 
			// tabPage2
			// 
			resources.ApplyResources(this.tabPage2, "tabPage2");
			this.tabPage2.BackColor = System.Drawing.SystemColors.ButtonFace;
			this.tabPage2.Controls.Add(this.splitContainer2);
			this.tabPage2.Name = "tabPage2";
			// 
			// tabPage3
			// 
			resources.ApplyResources(this.tabPage3, "tabPage3");
			this.tabPage3.BackColor = System.Drawing.SystemColors.ButtonFace;
			this.tabPage3.Controls.Add(this.splitContainer3);
			this.tabPage3.Name = "tabPage3";
			// 
			// splitContainer3
			// 
			resources.ApplyResources(this.splitContainer3, "splitContainer3");
			this.splitContainer3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
			this.splitContainer3.Name = "splitContainer3";
			// 
			// splitContainer3.Panel1
			// 
			this.splitContainer3.Panel1.Controls.Add(this.repHeadCourtDepartmentSign);
			this.splitContainer3.Panel1.Controls.Add(this.repHeadCourtDepartmentNumber);
			this.splitContainer3.Panel1.Controls.Add(this.repHeadCaseYear);
			this.splitContainer3.Panel1.Controls.Add(this.repPrintButton);
			this.splitContainer3.Panel1.Controls.Add(this.repHeadCaseNumber);
			this.splitContainer3.Panel1.Controls.Add(this.repHeadReportingQuarterLabel);
			this.splitContainer3.Panel1.Controls.Add(this.repHeadReportingQuarterPanel);
			this.splitContainer3.Panel1.Controls.Add(this.repHeadReportingQuarterCheck);
			this.splitContainer3.Panel1.Controls.Add(this.repHeadJudgmentDateLabel);
			this.splitContainer3.Panel1.Controls.Add(this.repHeadJudgmentDate);
			this.splitContainer3.Panel1.Controls.Add(this.repGenerateButton);
			this.splitContainer3.Panel1.Controls.Add(this.repHeadCaseTypeLabel);
			this.splitContainer3.Panel1.Controls.Add(this.repHeadCaseType);
			this.splitContainer3.Panel1.Controls.Add(this.repHeadCaseYearLabel);
			this.splitContainer3.Panel1.Controls.Add(this.repHeadCaseNumberLabel);
			this.splitContainer3.Panel1.Controls.Add(this.repHeadCourtDepartmentSignLabel);
			this.splitContainer3.Panel1.Controls.Add(this.repHeadCourtDepartmentNumberLabel);
			// 
			// splitContainer3.Panel2
			// 
			this.splitContainer3.Panel2.Controls.Add(this.separationSendDGV);
			this.splitContainer3.Panel2.Controls.Add(this.divorceSendDGV);
			this.splitContainer3.Panel2Collapsed = true;
			// 
			// repHeadCourtDepartmentSign
			// 
			this.repHeadCourtDepartmentSign.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			resources.ApplyResources(this.repHeadCourtDepartmentSign, "repHeadCourtDepartmentSign");
			this.repHeadCourtDepartmentSign.FormattingEnabled = true;
			this.repHeadCourtDepartmentSign.Name = "repHeadCourtDepartmentSign";
			this.toolTip1.SetToolTip(this.repHeadCourtDepartmentSign, resources.GetString("repHeadCourtDepartmentSign.ToolTip"));
			// 
			// repHeadCourtDepartmentNumber
			// 
			resources.ApplyResources(this.repHeadCourtDepartmentNumber, "repHeadCourtDepartmentNumber");
			this.repHeadCourtDepartmentNumber.Name = "repHeadCourtDepartmentNumber";
			this.repHeadCourtDepartmentNumber.ReadOnly = true;
			this.toolTip1.SetToolTip(this.repHeadCourtDepartmentNumber, resources.GetString("repHeadCourtDepartmentNumber.ToolTip"));
			// 
			// repHeadCaseYear
			// 
			resources.ApplyResources(this.repHeadCaseYear, "repHeadCaseYear");
			this.repHeadCaseYear.IntegerPlaces = 2;
			this.repHeadCaseYear.InvalidValuesMax = 0;
			this.repHeadCaseYear.InvalidValuesMin = 0;
			this.repHeadCaseYear.MaxLength = 2;
			this.repHeadCaseYear.MinMaxJump = true;
			this.repHeadCaseYear.Name = "repHeadCaseYear";
			this.toolTip1.SetToolTip(this.repHeadCaseYear, resources.GetString("repHeadCaseYear.ToolTip"));
			this.repHeadCaseYear.UseInvalidValues = true;
			// 
			// repPrintButton
			// 
			resources.ApplyResources(this.repPrintButton, "repPrintButton");
			this.repPrintButton.Name = "repPrintButton";
			this.repPrintButton.UseVisualStyleBackColor = true;
			this.repPrintButton.Click += new System.EventHandler(this.repPrintButton_Click);
			// 
			// repHeadCaseNumber
			// 
			resources.ApplyResources(this.repHeadCaseNumber, "repHeadCaseNumber");
			this.repHeadCaseNumber.Name = "repHeadCaseNumber";
			this.toolTip1.SetToolTip(this.repHeadCaseNumber, resources.GetString("repHeadCaseNumber.ToolTip"));
			// 
			// repHeadReportingQuarterLabel
			// 
			resources.ApplyResources(this.repHeadReportingQuarterLabel, "repHeadReportingQuarterLabel");
			this.repHeadReportingQuarterLabel.Name = "repHeadReportingQuarterLabel";
			// 
			// repHeadReportingQuarterPanel
			// 
			this.repHeadReportingQuarterPanel.Controls.Add(this.repHeadReportingQuarter);
			this.repHeadReportingQuarterPanel.Controls.Add(this.repHeadReportingYear);
			resources.ApplyResources(this.repHeadReportingQuarterPanel, "repHeadReportingQuarterPanel");
			this.repHeadReportingQuarterPanel.Name = "repHeadReportingQuarterPanel";
			// 
			// repHeadReportingQuarter
			// 
			this.repHeadReportingQuarter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			resources.ApplyResources(this.repHeadReportingQuarter, "repHeadReportingQuarter");
			this.repHeadReportingQuarter.FormattingEnabled = true;
			this.repHeadReportingQuarter.Items.AddRange(new object[] {
            resources.GetString("repHeadReportingQuarter.Items"),
            resources.GetString("repHeadReportingQuarter.Items1"),
            resources.GetString("repHeadReportingQuarter.Items2"),
            resources.GetString("repHeadReportingQuarter.Items3"),
            resources.GetString("repHeadReportingQuarter.Items4")});
			this.repHeadReportingQuarter.Name = "repHeadReportingQuarter";
			this.toolTip1.SetToolTip(this.repHeadReportingQuarter, resources.GetString("repHeadReportingQuarter.ToolTip"));
			// 
			// repHeadReportingYear
			// 
			resources.ApplyResources(this.repHeadReportingYear, "repHeadReportingYear");
			this.repHeadReportingYear.Maximum = new decimal(new int[] {
            9999,
            0,
            0,
            0});
			this.repHeadReportingYear.Minimum = new decimal(new int[] {
            1000,
            0,
            0,
            0});
			this.repHeadReportingYear.Name = "repHeadReportingYear";
			this.toolTip1.SetToolTip(this.repHeadReportingYear, resources.GetString("repHeadReportingYear.ToolTip"));
			this.repHeadReportingYear.Value = new decimal(new int[] {
            2000,
            0,
            0,
            0});
			// 
			// repHeadReportingQuarterCheck
			// 
			resources.ApplyResources(this.repHeadReportingQuarterCheck, "repHeadReportingQuarterCheck");
			this.repHeadReportingQuarterCheck.Name = "repHeadReportingQuarterCheck";
			this.toolTip1.SetToolTip(this.repHeadReportingQuarterCheck, resources.GetString("repHeadReportingQuarterCheck.ToolTip"));
			this.repHeadReportingQuarterCheck.UseVisualStyleBackColor = true;
			this.repHeadReportingQuarterCheck.CheckedChanged += new System.EventHandler(this.repHeadReportingQuarterCheck_CheckedChanged);
			// 
			// repHeadJudgmentDateLabel
			// 
			resources.ApplyResources(this.repHeadJudgmentDateLabel, "repHeadJudgmentDateLabel");
			this.repHeadJudgmentDateLabel.Name = "repHeadJudgmentDateLabel";
			// 
			// repHeadJudgmentDate
			// 
			this.repHeadJudgmentDate.Checked = false;
			resources.ApplyResources(this.repHeadJudgmentDate, "repHeadJudgmentDate");
			this.repHeadJudgmentDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom;
			this.repHeadJudgmentDate.Name = "repHeadJudgmentDate";
			this.repHeadJudgmentDate.ShowCheckBox = true;
			this.repHeadJudgmentDate.ShowUpDown = true;
			this.toolTip1.SetToolTip(this.repHeadJudgmentDate, resources.GetString("repHeadJudgmentDate.ToolTip"));
			// 
			// repGenerateButton
			// 
			resources.ApplyResources(this.repGenerateButton, "repGenerateButton");
			this.repGenerateButton.Name = "repGenerateButton";
			this.repGenerateButton.UseVisualStyleBackColor = true;
			this.repGenerateButton.Click += new System.EventHandler(this.repGenerateButton_Click);
			// 
			// repHeadCaseTypeLabel
			// 
			resources.ApplyResources(this.repHeadCaseTypeLabel, "repHeadCaseTypeLabel");
			this.repHeadCaseTypeLabel.Name = "repHeadCaseTypeLabel";
			// 
			// repHeadCaseType
			// 
			this.repHeadCaseType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			resources.ApplyResources(this.repHeadCaseType, "repHeadCaseType");
			this.repHeadCaseType.FormattingEnabled = true;
			this.repHeadCaseType.Name = "repHeadCaseType";
			this.toolTip1.SetToolTip(this.repHeadCaseType, resources.GetString("repHeadCaseType.ToolTip"));
			this.repHeadCaseType.SelectedIndexChanged += new System.EventHandler(this.repHeadCaseType_SelectedIndexChanged);
			// 
			// repHeadCaseYearLabel
			// 
			resources.ApplyResources(this.repHeadCaseYearLabel, "repHeadCaseYearLabel");
			this.repHeadCaseYearLabel.Name = "repHeadCaseYearLabel";
			// 
			// repHeadCaseNumberLabel
			// 
			resources.ApplyResources(this.repHeadCaseNumberLabel, "repHeadCaseNumberLabel");
			this.repHeadCaseNumberLabel.Name = "repHeadCaseNumberLabel";
			// 
			// repHeadCourtDepartmentSignLabel
			// 
			resources.ApplyResources(this.repHeadCourtDepartmentSignLabel, "repHeadCourtDepartmentSignLabel");
			this.repHeadCourtDepartmentSignLabel.Name = "repHeadCourtDepartmentSignLabel";
			// 
			// repHeadCourtDepartmentNumberLabel
			// 
			resources.ApplyResources(this.repHeadCourtDepartmentNumberLabel, "repHeadCourtDepartmentNumberLabel");
			this.repHeadCourtDepartmentNumberLabel.Name = "repHeadCourtDepartmentNumberLabel";
			// 
			// separationSendDGV
			// 
			this.separationSendDGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
			resources.ApplyResources(this.separationSendDGV, "separationSendDGV");
			this.separationSendDGV.Name = "separationSendDGV";
			// 
			// divorceSendDGV
			// 
			this.divorceSendDGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
			resources.ApplyResources(this.divorceSendDGV, "divorceSendDGV");
			this.divorceSendDGV.Name = "divorceSendDGV";
			// 
			// menuStrip1
			// 
			resources.ApplyResources(this.menuStrip1, "menuStrip1");
			this.menuStrip1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.plikToolStripMenuItem,
            this.uruchomWysyłkęToolStripMenuItem,
            this.administracjaToolStripMenuItem1,
            this.pomocToolStripMenuItem});
			this.menuStrip1.Name = "menuStrip1";
			this.menuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System;
			// 
			// plikToolStripMenuItem
			// 
			this.plikToolStripMenuItem.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.rozwodyToolStripMenuItem,
            this.separacjeToolStripMenuItem,
            this.rapostWysyłkiToolStripMenuItem,
            this.toolStripSeparator1,
            this.zamknijToolStripMenuItem});
			this.plikToolStripMenuItem.Name = "plikToolStripMenuItem";
			resources.ApplyResources(this.plikToolStripMenuItem, "plikToolStripMenuItem");
			// 
			// rozwodyToolStripMenuItem
			// 
			this.rozwodyToolStripMenuItem.Name = "rozwodyToolStripMenuItem";
			resources.ApplyResources(this.rozwodyToolStripMenuItem, "rozwodyToolStripMenuItem");
			this.rozwodyToolStripMenuItem.Click += new System.EventHandler(this.rozwodyToolStripMenuItem_Click);
			// 
			// separacjeToolStripMenuItem
			// 
			this.separacjeToolStripMenuItem.Name = "separacjeToolStripMenuItem";
			resources.ApplyResources(this.separacjeToolStripMenuItem, "separacjeToolStripMenuItem");
			this.separacjeToolStripMenuItem.Click += new System.EventHandler(this.separacjeToolStripMenuItem_Click);
			// 
			// rapostWysyłkiToolStripMenuItem
			// 
			this.rapostWysyłkiToolStripMenuItem.Name = "rapostWysyłkiToolStripMenuItem";
			resources.ApplyResources(this.rapostWysyłkiToolStripMenuItem, "rapostWysyłkiToolStripMenuItem");
			this.rapostWysyłkiToolStripMenuItem.Click += new System.EventHandler(this.rapostWysyłkiToolStripMenuItem_Click);
			// 
			// toolStripSeparator1
			// 
			this.toolStripSeparator1.Name = "toolStripSeparator1";
			resources.ApplyResources(this.toolStripSeparator1, "toolStripSeparator1");
			// 
			// zamknijToolStripMenuItem
			// 
			this.zamknijToolStripMenuItem.Name = "zamknijToolStripMenuItem";
			resources.ApplyResources(this.zamknijToolStripMenuItem, "zamknijToolStripMenuItem");
			this.zamknijToolStripMenuItem.Click += new System.EventHandler(this.zamknijToolStripMenuItem_Click);
			// 
			// uruchomWysyłkęToolStripMenuItem
			// 
			this.uruchomWysyłkęToolStripMenuItem.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.uruchomWysyłkęToolStripMenuItem1,
            this.sprawdźPołączenieZGUSToolStripMenuItem});
			this.uruchomWysyłkęToolStripMenuItem.Name = "uruchomWysyłkęToolStripMenuItem";
			resources.ApplyResources(this.uruchomWysyłkęToolStripMenuItem, "uruchomWysyłkęToolStripMenuItem");
			// 
			// uruchomWysyłkęToolStripMenuItem1
			// 
			this.uruchomWysyłkęToolStripMenuItem1.Name = "uruchomWysyłkęToolStripMenuItem1";
			resources.ApplyResources(this.uruchomWysyłkęToolStripMenuItem1, "uruchomWysyłkęToolStripMenuItem1");
			this.uruchomWysyłkęToolStripMenuItem1.Click += new System.EventHandler(this.uruchomWysyłkęToolStripMenuItem1_Click);
			// 
			// sprawdźPołączenieZGUSToolStripMenuItem
			// 
			this.sprawdźPołączenieZGUSToolStripMenuItem.Name = "sprawdźPołączenieZGUSToolStripMenuItem";
			resources.ApplyResources(this.sprawdźPołączenieZGUSToolStripMenuItem, "sprawdźPołączenieZGUSToolStripMenuItem");
			this.sprawdźPołączenieZGUSToolStripMenuItem.Click += new System.EventHandler(this.sprawdźPołączenieZGUSToolStripMenuItem_Click);
			// 
			// administracjaToolStripMenuItem1
			// 
			this.administracjaToolStripMenuItem1.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.administracjaDanymiToolStripMenuItem});
			this.administracjaToolStripMenuItem1.Name = "administracjaToolStripMenuItem1";
			resources.ApplyResources(this.administracjaToolStripMenuItem1, "administracjaToolStripMenuItem1");
			// 
			// administracjaDanymiToolStripMenuItem
			// 
			this.administracjaDanymiToolStripMenuItem.Name = "administracjaDanymiToolStripMenuItem";
			resources.ApplyResources(this.administracjaDanymiToolStripMenuItem, "administracjaDanymiToolStripMenuItem");
			this.administracjaDanymiToolStripMenuItem.Click += new System.EventHandler(this.administracjaToolStripMenuItem_Click);
			// 
			// pomocToolStripMenuItem
			// 
			this.pomocToolStripMenuItem.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.oProgramieToolStripMenuItem});
			this.pomocToolStripMenuItem.Name = "pomocToolStripMenuItem";
			resources.ApplyResources(this.pomocToolStripMenuItem, "pomocToolStripMenuItem");
			// 
			// oProgramieToolStripMenuItem
			// 
			this.oProgramieToolStripMenuItem.Name = "oProgramieToolStripMenuItem";
			resources.ApplyResources(this.oProgramieToolStripMenuItem, "oProgramieToolStripMenuItem");
			this.oProgramieToolStripMenuItem.Click += new System.EventHandler(this.oProgramieToolStripMenuItem_Click);
			// 
			// DivorceAndSeparationForm
			// 
			resources.ApplyResources(this, "$this");
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
			this.BackColor = System.Drawing.SystemColors.ButtonFace;
			this.Controls.Add(this.tabControl1);
			this.Controls.Add(this.menuStrip1);
			this.MainMenuStrip = this.menuStrip1;
			this.Name = "DivorceAndSeparationForm";
			this.Load += new System.EventHandler(this.Form1_Load);
			this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.DivorceAndSeparationForm_FormClosing);
			this.splitContainer1.Panel1.ResumeLayout(false);
			this.splitContainer1.Panel1.PerformLayout();
			this.splitContainer1.Panel2.ResumeLayout(false);
			this.splitContainer1.ResumeLayout(false);
			this.divHeadReportingQuarterPanel.ResumeLayout(false);
			((System.ComponentModel.ISupportInitialize)(this.divHeadReportingYear)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.divHeadCaseYear)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.divHeadCaseNumber)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.divorceDGV)).EndInit();
			this.groupBox1.ResumeLayout(false);
			this.groupBox1.PerformLayout();
			((System.ComponentModel.ISupportInitialize)(this.divReportingQuarter)).EndInit();
			this.groupBox4.ResumeLayout(false);
			this.groupBox4.PerformLayout();
			this.groupBox6.ResumeLayout(false);
			this.divWomanLocation.ResumeLayout(false);
			this.divWomanLocation.PerformLayout();
			this.groupBox5.ResumeLayout(false);
			this.divManLocation.ResumeLayout(false);
			this.divManLocation.PerformLayout();
			this.groupBox2.ResumeLayout(false);
			this.groupBox2.PerformLayout();
			this.divOfficePanel.ResumeLayout(false);
			this.divOfficePanel.PerformLayout();
			((System.ComponentModel.ISupportInitialize)(this.divEntryAmount)).EndInit();
			this.groupBox3.ResumeLayout(false);
			this.groupBox3.PerformLayout();
			((System.ComponentModel.ISupportInitialize)(this.divAlimonyAmount)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.divChildrenNumber)).EndInit();
			this.splitContainer2.Panel1.ResumeLayout(false);
			this.splitContainer2.Panel1.PerformLayout();
			this.splitContainer2.Panel2.ResumeLayout(false);
			this.splitContainer2.ResumeLayout(false);
			this.sepHeadReportingQuarterPanel.ResumeLayout(false);
			((System.ComponentModel.ISupportInitialize)(this.sepHeadReportingYear)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.sepHeadCaseYear)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.sepHeadCaseNumber)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.separationDGV)).EndInit();
			this.groupBox8.ResumeLayout(false);
			this.groupBox8.PerformLayout();
			((System.ComponentModel.ISupportInitialize)(this.sepReportingQuarter)).EndInit();
			this.groupBox7.ResumeLayout(false);
			this.groupBox7.PerformLayout();
			this.sepOfficePanel.ResumeLayout(false);
			this.sepOfficePanel.PerformLayout();
			this.groupBox12.ResumeLayout(false);
			this.groupBox12.PerformLayout();
			((System.ComponentModel.ISupportInitialize)(this.sepAlimonyAmount)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.sepChildrenNumber)).EndInit();
			this.groupBox10.ResumeLayout(false);
			this.groupBox10.PerformLayout();
			this.groupBox11.ResumeLayout(false);
			this.sepWomanLocation.ResumeLayout(false);
			this.sepWomanLocation.PerformLayout();
			this.groupBox9.ResumeLayout(false);
			this.sepManLocation.ResumeLayout(false);
			this.sepManLocation.PerformLayout();
			this.tabControl1.ResumeLayout(false);
			this.tabPage1.ResumeLayout(false);
			this.tabPage2.ResumeLayout(false);
			this.tabPage3.ResumeLayout(false);
			this.splitContainer3.Panel1.ResumeLayout(false);
			this.splitContainer3.Panel1.PerformLayout();
			this.splitContainer3.Panel2.ResumeLayout(false);
			this.splitContainer3.ResumeLayout(false);
			((System.ComponentModel.ISupportInitialize)(this.repHeadCaseYear)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.repHeadCaseNumber)).EndInit();
			this.repHeadReportingQuarterPanel.ResumeLayout(false);
			((System.ComponentModel.ISupportInitialize)(this.repHeadReportingYear)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.separationSendDGV)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.divorceSendDGV)).EndInit();
			this.menuStrip1.ResumeLayout(false);
			this.menuStrip1.PerformLayout();
			this.ResumeLayout(false);
			this.PerformLayout();

        }

        #endregion

        private System.Windows.Forms.SplitContainer splitContainer1;
        private System.Windows.Forms.ComboBox divHeadCourtDepartmentSign;
        private System.Windows.Forms.Label divHeadReportingQuarterLabel;
        private System.Windows.Forms.Panel divHeadReportingQuarterPanel;
        private System.Windows.Forms.ComboBox divHeadReportingQuarter;
        private System.Windows.Forms.NumericUpDown divHeadReportingYear;
        private System.Windows.Forms.CheckBox divHeadReportingQuarterCheck;
        private System.Windows.Forms.Label divHeadJudgmentDateLabel;
        private System.Windows.Forms.DateTimePicker divHeadJudgmentDate;
        private System.Windows.Forms.TextBox divHeadCourtDepartmentNumber;
        private FormatNumericUpDown.FormatNumericUpDown divHeadCaseYear;
        private System.Windows.Forms.NumericUpDown divHeadCaseNumber;
        private System.Windows.Forms.Button divSaveButton;
        private System.Windows.Forms.Button divSearchButton;
        private System.Windows.Forms.Button divAddButton;
        private System.Windows.Forms.Label divHeadCaseYearLabel;
        private System.Windows.Forms.Label divHeadCaseNumberLabel;
        private System.Windows.Forms.Label divHeadCourtDepartmentSignLabel;
        private System.Windows.Forms.Label divHeadCourtDepartmentNumberLabel;
        private System.Windows.Forms.DataGridView divorceDGV;
        private Panel panel1;
        private GroupBox groupBox1;
        private TextBox divReportingYear;
        private TextBox divRegistrationVoivodship;
        private Label divCaseSignatureLabel;
        private TextBox divCaseYear;
        private NumericUpDown divReportingQuarter;
        private TextBox divCaseNumber;
        private Label divRegistrationVoivodshipLabel;
        private Label divReportingQuarterLabel;
        private Label divReportingYearLabel;
        private TextBox divCourtDepartmentSign;
        private TextBox divCourtDepartmentNumber;
        private GroupBox groupBox4;
        private Label divLocalityLabel;
        private Label divCommuneLabel;
        private Label divPoviatLabel;
        private Label divVoivodshipLabel;
        private Label divCountryLabel;
        private Label divIncomeSourceLabel;
        private GroupBox groupBox6;
        private ComboBox divWomanCountry;
        private ComboBox divWomanNationality;
        private Panel divWomanLocation;
        private CheckBox divWomanInsertCourtSymbol;
        private ComboBox divWomanCommune;
        private ComboBox divWomanVoivodship;
        private ComboBox divWomanLocality;
        private ComboBox divWomanPoviat;
        private ComboBox divWomanIncomeSource;
        private ComboBox divWomanLaborStatus;
        private ComboBox divWomanEducation;
        private DateTimePicker divWomanDateOfBirth;
        private Label divNationalityLabel;
        private Label divLocationLabel;
        private Label divLaborStatusLabel;
        private GroupBox groupBox5;
        private ComboBox divManCountry;
        private ComboBox divManNationality;
        private Panel divManLocation;
        private CheckBox divManInsertCourtSymbol;
        private ComboBox divManCommune;
        private ComboBox divManVoivodship;
        private ComboBox divManLocality;
        private ComboBox divManPoviat;
        private ComboBox divManIncomeSource;
        private ComboBox divManLaborStatus;
        private ComboBox divManEducation;
        private DateTimePicker divManDateOfBirth;
        private Label divEducationLabel;
        private Label divDateOfBirthLabel;
        private GroupBox groupBox2;
        private Label divMarriageActLabel;
        private Label divOfficeLocalityLabel;
        private Label divOfficeVoivodshipLabel;
        private Label divOfficeLabel;
        private TextBox divMarriageActNumber;
        private Label label1;
        private TextBox divMarriageActYear;
        private ComboBox divOfficeVoivodship;
        private ComboBox divOfficeLocality;
        private TextBox divMarriageAct;
        private Panel divOfficePanel;
        private CheckBox divOfficeEnabled;
        private ComboBox divMarriageBreakdownReason3;
        private ComboBox divMarriageBreakdownReason2;
        private Label divMarriageBreakdownReasonsLabel;
        private ComboBox divMarriageBreakdownReason1;
        private Label divActionKindLabel;
        private ComboBox divActionKind;
        private Label divDefendantConsentLabel;
        private ComboBox divDefendantConsent;
        private Label divMarriageBreakdownCulpritLabel;
        private ComboBox divMarriageBreakdownCulprit;
        private Label divActionBroughtByLabel;
        private ComboBox divActionBroughtBy;
        private Label divSeparationDecisionDateLabel;
        private DateTimePicker divSeparationDecisionDate;
        private Label divSeparationRemainedLabel;
        private ComboBox divSeparationRemained;
        private Label divEntryAmountLabel;
        private NumericUpDown divEntryAmount;
        private Label divMarriageContractingDateLabel;
        private Label divActionLodgingDateLabel;
        private Label divJudgmentValidationDateLabel;
        private DateTimePicker divMarriageContractingDate;
        private DateTimePicker divActionLodgingDate;
        private DateTimePicker divJudgmentValidationDate;
        private Label divJudgmentPassingDateLabel;
        private DateTimePicker divJudgmentPassingDate;
        private GroupBox groupBox3;
        private ComboBox divParentalAuthorityEntrustedTo3;
        private ComboBox divParentalAuthorityEntrustedTo2;
        private Label divApartmentJudgmentLabel;
        private ComboBox divApartmentJudgment;
        private Label divCommonApartmentLabel;
        private ComboBox divCommonApartment;
        private Label divAlimonyAmountLabel;
        private NumericUpDown divAlimonyAmount;
        private Label divParentalAuthorityEntrustedToLabel;
        private ComboBox divParentalAuthorityEntrustedTo1;
        private Label divChild8DateOfBirthLabel;
        private DateTimePicker divChild8DateOfBirth;
        private Label divChild7DateOfBirthLabel;
        private DateTimePicker divChild7DateOfBirth;
        private Label divChild6DateOfBirthLabel;
        private DateTimePicker divChild6DateOfBirth;
        private Label divChild5DateOfBirthLabel;
        private DateTimePicker divChild5DateOfBirth;
        private Label divChild4DateOfBirthLabel;
        private DateTimePicker divChild4DateOfBirth;
        private Label divChild3DateOfBirthLabel;
        private DateTimePicker divChild3DateOfBirth;
        private Label divChild2DateOfBirthLabel;
        private DateTimePicker divChild2DateOfBirth;
        private Label divChild1DateOfBirthLabel;
        private DateTimePicker divChild1DateOfBirth;
        private Label divChildrenNumberLabel;
        private NumericUpDown divChildrenNumber;
        private SplitContainer splitContainer2;
        private ComboBox sepHeadCourtDepartmentSign;
        private Label sepHeadReportingQuarterLabel;
        private Panel sepHeadReportingQuarterPanel;
        private ComboBox sepHeadReportingQuarter;
        private NumericUpDown sepHeadReportingYear;
        private CheckBox sepHeadReportingQuarterCheck;
        private Label sepHeadJudgmentDateLabel;
        private DateTimePicker sepHeadJudgmentDate;
        private TextBox sepHeadCourtDepartmentNumber;
        private FormatNumericUpDown.FormatNumericUpDown sepHeadCaseYear;
        private NumericUpDown sepHeadCaseNumber;
        private Button sepSaveButton;
        private Button sepSearchButton;
        private Button sepAddButton;
        private Label sepHeadCaseYearLabel;
        private Label sepHeadCaseNumberLabel;
        private Label sepHeadCourtDepartmentSignLabel;
        private Label sepHeadCourtDepartmentNumberLabel;
        private DataGridView separationDGV;
        private Panel panel2;
        private GroupBox groupBox8;
        private TextBox sepReportingYear;
        private TextBox sepRegistrationVoivodship;
        private Label sepCaseSignatureLabel;
        private TextBox sepCaseYear;
        private TextBox sepCaseNumber;
        private TextBox sepCourtDepartmentSign;
        private TextBox sepCourtDepartmentNumber;
        private Label sepCaseTypeLabel;
        private ComboBox sepCaseType;
        private NumericUpDown sepReportingQuarter;
        private Label sepRegistrationVoivodshipLabel;
        private Label sepReportingQuarterLabel;
        private Label sepReportingYearLabel;
        private GroupBox groupBox7;
        private Label sepMarriageActLabel;
        private Label sepOfficeLocalityLabel;
        private Label sepOfficeVoivodshipLabel;
        private Label sepOfficeLabel;
        private TextBox sepMarriageActNumber;
        private Label label2;
        private TextBox sepMarriageActYear;
        private ComboBox sepOfficeVoivodship;
        private ComboBox sepOfficeLocality;
        private TextBox sepMarriageAct;
        private Panel sepOfficePanel;
        private CheckBox sepOfficeEnabled;
        private ComboBox sepMarriageBreakdownReason3;
        private ComboBox sepMarriageBreakdownReason2;
        private Label sepMarriageBreakdownReasonsLabel;
        private ComboBox sepMarriageBreakdownReason1;
        private Label sepDefendantConsentLabel;
        private ComboBox sepDefendantConsent;
        private Label sepMarriageBreakdownCulpritLabel;
        private ComboBox sepMarriageBreakdownCulprit;
        private Label sepActionBroughtByLabel;
        private ComboBox sepActionBroughtBy;
        private Label sepMarriageContractingDateLabel;
        private Label sepActionLodgingDateLabel;
        private DateTimePicker sepMarriageContractingDate;
        private DateTimePicker sepActionLodgingDate;
        private Label sepJudgmentPassingDateLabel;
        private DateTimePicker sepJudgmentPassingDate;
        private GroupBox groupBox12;
        private ComboBox sepParentalAuthorityEntrustedTo3;
        private ComboBox sepParentalAuthorityEntrustedTo2;
        private Label sepApartmentJudgmentLabel;
        private ComboBox sepApartmentJudgment;
        private Label sepCommonApartmentLabel;
        private ComboBox sepCommonApartment;
        private Label sepAlimonyAmountLabel;
        private NumericUpDown sepAlimonyAmount;
        private Label sepParentalAuthorityEntrustedToLabel;
        private ComboBox sepParentalAuthorityEntrustedTo1;
        private Label sepChild8DateOfBirthLabel;
        private DateTimePicker sepChild8DateOfBirth;
        private Label sepChild7DateOfBirthLabel;
        private DateTimePicker sepChild7DateOfBirth;
        private Label sepChild6DateOfBirthLabel;
        private DateTimePicker sepChild6DateOfBirth;
        private Label sepChild5DateOfBirthLabel;
        private DateTimePicker sepChild5DateOfBirth;
        private Label sepChild4DateOfBirthLabel;
        private DateTimePicker sepChild4DateOfBirth;
        private Label sepChild3DateOfBirthLabel;
        private DateTimePicker sepChild3DateOfBirth;
        private Label sepChild2DateOfBirthLabel;
        private DateTimePicker sepChild2DateOfBirth;
        private Label sepChild1DateOfBirthLabel;
        private DateTimePicker sepChild1DateOfBirth;
        private Label sepChildrenNumberLabel;
        private NumericUpDown sepChildrenNumber;
        private GroupBox groupBox10;
        private Label sepLocalityLabel;
        private Label sepCommuneLabel;
        private Label sepPoviatLabel;
        private Label sepVoivodshipLabel;
        private Label sepCountryLabel;
        private Label sepIncomeSourceLabel;
        private GroupBox groupBox11;
        private ComboBox sepWomanCountry;
        private ComboBox sepWomanNationality;
        private Panel sepWomanLocation;
        private CheckBox sepWomanInsertCourtSymbol;
        private ComboBox sepWomanCommune;
        private ComboBox sepWomanVoivodship;
        private ComboBox sepWomanLocality;
        private ComboBox sepWomanPoviat;
        private ComboBox sepWomanIncomeSource;
        private ComboBox sepWomanLaborStatus;
        private ComboBox sepWomanEducation;
        private DateTimePicker sepWomanDateOfBirth;
        private Label sepNationalityLabel;
        private Label sepLocationLabel;
        private Label sepLaborStatusLabel;
        private GroupBox groupBox9;
        private ComboBox sepManCountry;
        private ComboBox sepManNationality;
        private Panel sepManLocation;
        private CheckBox sepManInsertCourtSymbol;
        private ComboBox sepManCommune;
        private ComboBox sepManVoivodship;
        private ComboBox sepManLocality;
        private ComboBox sepManPoviat;
        private ComboBox sepManIncomeSource;
        private ComboBox sepManLaborStatus;
        private ComboBox sepManEducation;
        private DateTimePicker sepManDateOfBirth;
        private Label sepEducationLabel;
        private Label sepDateOfBirthLabel;
        private TabControl tabControl1;
        private TabPage tabPage1;
        private TabPage tabPage2;
        private TabPage tabPage3;
        private SplitContainer splitContainer3;
        private ComboBox repHeadCourtDepartmentSign;
        private TextBox repHeadCourtDepartmentNumber;
        private FormatNumericUpDown.FormatNumericUpDown repHeadCaseYear;
        private Button repPrintButton;
        private NumericUpDown repHeadCaseNumber;
        private Label repHeadReportingQuarterLabel;
        private Panel repHeadReportingQuarterPanel;
        private ComboBox repHeadReportingQuarter;
        private NumericUpDown repHeadReportingYear;
        private CheckBox repHeadReportingQuarterCheck;
        private Label repHeadJudgmentDateLabel;
        private DateTimePicker repHeadJudgmentDate;
        private Button repGenerateButton;
        private Label repHeadCaseTypeLabel;
        private ComboBox repHeadCaseType;
        private Label repHeadCaseYearLabel;
        private Label repHeadCaseNumberLabel;
        private Label repHeadCourtDepartmentSignLabel;
        private Label repHeadCourtDepartmentNumberLabel;
        private DataGridView separationSendDGV;
        private DataGridView divorceSendDGV;
        private ToolTip toolTip1;
        private MenuStrip menuStrip1;
        private ToolStripMenuItem plikToolStripMenuItem;
        private ToolStripMenuItem pomocToolStripMenuItem;
        private ToolStripMenuItem oProgramieToolStripMenuItem;
        private ToolStripSeparator toolStripSeparator1;
        private ToolStripMenuItem rozwodyToolStripMenuItem;
        private ToolStripMenuItem separacjeToolStripMenuItem;
        private ToolStripMenuItem rapostWysyłkiToolStripMenuItem;
        private ToolStripMenuItem uruchomWysyłkęToolStripMenuItem;
        private ToolStripMenuItem uruchomWysyłkęToolStripMenuItem1;
        private ToolStripMenuItem sprawdźPołączenieZGUSToolStripMenuItem;
        private ToolStripMenuItem administracjaToolStripMenuItem1;
        private ToolStripMenuItem administracjaDanymiToolStripMenuItem;
        private ToolStripMenuItem zamknijToolStripMenuItem;
    }
}
