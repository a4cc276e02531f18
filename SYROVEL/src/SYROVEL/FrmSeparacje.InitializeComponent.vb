Imports DALNORIO.Libs.EvbeRia.DataControls
Imports System.Xml.Schema

Namespace SYROVEL
Partial Public Class FrmSeparacje
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSeparacje))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.PanelGlowny = New System.Windows.Forms.Panel()
        Me.panel_dzial = New System.Windows.Forms.Panel()
        Me.dzial = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Panel_InformacjaOOsobach = New System.Windows.Forms.Panel()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.obyw_k = New System.Windows.Forms.ComboBox()
        Me.obyw_m = New System.Windows.Forms.ComboBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.pes_niedotyczy_k = New System.Windows.Forms.CheckBox()
        Me.pesel_k = New DALNORIO.Libs.EvbeRia.DataControls.DataTextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.miejsc_k = New System.Windows.Forms.ComboBox()
        Me.gmi_k = New System.Windows.Forms.ComboBox()
        Me.pow_k = New System.Windows.Forms.ComboBox()
        Me.woj_k = New System.Windows.Forms.ComboBox()
        Me.kraj_k = New System.Windows.Forms.ComboBox()
        Me.zrodlo_k = New System.Windows.Forms.ComboBox()
        Me.status_k = New System.Windows.Forms.ComboBox()
        Me.wyksz_k = New System.Windows.Forms.ComboBox()
        Me.data_ur_k = New DALNORIO.Libs.EvbeRia.DataControls.DataCalendar()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.pes_niedotyczy_m = New System.Windows.Forms.CheckBox()
        Me.pesel_m = New DALNORIO.Libs.EvbeRia.DataControls.DataTextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.miejsc_m = New System.Windows.Forms.ComboBox()
        Me.gmi_m = New System.Windows.Forms.ComboBox()
        Me.pow_m = New System.Windows.Forms.ComboBox()
        Me.woj_m = New System.Windows.Forms.ComboBox()
        Me.kraj_m = New System.Windows.Forms.ComboBox()
        Me.zrodlo_m = New System.Windows.Forms.ComboBox()
        Me.status_m = New System.Windows.Forms.ComboBox()
        Me.wyksz_m = New System.Windows.Forms.ComboBox()
        Me.data_ur_m = New DALNORIO.Libs.EvbeRia.DataControls.DataCalendar()
        Me.DataCalendar9 = New DALNORIO.Libs.EvbeRia.DataControls.DataCalendar()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel_InformacjaODzieciach = New System.Windows.Forms.Panel()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.kto_zlozyl = New System.Windows.Forms.ComboBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.porozumienie = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ali = New DALNORIO.Libs.EvbeRia.DataControls.DataNumTextBox()
        Me.orzeczenie_mie = New System.Windows.Forms.ComboBox()
        Me.lokal_mie = New System.Windows.Forms.ComboBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.wladz_rodz3 = New System.Windows.Forms.ComboBox()
        Me.wladz_rodz2 = New System.Windows.Forms.ComboBox()
        Me.wladz_rodz1 = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.liczba_dzieci = New DALNORIO.Libs.EvbeRia.DataControls.DataNumTextBox()
        Me.dziecko8 = New DALNORIO.Libs.EvbeRia.DataControls.DataCalendar()
        Me.dziecko7 = New DALNORIO.Libs.EvbeRia.DataControls.DataCalendar()
        Me.dziecko6 = New DALNORIO.Libs.EvbeRia.DataControls.DataCalendar()
        Me.dziecko5 = New DALNORIO.Libs.EvbeRia.DataControls.DataCalendar()
        Me.dziecko4 = New DALNORIO.Libs.EvbeRia.DataControls.DataCalendar()
        Me.dziecko3 = New DALNORIO.Libs.EvbeRia.DataControls.DataCalendar()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.dziecko2 = New DALNORIO.Libs.EvbeRia.DataControls.DataCalendar()
        Me.dziecko1 = New DALNORIO.Libs.EvbeRia.DataControls.DataCalendar()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel_InformacjaORozwodzie = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.panel_rd_usc = New System.Windows.Forms.Panel()
        Me.rd_nowy = New System.Windows.Forms.RadioButton()
        Me.rd_poprzedni = New System.Windows.Forms.RadioButton()
        Me.data_wydania_wyroku = New DALNORIO.Libs.EvbeRia.DataControls.DataCalendar()
        Me.przy3 = New System.Windows.Forms.ComboBox()
        Me.przy2 = New System.Windows.Forms.ComboBox()
        Me.przy1 = New System.Windows.Forms.ComboBox()
        Me.data_wniesienia_pow = New DALNORIO.Libs.EvbeRia.DataControls.DataCalendar()
        Me.data_zaw_mal = New DALNORIO.Libs.EvbeRia.DataControls.DataCalendar()
        Me.wina = New System.Windows.Forms.ComboBox()
        Me.pow = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.panel_usc = New System.Windows.Forms.GroupBox()
        Me.panel_nowy = New System.Windows.Forms.Panel()
        Me.usc_n4 = New DALNORIO.Libs.EvbeRia.DataControls.DataTextBox()
        Me.usc_n3 = New DALNORIO.Libs.EvbeRia.DataControls.DataTextBox()
        Me.usc_n1 = New DALNORIO.Libs.EvbeRia.DataControls.DataTextBox()
        Me.DataTextBox2 = New DALNORIO.Libs.EvbeRia.DataControls.DataTextBox()
        Me.DataTextBox1 = New DALNORIO.Libs.EvbeRia.DataControls.DataTextBox()
        Me.usc_s1 = New DALNORIO.Libs.EvbeRia.DataControls.DataTextBox()
        Me.usc_n2 = New DALNORIO.Libs.EvbeRia.DataControls.DataTextBox()
        Me.num_akt_usc_busc = New DALNORIO.Libs.EvbeRia.DataControls.DataTextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.panel_stary = New System.Windows.Forms.Panel()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.num_akt_usc = New DALNORIO.Libs.EvbeRia.DataControls.DataTextBox()
        Me.woj_usc = New System.Windows.Forms.ComboBox()
        Me.rok_akt_usc = New DALNORIO.Libs.EvbeRia.DataControls.DataNumTextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.miejsc_usc = New System.Windows.Forms.ComboBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel_DaneSprawy = New System.Windows.Forms.Panel()
        Me.s2 = New DALNORIO.Libs.EvbeRia.DataControls.DataTextBox()
        Me.s3 = New DALNORIO.Libs.EvbeRia.DataControls.DataNumTextBox()
        Me.sygn1 = New DALNORIO.Libs.EvbeRia.DataControls.DataTextBox()
        Me.dopisz = New System.Windows.Forms.Button()
        Me.sygnatura_sprawy = New DALNORIO.Libs.EvbeRia.DataControls.DataTextBox()
        Me.nazwa_wojew = New DALNORIO.Libs.EvbeRia.DataControls.DataTextBox()
        Me.rok_sprawozd = New DALNORIO.Libs.EvbeRia.DataControls.DataNumTextBox()
        Me.nr_wydz_sadu = New DALNORIO.Libs.EvbeRia.DataControls.DataNumTextBox()
        Me.ozn_wyd_sadu = New System.Windows.Forms.ComboBox()
        Me.rok_sprawy = New DALNORIO.Libs.EvbeRia.DataControls.DataNumTextBox()
        Me.nr_sprawy = New DALNORIO.Libs.EvbeRia.DataControls.DataNumTextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.kwartal_sprawozd = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.PanelGlowny.SuspendLayout()
        Me.panel_dzial.SuspendLayout()
        Me.Panel_InformacjaOOsobach.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel_InformacjaODzieciach.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel_InformacjaORozwodzie.SuspendLayout()
        Me.panel_rd_usc.SuspendLayout()
        Me.panel_usc.SuspendLayout()
        Me.panel_nowy.SuspendLayout()
        Me.panel_stary.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel_DaneSprawy.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 729)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1120, 22)
        Me.StatusStrip1.TabIndex = 0
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(0, 17)
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(0, 17)
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(0, 17)
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.DarkRed
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1120, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton1.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ToolStripButton1.ForeColor = System.Drawing.Color.White
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(72, 22)
        Me.ToolStripButton1.Text = "Zapisz"
        '
        'PanelGlowny
        '
        Me.PanelGlowny.AutoScroll = True
        Me.PanelGlowny.Controls.Add(Me.panel_dzial)
        Me.PanelGlowny.Controls.Add(Me.Panel_InformacjaOOsobach)
        Me.PanelGlowny.Controls.Add(Me.Panel8)
        Me.PanelGlowny.Controls.Add(Me.Panel_InformacjaODzieciach)
        Me.PanelGlowny.Controls.Add(Me.Panel7)
        Me.PanelGlowny.Controls.Add(Me.Panel_InformacjaORozwodzie)
        Me.PanelGlowny.Controls.Add(Me.Panel4)
        Me.PanelGlowny.Controls.Add(Me.Panel_DaneSprawy)
        Me.PanelGlowny.Controls.Add(Me.Panel2)
        Me.PanelGlowny.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelGlowny.Location = New System.Drawing.Point(0, 25)
        Me.PanelGlowny.Name = "PanelGlowny"
        Me.PanelGlowny.Size = New System.Drawing.Size(1120, 704)
        Me.PanelGlowny.TabIndex = 1
        '
        'panel_dzial
        '
        Me.panel_dzial.Controls.Add(Me.dzial)
        Me.panel_dzial.Controls.Add(Me.Label14)
        Me.panel_dzial.Location = New System.Drawing.Point(0, 111)
        Me.panel_dzial.Name = "panel_dzial"
        Me.panel_dzial.Size = New System.Drawing.Size(1102, 37)
        Me.panel_dzial.TabIndex = 8
        '
        'dzial
        '
        Me.dzial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.dzial.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.dzial.FormattingEnabled = True
        Me.dzial.Location = New System.Drawing.Point(161, 6)
        Me.dzial.Name = "dzial"
        Me.dzial.Size = New System.Drawing.Size(389, 24)
        Me.dzial.TabIndex = 32
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label14.Location = New System.Drawing.Point(21, 14)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(41, 16)
        Me.Label14.TabIndex = 31
        Me.Label14.Text = "Dział"
        '
        'Panel_InformacjaOOsobach
        '
        Me.Panel_InformacjaOOsobach.AutoSize = True
        Me.Panel_InformacjaOOsobach.Controls.Add(Me.Label45)
        Me.Panel_InformacjaOOsobach.Controls.Add(Me.Label44)
        Me.Panel_InformacjaOOsobach.Controls.Add(Me.Label43)
        Me.Panel_InformacjaOOsobach.Controls.Add(Me.obyw_k)
        Me.Panel_InformacjaOOsobach.Controls.Add(Me.obyw_m)
        Me.Panel_InformacjaOOsobach.Controls.Add(Me.Label42)
        Me.Panel_InformacjaOOsobach.Controls.Add(Me.Label41)
        Me.Panel_InformacjaOOsobach.Controls.Add(Me.Label40)
        Me.Panel_InformacjaOOsobach.Controls.Add(Me.Label39)
        Me.Panel_InformacjaOOsobach.Controls.Add(Me.Label38)
        Me.Panel_InformacjaOOsobach.Controls.Add(Me.Label37)
        Me.Panel_InformacjaOOsobach.Controls.Add(Me.Label36)
        Me.Panel_InformacjaOOsobach.Controls.Add(Me.Label35)
        Me.Panel_InformacjaOOsobach.Controls.Add(Me.Label34)
        Me.Panel_InformacjaOOsobach.Controls.Add(Me.GroupBox3)
        Me.Panel_InformacjaOOsobach.Controls.Add(Me.GroupBox2)
        Me.Panel_InformacjaOOsobach.Location = New System.Drawing.Point(0, 1054)
        Me.Panel_InformacjaOOsobach.Name = "Panel_InformacjaOOsobach"
        Me.Panel_InformacjaOOsobach.Size = New System.Drawing.Size(1103, 436)
        Me.Panel_InformacjaOOsobach.TabIndex = 7
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label45.Location = New System.Drawing.Point(13, 403)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(111, 16)
        Me.Label45.TabIndex = 11
        Me.Label45.Text = "24. Obywatelstwo"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label44.Location = New System.Drawing.Point(47, 348)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(86, 16)
        Me.Label44.TabIndex = 10
        Me.Label44.Text = "Miejscowość"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label43.Location = New System.Drawing.Point(47, 317)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(47, 16)
        Me.Label43.TabIndex = 9
        Me.Label43.Text = "Gmina"
        '
        'obyw_k
        '
        Me.obyw_k.DropDownWidth = 400
        Me.obyw_k.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.obyw_k.FormattingEnabled = True
        Me.obyw_k.Location = New System.Drawing.Point(791, 401)
        Me.obyw_k.Margin = New System.Windows.Forms.Padding(1)
        Me.obyw_k.Name = "obyw_k"
        Me.obyw_k.Size = New System.Drawing.Size(303, 24)
        Me.obyw_k.TabIndex = 15
        '
        'obyw_m
        '
        Me.obyw_m.DropDownWidth = 400
        Me.obyw_m.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.obyw_m.FormattingEnabled = True
        Me.obyw_m.Location = New System.Drawing.Point(460, 401)
        Me.obyw_m.Margin = New System.Windows.Forms.Padding(1)
        Me.obyw_m.Name = "obyw_m"
        Me.obyw_m.Size = New System.Drawing.Size(306, 24)
        Me.obyw_m.TabIndex = 13
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label42.Location = New System.Drawing.Point(47, 284)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(48, 16)
        Me.Label42.TabIndex = 8
        Me.Label42.Text = "Powiat"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label41.Location = New System.Drawing.Point(47, 251)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(91, 16)
        Me.Label41.TabIndex = 7
        Me.Label41.Text = "Województwo"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label40.Location = New System.Drawing.Point(47, 218)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(31, 16)
        Me.Label40.TabIndex = 6
        Me.Label40.Text = "Kraj"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label39.Location = New System.Drawing.Point(12, 194)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(374, 16)
        Me.Label39.TabIndex = 5
        Me.Label39.Text = "23. Miejsce zamieszkania w momencie wniesienia powództwa"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label38.Location = New System.Drawing.Point(13, 170)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(137, 16)
        Me.Label38.TabIndex = 4
        Me.Label38.Text = "22. Źródło utrzymania"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label37.Location = New System.Drawing.Point(13, 140)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(155, 16)
        Me.Label37.TabIndex = 3
        Me.Label37.Text = "21. Status na rynku pracy"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label36.Location = New System.Drawing.Point(13, 73)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(71, 16)
        Me.Label36.TabIndex = 1
        Me.Label36.Text = "19. PESEL"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label35.Location = New System.Drawing.Point(12, 110)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(186, 16)
        Me.Label35.TabIndex = 2
        Me.Label35.Text = "20. Wykształcenie ukończone"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label34.Location = New System.Drawing.Point(13, 43)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(119, 16)
        Me.Label34.TabIndex = 0
        Me.Label34.Text = "18. Data urodzenia"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.pes_niedotyczy_k)
        Me.GroupBox3.Controls.Add(Me.pesel_k)
        Me.GroupBox3.Controls.Add(Me.Label56)
        Me.GroupBox3.Controls.Add(Me.miejsc_k)
        Me.GroupBox3.Controls.Add(Me.gmi_k)
        Me.GroupBox3.Controls.Add(Me.pow_k)
        Me.GroupBox3.Controls.Add(Me.woj_k)
        Me.GroupBox3.Controls.Add(Me.kraj_k)
        Me.GroupBox3.Controls.Add(Me.zrodlo_k)
        Me.GroupBox3.Controls.Add(Me.status_k)
        Me.GroupBox3.Controls.Add(Me.wyksz_k)
        Me.GroupBox3.Controls.Add(Me.data_ur_k)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(782, 17)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(318, 372)
        Me.GroupBox3.TabIndex = 14
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Kobieta"
        '
        'pes_niedotyczy_k
        '
        Me.pes_niedotyczy_k.AutoSize = True
        Me.pes_niedotyczy_k.Location = New System.Drawing.Point(207, 58)
        Me.pes_niedotyczy_k.Name = "pes_niedotyczy_k"
        Me.pes_niedotyczy_k.Size = New System.Drawing.Size(102, 20)
        Me.pes_niedotyczy_k.TabIndex = 25
        Me.pes_niedotyczy_k.Text = "Nie ustalono"
        Me.pes_niedotyczy_k.UseVisualStyleBackColor = True
        '
        'pesel_k
        '
        Me.pesel_k.Editable = True
        Me.pesel_k.ErrorIconAlignment = System.Windows.Forms.ErrorIconAlignment.MiddleRight
        Me.pesel_k.ErrorIconPadding = 0
        Me.pesel_k.ErrorIconVisible = False
        Me.pesel_k.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.pesel_k.Location = New System.Drawing.Point(11, 56)
        Me.pesel_k.MaxLength = 11
        Me.pesel_k.Name = "pesel_k"
        Me.pesel_k.Size = New System.Drawing.Size(189, 22)
        Me.pesel_k.TabIndex = 1
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label56.Location = New System.Drawing.Point(204, 33)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(104, 16)
        Me.Label56.TabIndex = 24
        Me.Label56.Text = "(yyyy-mm-dd)"
        '
        'miejsc_k
        '
        Me.miejsc_k.DropDownWidth = 400
        Me.miejsc_k.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.miejsc_k.FormattingEnabled = True
        Me.miejsc_k.Location = New System.Drawing.Point(11, 333)
        Me.miejsc_k.Margin = New System.Windows.Forms.Padding(1)
        Me.miejsc_k.Name = "miejsc_k"
        Me.miejsc_k.Size = New System.Drawing.Size(303, 24)
        Me.miejsc_k.TabIndex = 9
        '
        'gmi_k
        '
        Me.gmi_k.DropDownWidth = 500
        Me.gmi_k.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.gmi_k.FormattingEnabled = True
        Me.gmi_k.Location = New System.Drawing.Point(11, 302)
        Me.gmi_k.Margin = New System.Windows.Forms.Padding(1)
        Me.gmi_k.Name = "gmi_k"
        Me.gmi_k.Size = New System.Drawing.Size(303, 24)
        Me.gmi_k.TabIndex = 8
        '
        'pow_k
        '
        Me.pow_k.DropDownWidth = 303
        Me.pow_k.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.pow_k.FormattingEnabled = True
        Me.pow_k.Location = New System.Drawing.Point(11, 269)
        Me.pow_k.Margin = New System.Windows.Forms.Padding(1)
        Me.pow_k.Name = "pow_k"
        Me.pow_k.Size = New System.Drawing.Size(303, 24)
        Me.pow_k.TabIndex = 7
        '
        'woj_k
        '
        Me.woj_k.DropDownWidth = 303
        Me.woj_k.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.woj_k.FormattingEnabled = True
        Me.woj_k.Location = New System.Drawing.Point(11, 236)
        Me.woj_k.Margin = New System.Windows.Forms.Padding(1)
        Me.woj_k.Name = "woj_k"
        Me.woj_k.Size = New System.Drawing.Size(303, 24)
        Me.woj_k.TabIndex = 6
        '
        'kraj_k
        '
        Me.kraj_k.DropDownWidth = 400
        Me.kraj_k.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.kraj_k.FormattingEnabled = True
        Me.kraj_k.Location = New System.Drawing.Point(11, 198)
        Me.kraj_k.Margin = New System.Windows.Forms.Padding(1)
        Me.kraj_k.Name = "kraj_k"
        Me.kraj_k.Size = New System.Drawing.Size(303, 24)
        Me.kraj_k.TabIndex = 5
        '
        'zrodlo_k
        '
        Me.zrodlo_k.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.zrodlo_k.DropDownWidth = 400
        Me.zrodlo_k.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.zrodlo_k.FormattingEnabled = True
        Me.zrodlo_k.Location = New System.Drawing.Point(9, 155)
        Me.zrodlo_k.Name = "zrodlo_k"
        Me.zrodlo_k.Size = New System.Drawing.Size(273, 24)
        Me.zrodlo_k.TabIndex = 4
        '
        'status_k
        '
        Me.status_k.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.status_k.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.status_k.FormattingEnabled = True
        Me.status_k.Location = New System.Drawing.Point(9, 125)
        Me.status_k.Name = "status_k"
        Me.status_k.Size = New System.Drawing.Size(177, 24)
        Me.status_k.TabIndex = 3
        '
        'wyksz_k
        '
        Me.wyksz_k.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.wyksz_k.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.wyksz_k.FormattingEnabled = True
        Me.wyksz_k.Location = New System.Drawing.Point(9, 95)
        Me.wyksz_k.Name = "wyksz_k"
        Me.wyksz_k.Size = New System.Drawing.Size(273, 24)
        Me.wyksz_k.TabIndex = 2
        '
        'data_ur_k
        '
        Me.data_ur_k.AutoSize = True
        Me.data_ur_k.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.data_ur_k.Editable = True
        Me.data_ur_k.ErrorIconAlignment = System.Windows.Forms.ErrorIconAlignment.MiddleRight
        Me.data_ur_k.ErrorIconPadding = 0
        Me.data_ur_k.ErrorIconVisible = False
        Me.data_ur_k.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.data_ur_k.Location = New System.Drawing.Point(9, 26)
        Me.data_ur_k.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.data_ur_k.Name = "data_ur_k"
        Me.data_ur_k.Size = New System.Drawing.Size(189, 23)
        Me.data_ur_k.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.pes_niedotyczy_m)
        Me.GroupBox2.Controls.Add(Me.pesel_m)
        Me.GroupBox2.Controls.Add(Me.Label55)
        Me.GroupBox2.Controls.Add(Me.miejsc_m)
        Me.GroupBox2.Controls.Add(Me.gmi_m)
        Me.GroupBox2.Controls.Add(Me.pow_m)
        Me.GroupBox2.Controls.Add(Me.woj_m)
        Me.GroupBox2.Controls.Add(Me.kraj_m)
        Me.GroupBox2.Controls.Add(Me.zrodlo_m)
        Me.GroupBox2.Controls.Add(Me.status_m)
        Me.GroupBox2.Controls.Add(Me.wyksz_m)
        Me.GroupBox2.Controls.Add(Me.data_ur_m)
        Me.GroupBox2.Controls.Add(Me.DataCalendar9)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(451, 17)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(327, 371)
        Me.GroupBox2.TabIndex = 12
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Mężczyzna"
        '
        'pes_niedotyczy_m
        '
        Me.pes_niedotyczy_m.AutoSize = True
        Me.pes_niedotyczy_m.Location = New System.Drawing.Point(208, 56)
        Me.pes_niedotyczy_m.Name = "pes_niedotyczy_m"
        Me.pes_niedotyczy_m.Size = New System.Drawing.Size(102, 20)
        Me.pes_niedotyczy_m.TabIndex = 13
        Me.pes_niedotyczy_m.Text = "Nie ustalono"
        Me.pes_niedotyczy_m.UseVisualStyleBackColor = True
        '
        'pesel_m
        '
        Me.pesel_m.Editable = True
        Me.pesel_m.ErrorIconAlignment = System.Windows.Forms.ErrorIconAlignment.MiddleRight
        Me.pesel_m.ErrorIconPadding = 0
        Me.pesel_m.ErrorIconVisible = False
        Me.pesel_m.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.pesel_m.Location = New System.Drawing.Point(9, 54)
        Me.pesel_m.MaxLength = 11
        Me.pesel_m.Name = "pesel_m"
        Me.pesel_m.Size = New System.Drawing.Size(189, 22)
        Me.pesel_m.TabIndex = 1
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label55.Location = New System.Drawing.Point(205, 33)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(104, 16)
        Me.Label55.TabIndex = 12
        Me.Label55.Text = "(yyyy-mm-dd)"
        '
        'miejsc_m
        '
        Me.miejsc_m.DropDownWidth = 400
        Me.miejsc_m.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.miejsc_m.FormattingEnabled = True
        Me.miejsc_m.Location = New System.Drawing.Point(9, 334)
        Me.miejsc_m.Margin = New System.Windows.Forms.Padding(1)
        Me.miejsc_m.Name = "miejsc_m"
        Me.miejsc_m.Size = New System.Drawing.Size(306, 24)
        Me.miejsc_m.TabIndex = 9
        '
        'gmi_m
        '
        Me.gmi_m.DropDownWidth = 500
        Me.gmi_m.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.gmi_m.FormattingEnabled = True
        Me.gmi_m.Location = New System.Drawing.Point(9, 303)
        Me.gmi_m.Margin = New System.Windows.Forms.Padding(1)
        Me.gmi_m.Name = "gmi_m"
        Me.gmi_m.Size = New System.Drawing.Size(306, 24)
        Me.gmi_m.TabIndex = 8
        '
        'pow_m
        '
        Me.pow_m.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.pow_m.FormattingEnabled = True
        Me.pow_m.Location = New System.Drawing.Point(9, 270)
        Me.pow_m.Margin = New System.Windows.Forms.Padding(1)
        Me.pow_m.Name = "pow_m"
        Me.pow_m.Size = New System.Drawing.Size(306, 24)
        Me.pow_m.TabIndex = 7
        '
        'woj_m
        '
        Me.woj_m.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.woj_m.FormattingEnabled = True
        Me.woj_m.Location = New System.Drawing.Point(9, 237)
        Me.woj_m.Margin = New System.Windows.Forms.Padding(1)
        Me.woj_m.Name = "woj_m"
        Me.woj_m.Size = New System.Drawing.Size(306, 24)
        Me.woj_m.TabIndex = 6
        '
        'kraj_m
        '
        Me.kraj_m.DropDownWidth = 400
        Me.kraj_m.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.kraj_m.FormattingEnabled = True
        Me.kraj_m.Location = New System.Drawing.Point(9, 199)
        Me.kraj_m.Margin = New System.Windows.Forms.Padding(1)
        Me.kraj_m.Name = "kraj_m"
        Me.kraj_m.Size = New System.Drawing.Size(306, 24)
        Me.kraj_m.TabIndex = 5
        '
        'zrodlo_m
        '
        Me.zrodlo_m.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.zrodlo_m.DropDownWidth = 400
        Me.zrodlo_m.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.zrodlo_m.FormattingEnabled = True
        Me.zrodlo_m.Location = New System.Drawing.Point(9, 150)
        Me.zrodlo_m.Name = "zrodlo_m"
        Me.zrodlo_m.Size = New System.Drawing.Size(273, 24)
        Me.zrodlo_m.TabIndex = 4
        '
        'status_m
        '
        Me.status_m.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.status_m.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.status_m.FormattingEnabled = True
        Me.status_m.Location = New System.Drawing.Point(9, 120)
        Me.status_m.Name = "status_m"
        Me.status_m.Size = New System.Drawing.Size(177, 24)
        Me.status_m.TabIndex = 3
        '
        'wyksz_m
        '
        Me.wyksz_m.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.wyksz_m.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.wyksz_m.FormattingEnabled = True
        Me.wyksz_m.Location = New System.Drawing.Point(9, 90)
        Me.wyksz_m.Name = "wyksz_m"
        Me.wyksz_m.Size = New System.Drawing.Size(273, 24)
        Me.wyksz_m.TabIndex = 2
        '
        'data_ur_m
        '
        Me.data_ur_m.AutoSize = True
        Me.data_ur_m.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.data_ur_m.Editable = True
        Me.data_ur_m.ErrorIconAlignment = System.Windows.Forms.ErrorIconAlignment.MiddleRight
        Me.data_ur_m.ErrorIconPadding = 0
        Me.data_ur_m.ErrorIconVisible = False
        Me.data_ur_m.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.data_ur_m.Location = New System.Drawing.Point(9, 26)
        Me.data_ur_m.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.data_ur_m.Name = "data_ur_m"
        Me.data_ur_m.Size = New System.Drawing.Size(189, 23)
        Me.data_ur_m.TabIndex = 0
        '
        'DataCalendar9
        '
        Me.DataCalendar9.AutoSize = True
        Me.DataCalendar9.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.DataCalendar9.Editable = True
        Me.DataCalendar9.ErrorIconAlignment = System.Windows.Forms.ErrorIconAlignment.MiddleRight
        Me.DataCalendar9.ErrorIconPadding = 0
        Me.DataCalendar9.ErrorIconVisible = False
        Me.DataCalendar9.Location = New System.Drawing.Point(-251, -933)
        Me.DataCalendar9.Margin = New System.Windows.Forms.Padding(4)
        Me.DataCalendar9.Name = "DataCalendar9"
        Me.DataCalendar9.Size = New System.Drawing.Size(189, 23)
        Me.DataCalendar9.TabIndex = 0
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel8.Controls.Add(Me.Label8)
        Me.Panel8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Panel8.Location = New System.Drawing.Point(0, 1022)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(1102, 32)
        Me.Panel8.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(12, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(303, 16)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Informacje dotyczące osób rozwiedzionych"
        '
        'Panel_InformacjaODzieciach
        '
        Me.Panel_InformacjaODzieciach.AutoScroll = True
        Me.Panel_InformacjaODzieciach.AutoSize = True
        Me.Panel_InformacjaODzieciach.Controls.Add(Me.Label65)
        Me.Panel_InformacjaODzieciach.Controls.Add(Me.Label66)
        Me.Panel_InformacjaODzieciach.Controls.Add(Me.Label67)
        Me.Panel_InformacjaODzieciach.Controls.Add(Me.Label68)
        Me.Panel_InformacjaODzieciach.Controls.Add(Me.Label64)
        Me.Panel_InformacjaODzieciach.Controls.Add(Me.Label63)
        Me.Panel_InformacjaODzieciach.Controls.Add(Me.Label62)
        Me.Panel_InformacjaODzieciach.Controls.Add(Me.kto_zlozyl)
        Me.Panel_InformacjaODzieciach.Controls.Add(Me.Label61)
        Me.Panel_InformacjaODzieciach.Controls.Add(Me.porozumienie)
        Me.Panel_InformacjaODzieciach.Controls.Add(Me.Label18)
        Me.Panel_InformacjaODzieciach.Controls.Add(Me.ali)
        Me.Panel_InformacjaODzieciach.Controls.Add(Me.orzeczenie_mie)
        Me.Panel_InformacjaODzieciach.Controls.Add(Me.lokal_mie)
        Me.Panel_InformacjaODzieciach.Controls.Add(Me.Label33)
        Me.Panel_InformacjaODzieciach.Controls.Add(Me.Label32)
        Me.Panel_InformacjaODzieciach.Controls.Add(Me.Label31)
        Me.Panel_InformacjaODzieciach.Controls.Add(Me.wladz_rodz3)
        Me.Panel_InformacjaODzieciach.Controls.Add(Me.wladz_rodz2)
        Me.Panel_InformacjaODzieciach.Controls.Add(Me.wladz_rodz1)
        Me.Panel_InformacjaODzieciach.Controls.Add(Me.Label30)
        Me.Panel_InformacjaODzieciach.Controls.Add(Me.liczba_dzieci)
        Me.Panel_InformacjaODzieciach.Controls.Add(Me.dziecko8)
        Me.Panel_InformacjaODzieciach.Controls.Add(Me.dziecko7)
        Me.Panel_InformacjaODzieciach.Controls.Add(Me.dziecko6)
        Me.Panel_InformacjaODzieciach.Controls.Add(Me.dziecko5)
        Me.Panel_InformacjaODzieciach.Controls.Add(Me.dziecko4)
        Me.Panel_InformacjaODzieciach.Controls.Add(Me.dziecko3)
        Me.Panel_InformacjaODzieciach.Controls.Add(Me.Label11)
        Me.Panel_InformacjaODzieciach.Controls.Add(Me.dziecko2)
        Me.Panel_InformacjaODzieciach.Controls.Add(Me.dziecko1)
        Me.Panel_InformacjaODzieciach.Controls.Add(Me.Label29)
        Me.Panel_InformacjaODzieciach.Controls.Add(Me.Label28)
        Me.Panel_InformacjaODzieciach.Controls.Add(Me.Label27)
        Me.Panel_InformacjaODzieciach.Controls.Add(Me.Label26)
        Me.Panel_InformacjaODzieciach.Controls.Add(Me.Label25)
        Me.Panel_InformacjaODzieciach.Controls.Add(Me.Label24)
        Me.Panel_InformacjaODzieciach.Controls.Add(Me.Label23)
        Me.Panel_InformacjaODzieciach.Controls.Add(Me.Label22)
        Me.Panel_InformacjaODzieciach.Controls.Add(Me.Label21)
        Me.Panel_InformacjaODzieciach.Location = New System.Drawing.Point(0, 605)
        Me.Panel_InformacjaODzieciach.Name = "Panel_InformacjaODzieciach"
        Me.Panel_InformacjaODzieciach.Size = New System.Drawing.Size(1102, 415)
        Me.Panel_InformacjaODzieciach.TabIndex = 5
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label65.Location = New System.Drawing.Point(862, 127)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(104, 16)
        Me.Label65.TabIndex = 25
        Me.Label65.Text = "(yyyy-mm-dd)"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label66.Location = New System.Drawing.Point(862, 69)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(104, 16)
        Me.Label66.TabIndex = 19
        Me.Label66.Text = "(yyyy-mm-dd)"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label67.Location = New System.Drawing.Point(397, 127)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(104, 16)
        Me.Label67.TabIndex = 13
        Me.Label67.Text = "(yyyy-mm-dd)"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label68.Location = New System.Drawing.Point(400, 71)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(104, 16)
        Me.Label68.TabIndex = 7
        Me.Label68.Text = "(yyyy-mm-dd)"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label64.Location = New System.Drawing.Point(862, 98)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(104, 16)
        Me.Label64.TabIndex = 22
        Me.Label64.Text = "(yyyy-mm-dd)"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label63.Location = New System.Drawing.Point(862, 39)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(104, 16)
        Me.Label63.TabIndex = 16
        Me.Label63.Text = "(yyyy-mm-dd)"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label62.Location = New System.Drawing.Point(397, 98)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(104, 16)
        Me.Label62.TabIndex = 10
        Me.Label62.Text = "(yyyy-mm-dd)"
        '
        'kto_zlozyl
        '
        Me.kto_zlozyl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.kto_zlozyl.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.kto_zlozyl.FormattingEnabled = True
        Me.kto_zlozyl.Location = New System.Drawing.Point(489, 156)
        Me.kto_zlozyl.Name = "kto_zlozyl"
        Me.kto_zlozyl.Size = New System.Drawing.Size(90, 24)
        Me.kto_zlozyl.TabIndex = 19
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label61.Location = New System.Drawing.Point(400, 43)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(104, 16)
        Me.Label61.TabIndex = 4
        Me.Label61.Text = "(yyyy-mm-dd)"
        '
        'porozumienie
        '
        Me.porozumienie.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.porozumienie.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.porozumienie.FormattingEnabled = True
        Me.porozumienie.Location = New System.Drawing.Point(489, 274)
        Me.porozumienie.Name = "porozumienie"
        Me.porozumienie.Size = New System.Drawing.Size(102, 24)
        Me.porozumienie.TabIndex = 25
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label18.Location = New System.Drawing.Point(21, 274)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(458, 33)
        Me.Label18.TabIndex = 24
        Me.Label18.Text = "14. Czy rodzice przedstawili porozumienie o sposobie wykonywania władzy rodziciel" & _
    "skiej i utrzymywaniu kontaktów z dzieckiem: ?"
        '
        'ali
        '
        Me.ali.AcceptIncomplete = True
        Me.ali.AllowNull = True
        Me.ali.Editable = True
        Me.ali.ErrorIconAlignment = System.Windows.Forms.ErrorIconAlignment.MiddleRight
        Me.ali.ErrorIconPadding = 0
        Me.ali.ErrorIconVisible = False
        Me.ali.FireCompleted = False
        Me.ali.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ali.Location = New System.Drawing.Point(489, 312)
        Me.ali.MaxLength = 6
        Me.ali.Name = "ali"
        Me.ali.NullVal = ""
        Me.ali.Precision = 6
        Me.ali.Scale = 0
        Me.ali.Signed = False
        Me.ali.Size = New System.Drawing.Size(79, 22)
        Me.ali.TabIndex = 27
        '
        'orzeczenie_mie
        '
        Me.orzeczenie_mie.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.orzeczenie_mie.DropDownWidth = 830
        Me.orzeczenie_mie.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.orzeczenie_mie.FormattingEnabled = True
        Me.orzeczenie_mie.Location = New System.Drawing.Point(489, 384)
        Me.orzeczenie_mie.Name = "orzeczenie_mie"
        Me.orzeczenie_mie.Size = New System.Drawing.Size(411, 24)
        Me.orzeczenie_mie.TabIndex = 31
        '
        'lokal_mie
        '
        Me.lokal_mie.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lokal_mie.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lokal_mie.FormattingEnabled = True
        Me.lokal_mie.Location = New System.Drawing.Point(489, 349)
        Me.lokal_mie.Name = "lokal_mie"
        Me.lokal_mie.Size = New System.Drawing.Size(102, 24)
        Me.lokal_mie.TabIndex = 29
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label33.Location = New System.Drawing.Point(21, 387)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(243, 16)
        Me.Label33.TabIndex = 30
        Me.Label33.Text = "17. Orzeczenie sądu o mieszkaniu. Sąd:"
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label32.Location = New System.Drawing.Point(21, 347)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(360, 34)
        Me.Label32.TabIndex = 28
        Me.Label32.Text = "16. Czy małżonkowie w momencie orzekania rozwodu zajmowali wspólny lokal mieszkan" & _
    "iowy ?"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label31.Location = New System.Drawing.Point(21, 314)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(264, 16)
        Me.Label31.TabIndex = 26
        Me.Label31.Text = "15. Wysokość zasądzonych alimentów w zł"
        '
        'wladz_rodz3
        '
        Me.wladz_rodz3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.wladz_rodz3.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.wladz_rodz3.FormattingEnabled = True
        Me.wladz_rodz3.Location = New System.Drawing.Point(489, 244)
        Me.wladz_rodz3.Name = "wladz_rodz3"
        Me.wladz_rodz3.Size = New System.Drawing.Size(411, 24)
        Me.wladz_rodz3.TabIndex = 23
        '
        'wladz_rodz2
        '
        Me.wladz_rodz2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.wladz_rodz2.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.wladz_rodz2.FormattingEnabled = True
        Me.wladz_rodz2.Location = New System.Drawing.Point(489, 216)
        Me.wladz_rodz2.Name = "wladz_rodz2"
        Me.wladz_rodz2.Size = New System.Drawing.Size(411, 24)
        Me.wladz_rodz2.TabIndex = 22
        '
        'wladz_rodz1
        '
        Me.wladz_rodz1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.wladz_rodz1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.wladz_rodz1.FormattingEnabled = True
        Me.wladz_rodz1.Location = New System.Drawing.Point(489, 188)
        Me.wladz_rodz1.Name = "wladz_rodz1"
        Me.wladz_rodz1.Size = New System.Drawing.Size(411, 24)
        Me.wladz_rodz1.TabIndex = 21
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label30.Location = New System.Drawing.Point(21, 190)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(458, 53)
        Me.Label30.TabIndex = 20
        Me.Label30.Text = "13. Komu powierzono wykonanie władzy rodzicielskiej - względnie w przypadku pozba" & _
    "wienia lub ograniczenia władzy rodzicielskiej - gdzie znajduje się dziecko ?"
        '
        'liczba_dzieci
        '
        Me.liczba_dzieci.AcceptIncomplete = True
        Me.liczba_dzieci.AllowNull = True
        Me.liczba_dzieci.Editable = True
        Me.liczba_dzieci.ErrorIconAlignment = System.Windows.Forms.ErrorIconAlignment.MiddleRight
        Me.liczba_dzieci.ErrorIconPadding = 0
        Me.liczba_dzieci.ErrorIconVisible = False
        Me.liczba_dzieci.FireCompleted = False
        Me.liczba_dzieci.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.liczba_dzieci.Location = New System.Drawing.Point(251, 8)
        Me.liczba_dzieci.MaxLength = 2
        Me.liczba_dzieci.Name = "liczba_dzieci"
        Me.liczba_dzieci.NullVal = ""
        Me.liczba_dzieci.Precision = 2
        Me.liczba_dzieci.Scale = 0
        Me.liczba_dzieci.Signed = False
        Me.liczba_dzieci.Size = New System.Drawing.Size(60, 22)
        Me.liczba_dzieci.TabIndex = 1
        '
        'dziecko8
        '
        Me.dziecko8.AutoSize = True
        Me.dziecko8.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.dziecko8.Editable = True
        Me.dziecko8.ErrorIconAlignment = System.Windows.Forms.ErrorIconAlignment.MiddleRight
        Me.dziecko8.ErrorIconPadding = 0
        Me.dziecko8.ErrorIconVisible = False
        Me.dziecko8.Location = New System.Drawing.Point(713, 120)
        Me.dziecko8.Name = "dziecko8"
        Me.dziecko8.Size = New System.Drawing.Size(143, 23)
        Me.dziecko8.TabIndex = 17
        '
        'dziecko7
        '
        Me.dziecko7.AutoSize = True
        Me.dziecko7.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.dziecko7.Editable = True
        Me.dziecko7.ErrorIconAlignment = System.Windows.Forms.ErrorIconAlignment.MiddleRight
        Me.dziecko7.ErrorIconPadding = 0
        Me.dziecko7.ErrorIconVisible = False
        Me.dziecko7.Location = New System.Drawing.Point(713, 91)
        Me.dziecko7.Name = "dziecko7"
        Me.dziecko7.Size = New System.Drawing.Size(143, 23)
        Me.dziecko7.TabIndex = 15
        '
        'dziecko6
        '
        Me.dziecko6.AutoSize = True
        Me.dziecko6.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.dziecko6.Editable = True
        Me.dziecko6.ErrorIconAlignment = System.Windows.Forms.ErrorIconAlignment.MiddleRight
        Me.dziecko6.ErrorIconPadding = 0
        Me.dziecko6.ErrorIconVisible = False
        Me.dziecko6.Location = New System.Drawing.Point(713, 65)
        Me.dziecko6.Name = "dziecko6"
        Me.dziecko6.Size = New System.Drawing.Size(143, 23)
        Me.dziecko6.TabIndex = 13
        '
        'dziecko5
        '
        Me.dziecko5.AutoSize = True
        Me.dziecko5.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.dziecko5.Editable = True
        Me.dziecko5.ErrorIconAlignment = System.Windows.Forms.ErrorIconAlignment.MiddleRight
        Me.dziecko5.ErrorIconPadding = 0
        Me.dziecko5.ErrorIconVisible = False
        Me.dziecko5.Location = New System.Drawing.Point(713, 35)
        Me.dziecko5.Name = "dziecko5"
        Me.dziecko5.Size = New System.Drawing.Size(143, 23)
        Me.dziecko5.TabIndex = 11
        '
        'dziecko4
        '
        Me.dziecko4.AutoSize = True
        Me.dziecko4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.dziecko4.Editable = True
        Me.dziecko4.ErrorIconAlignment = System.Windows.Forms.ErrorIconAlignment.MiddleRight
        Me.dziecko4.ErrorIconPadding = 0
        Me.dziecko4.ErrorIconVisible = False
        Me.dziecko4.Location = New System.Drawing.Point(251, 122)
        Me.dziecko4.Name = "dziecko4"
        Me.dziecko4.Size = New System.Drawing.Size(143, 23)
        Me.dziecko4.TabIndex = 9
        '
        'dziecko3
        '
        Me.dziecko3.AutoSize = True
        Me.dziecko3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.dziecko3.Editable = True
        Me.dziecko3.ErrorIconAlignment = System.Windows.Forms.ErrorIconAlignment.MiddleRight
        Me.dziecko3.ErrorIconPadding = 0
        Me.dziecko3.ErrorIconVisible = False
        Me.dziecko3.Location = New System.Drawing.Point(251, 94)
        Me.dziecko3.Name = "dziecko3"
        Me.dziecko3.Size = New System.Drawing.Size(143, 23)
        Me.dziecko3.TabIndex = 7
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label11.Location = New System.Drawing.Point(23, 158)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(432, 16)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = "12. Kto złożył wniosek o powierzenie wykonania władzy rodzicielskiej ?"
        '
        'dziecko2
        '
        Me.dziecko2.AutoSize = True
        Me.dziecko2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.dziecko2.Editable = True
        Me.dziecko2.ErrorIconAlignment = System.Windows.Forms.ErrorIconAlignment.MiddleRight
        Me.dziecko2.ErrorIconPadding = 0
        Me.dziecko2.ErrorIconVisible = False
        Me.dziecko2.Location = New System.Drawing.Point(251, 64)
        Me.dziecko2.Name = "dziecko2"
        Me.dziecko2.Size = New System.Drawing.Size(143, 23)
        Me.dziecko2.TabIndex = 5
        '
        'dziecko1
        '
        Me.dziecko1.AutoSize = True
        Me.dziecko1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.dziecko1.Editable = True
        Me.dziecko1.ErrorIconAlignment = System.Windows.Forms.ErrorIconAlignment.MiddleRight
        Me.dziecko1.ErrorIconPadding = 0
        Me.dziecko1.ErrorIconVisible = False
        Me.dziecko1.Location = New System.Drawing.Point(251, 35)
        Me.dziecko1.Name = "dziecko1"
        Me.dziecko1.Size = New System.Drawing.Size(143, 23)
        Me.dziecko1.TabIndex = 3
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label29.Location = New System.Drawing.Point(534, 129)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(159, 16)
        Me.Label29.TabIndex = 16
        Me.Label29.Text = "Data urodzenia 8 dziecka"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label28.Location = New System.Drawing.Point(69, 71)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(159, 16)
        Me.Label28.TabIndex = 4
        Me.Label28.Text = "Data urodzenia 2 dziecka"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label27.Location = New System.Drawing.Point(69, 101)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(159, 16)
        Me.Label27.TabIndex = 6
        Me.Label27.Text = "Data urodzenia 3 dziecka"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label26.Location = New System.Drawing.Point(69, 129)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(159, 16)
        Me.Label26.TabIndex = 8
        Me.Label26.Text = "Data urodzenia 4 dziecka"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label25.Location = New System.Drawing.Point(534, 42)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(159, 16)
        Me.Label25.TabIndex = 10
        Me.Label25.Text = "Data urodzenia 5 dziecka"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label24.Location = New System.Drawing.Point(534, 71)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(159, 16)
        Me.Label24.TabIndex = 12
        Me.Label24.Text = "Data urodzenia 6 dziecka"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label23.Location = New System.Drawing.Point(534, 101)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(159, 16)
        Me.Label23.TabIndex = 14
        Me.Label23.Text = "Data urodzenia 7 dziecka"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label22.Location = New System.Drawing.Point(69, 42)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(159, 16)
        Me.Label22.TabIndex = 2
        Me.Label22.Text = "Data urodzenia 1 dziecka"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label21.Location = New System.Drawing.Point(21, 10)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(193, 16)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "11. Liczba dzieci (poniżej 18 lat)"
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel7.Controls.Add(Me.Label7)
        Me.Panel7.Location = New System.Drawing.Point(0, 570)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1102, 32)
        Me.Panel7.TabIndex = 4
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label7.Location = New System.Drawing.Point(12, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(252, 16)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Informacje o dzieciach i mieszkaniu"
        '
        'Panel_InformacjaORozwodzie
        '
        Me.Panel_InformacjaORozwodzie.AutoSize = True
        Me.Panel_InformacjaORozwodzie.Controls.Add(Me.Label12)
        Me.Panel_InformacjaORozwodzie.Controls.Add(Me.Label60)
        Me.Panel_InformacjaORozwodzie.Controls.Add(Me.Label58)
        Me.Panel_InformacjaORozwodzie.Controls.Add(Me.panel_rd_usc)
        Me.Panel_InformacjaORozwodzie.Controls.Add(Me.data_wydania_wyroku)
        Me.Panel_InformacjaORozwodzie.Controls.Add(Me.przy3)
        Me.Panel_InformacjaORozwodzie.Controls.Add(Me.przy2)
        Me.Panel_InformacjaORozwodzie.Controls.Add(Me.przy1)
        Me.Panel_InformacjaORozwodzie.Controls.Add(Me.data_wniesienia_pow)
        Me.Panel_InformacjaORozwodzie.Controls.Add(Me.data_zaw_mal)
        Me.Panel_InformacjaORozwodzie.Controls.Add(Me.wina)
        Me.Panel_InformacjaORozwodzie.Controls.Add(Me.pow)
        Me.Panel_InformacjaORozwodzie.Controls.Add(Me.Label20)
        Me.Panel_InformacjaORozwodzie.Controls.Add(Me.Label17)
        Me.Panel_InformacjaORozwodzie.Controls.Add(Me.Label16)
        Me.Panel_InformacjaORozwodzie.Controls.Add(Me.panel_usc)
        Me.Panel_InformacjaORozwodzie.Controls.Add(Me.Label13)
        Me.Panel_InformacjaORozwodzie.Controls.Add(Me.Label10)
        Me.Panel_InformacjaORozwodzie.Controls.Add(Me.Label9)
        Me.Panel_InformacjaORozwodzie.Location = New System.Drawing.Point(0, 185)
        Me.Panel_InformacjaORozwodzie.Name = "Panel_InformacjaORozwodzie"
        Me.Panel_InformacjaORozwodzie.Size = New System.Drawing.Size(1102, 382)
        Me.Panel_InformacjaORozwodzie.TabIndex = 3
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label12.Location = New System.Drawing.Point(181, 161)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(104, 16)
        Me.Label12.TabIndex = 30
        Me.Label12.Text = "(yyyy-mm-dd)"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label60.Location = New System.Drawing.Point(181, 114)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(104, 16)
        Me.Label60.TabIndex = 29
        Me.Label60.Text = "(yyyy-mm-dd)"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label58.Location = New System.Drawing.Point(173, 40)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(104, 16)
        Me.Label58.TabIndex = 27
        Me.Label58.Text = "(yyyy-mm-dd)"
        '
        'panel_rd_usc
        '
        Me.panel_rd_usc.Controls.Add(Me.rd_nowy)
        Me.panel_rd_usc.Controls.Add(Me.rd_poprzedni)
        Me.panel_rd_usc.Location = New System.Drawing.Point(675, 7)
        Me.panel_rd_usc.Name = "panel_rd_usc"
        Me.panel_rd_usc.Size = New System.Drawing.Size(360, 26)
        Me.panel_rd_usc.TabIndex = 25
        '
        'rd_nowy
        '
        Me.rd_nowy.AutoSize = True
        Me.rd_nowy.Location = New System.Drawing.Point(194, 6)
        Me.rd_nowy.Name = "rd_nowy"
        Me.rd_nowy.Size = New System.Drawing.Size(146, 17)
        Me.rd_nowy.TabIndex = 1
        Me.rd_nowy.TabStop = True
        Me.rd_nowy.Text = "Nowy format numeru aktu"
        Me.rd_nowy.UseVisualStyleBackColor = True
        '
        'rd_poprzedni
        '
        Me.rd_poprzedni.AutoSize = True
        Me.rd_poprzedni.Location = New System.Drawing.Point(7, 4)
        Me.rd_poprzedni.Name = "rd_poprzedni"
        Me.rd_poprzedni.Size = New System.Drawing.Size(166, 17)
        Me.rd_poprzedni.TabIndex = 0
        Me.rd_poprzedni.TabStop = True
        Me.rd_poprzedni.Text = "Poprzedni format numeru aktu"
        Me.rd_poprzedni.UseVisualStyleBackColor = True
        '
        'data_wydania_wyroku
        '
        Me.data_wydania_wyroku.AutoSize = True
        Me.data_wydania_wyroku.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.data_wydania_wyroku.Editable = True
        Me.data_wydania_wyroku.ErrorIconAlignment = System.Windows.Forms.ErrorIconAlignment.MiddleRight
        Me.data_wydania_wyroku.ErrorIconPadding = 0
        Me.data_wydania_wyroku.ErrorIconVisible = False
        Me.data_wydania_wyroku.Location = New System.Drawing.Point(24, 33)
        Me.data_wydania_wyroku.Name = "data_wydania_wyroku"
        Me.data_wydania_wyroku.Size = New System.Drawing.Size(143, 23)
        Me.data_wydania_wyroku.TabIndex = 1
        '
        'przy3
        '
        Me.przy3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.przy3.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.przy3.FormattingEnabled = True
        Me.przy3.Location = New System.Drawing.Point(384, 322)
        Me.przy3.Name = "przy3"
        Me.przy3.Size = New System.Drawing.Size(411, 24)
        Me.przy3.TabIndex = 23
        '
        'przy2
        '
        Me.przy2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.przy2.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.przy2.FormattingEnabled = True
        Me.przy2.Location = New System.Drawing.Point(384, 292)
        Me.przy2.Name = "przy2"
        Me.przy2.Size = New System.Drawing.Size(411, 24)
        Me.przy2.TabIndex = 22
        '
        'przy1
        '
        Me.przy1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.przy1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.przy1.FormattingEnabled = True
        Me.przy1.Location = New System.Drawing.Point(384, 262)
        Me.przy1.Name = "przy1"
        Me.przy1.Size = New System.Drawing.Size(411, 24)
        Me.przy1.TabIndex = 21
        '
        'data_wniesienia_pow
        '
        Me.data_wniesienia_pow.AutoSize = True
        Me.data_wniesienia_pow.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.data_wniesienia_pow.Editable = True
        Me.data_wniesienia_pow.ErrorIconAlignment = System.Windows.Forms.ErrorIconAlignment.MiddleRight
        Me.data_wniesienia_pow.ErrorIconPadding = 0
        Me.data_wniesienia_pow.ErrorIconVisible = False
        Me.data_wniesienia_pow.Location = New System.Drawing.Point(24, 101)
        Me.data_wniesienia_pow.Name = "data_wniesienia_pow"
        Me.data_wniesienia_pow.Size = New System.Drawing.Size(143, 23)
        Me.data_wniesienia_pow.TabIndex = 5
        '
        'data_zaw_mal
        '
        Me.data_zaw_mal.AutoSize = True
        Me.data_zaw_mal.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.data_zaw_mal.Editable = True
        Me.data_zaw_mal.ErrorIconAlignment = System.Windows.Forms.ErrorIconAlignment.MiddleRight
        Me.data_zaw_mal.ErrorIconPadding = 0
        Me.data_zaw_mal.ErrorIconVisible = False
        Me.data_zaw_mal.Location = New System.Drawing.Point(24, 154)
        Me.data_zaw_mal.Name = "data_zaw_mal"
        Me.data_zaw_mal.Size = New System.Drawing.Size(143, 23)
        Me.data_zaw_mal.TabIndex = 7
        '
        'wina
        '
        Me.wina.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.wina.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.wina.FormattingEnabled = True
        Me.wina.Location = New System.Drawing.Point(386, 227)
        Me.wina.Name = "wina"
        Me.wina.Size = New System.Drawing.Size(145, 24)
        Me.wina.TabIndex = 12
        '
        'pow
        '
        Me.pow.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.pow.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.pow.FormattingEnabled = True
        Me.pow.Location = New System.Drawing.Point(386, 197)
        Me.pow.Name = "pow"
        Me.pow.Size = New System.Drawing.Size(145, 24)
        Me.pow.TabIndex = 10
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label20.Location = New System.Drawing.Point(21, 265)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(285, 16)
        Me.Label20.TabIndex = 20
        Me.Label20.Text = "10. Przyczyny rozkładu pożycia małżeńskiego"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label17.Location = New System.Drawing.Point(23, 229)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(224, 16)
        Me.Label17.TabIndex = 11
        Me.Label17.Text = "6. Z czyjej winy orzeczono separację"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label16.Location = New System.Drawing.Point(23, 200)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(153, 16)
        Me.Label16.TabIndex = 9
        Me.Label16.Text = "5. Kto wniósł powództwo"
        '
        'panel_usc
        '
        Me.panel_usc.Controls.Add(Me.panel_nowy)
        Me.panel_usc.Controls.Add(Me.panel_stary)
        Me.panel_usc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.panel_usc.Location = New System.Drawing.Point(308, 40)
        Me.panel_usc.Name = "panel_usc"
        Me.panel_usc.Size = New System.Drawing.Size(782, 121)
        Me.panel_usc.TabIndex = 8
        Me.panel_usc.TabStop = False
        Me.panel_usc.Text = "Urząd Stanu Cywilnego"
        '
        'panel_nowy
        '
        Me.panel_nowy.Controls.Add(Me.usc_n4)
        Me.panel_nowy.Controls.Add(Me.usc_n3)
        Me.panel_nowy.Controls.Add(Me.usc_n1)
        Me.panel_nowy.Controls.Add(Me.DataTextBox2)
        Me.panel_nowy.Controls.Add(Me.DataTextBox1)
        Me.panel_nowy.Controls.Add(Me.usc_s1)
        Me.panel_nowy.Controls.Add(Me.usc_n2)
        Me.panel_nowy.Controls.Add(Me.num_akt_usc_busc)
        Me.panel_nowy.Controls.Add(Me.Label54)
        Me.panel_nowy.Location = New System.Drawing.Point(367, 16)
        Me.panel_nowy.Name = "panel_nowy"
        Me.panel_nowy.Size = New System.Drawing.Size(396, 100)
        Me.panel_nowy.TabIndex = 1
        '
        'usc_n4
        '
        Me.usc_n4.Editable = True
        Me.usc_n4.ErrorIconAlignment = System.Windows.Forms.ErrorIconAlignment.MiddleRight
        Me.usc_n4.ErrorIconPadding = 0
        Me.usc_n4.ErrorIconVisible = False
        Me.usc_n4.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.usc_n4.Location = New System.Drawing.Point(284, 39)
        Me.usc_n4.MaxLength = 6
        Me.usc_n4.Name = "usc_n4"
        Me.usc_n4.Size = New System.Drawing.Size(73, 22)
        Me.usc_n4.TabIndex = 7
        '
        'usc_n3
        '
        Me.usc_n3.Editable = True
        Me.usc_n3.ErrorIconAlignment = System.Windows.Forms.ErrorIconAlignment.MiddleRight
        Me.usc_n3.ErrorIconPadding = 0
        Me.usc_n3.ErrorIconVisible = False
        Me.usc_n3.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.usc_n3.Location = New System.Drawing.Point(203, 39)
        Me.usc_n3.MaxLength = 4
        Me.usc_n3.Name = "usc_n3"
        Me.usc_n3.Size = New System.Drawing.Size(44, 22)
        Me.usc_n3.TabIndex = 5
        '
        'usc_n1
        '
        Me.usc_n1.Editable = True
        Me.usc_n1.ErrorIconAlignment = System.Windows.Forms.ErrorIconAlignment.MiddleRight
        Me.usc_n1.ErrorIconPadding = 0
        Me.usc_n1.ErrorIconVisible = False
        Me.usc_n1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.usc_n1.Location = New System.Drawing.Point(18, 40)
        Me.usc_n1.MaxLength = 7
        Me.usc_n1.Name = "usc_n1"
        Me.usc_n1.Size = New System.Drawing.Size(73, 22)
        Me.usc_n1.TabIndex = 1
        '
        'DataTextBox2
        '
        Me.DataTextBox2.Editable = False
        Me.DataTextBox2.ErrorIconAlignment = System.Windows.Forms.ErrorIconAlignment.MiddleRight
        Me.DataTextBox2.ErrorIconPadding = 0
        Me.DataTextBox2.ErrorIconVisible = False
        Me.DataTextBox2.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DataTextBox2.Location = New System.Drawing.Point(100, 39)
        Me.DataTextBox2.MaxLength = 25
        Me.DataTextBox2.Name = "DataTextBox2"
        Me.DataTextBox2.ReadOnly = True
        Me.DataTextBox2.Size = New System.Drawing.Size(16, 22)
        Me.DataTextBox2.TabIndex = 2
        Me.DataTextBox2.Text = "/"
        '
        'DataTextBox1
        '
        Me.DataTextBox1.Editable = False
        Me.DataTextBox1.ErrorIconAlignment = System.Windows.Forms.ErrorIconAlignment.MiddleRight
        Me.DataTextBox1.ErrorIconPadding = 0
        Me.DataTextBox1.ErrorIconVisible = False
        Me.DataTextBox1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DataTextBox1.Location = New System.Drawing.Point(181, 38)
        Me.DataTextBox1.MaxLength = 25
        Me.DataTextBox1.Name = "DataTextBox1"
        Me.DataTextBox1.ReadOnly = True
        Me.DataTextBox1.Size = New System.Drawing.Size(16, 22)
        Me.DataTextBox1.TabIndex = 4
        Me.DataTextBox1.Text = "/"
        '
        'usc_s1
        '
        Me.usc_s1.Editable = False
        Me.usc_s1.ErrorIconAlignment = System.Windows.Forms.ErrorIconAlignment.MiddleRight
        Me.usc_s1.ErrorIconPadding = 0
        Me.usc_s1.ErrorIconVisible = False
        Me.usc_s1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.usc_s1.Location = New System.Drawing.Point(256, 38)
        Me.usc_s1.MaxLength = 25
        Me.usc_s1.Name = "usc_s1"
        Me.usc_s1.ReadOnly = True
        Me.usc_s1.Size = New System.Drawing.Size(16, 22)
        Me.usc_s1.TabIndex = 6
        Me.usc_s1.Text = "/"
        '
        'usc_n2
        '
        Me.usc_n2.Editable = False
        Me.usc_n2.ErrorIconAlignment = System.Windows.Forms.ErrorIconAlignment.MiddleRight
        Me.usc_n2.ErrorIconPadding = 0
        Me.usc_n2.ErrorIconVisible = False
        Me.usc_n2.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.usc_n2.Location = New System.Drawing.Point(123, 39)
        Me.usc_n2.MaxLength = 25
        Me.usc_n2.Name = "usc_n2"
        Me.usc_n2.ReadOnly = True
        Me.usc_n2.Size = New System.Drawing.Size(52, 22)
        Me.usc_n2.TabIndex = 3
        Me.usc_n2.Text = "00/AM"
        '
        'num_akt_usc_busc
        '
        Me.num_akt_usc_busc.Editable = False
        Me.num_akt_usc_busc.ErrorIconAlignment = System.Windows.Forms.ErrorIconAlignment.MiddleRight
        Me.num_akt_usc_busc.ErrorIconPadding = 0
        Me.num_akt_usc_busc.ErrorIconVisible = False
        Me.num_akt_usc_busc.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.num_akt_usc_busc.Location = New System.Drawing.Point(11, 73)
        Me.num_akt_usc_busc.MaxLength = 25
        Me.num_akt_usc_busc.Name = "num_akt_usc_busc"
        Me.num_akt_usc_busc.ReadOnly = True
        Me.num_akt_usc_busc.Size = New System.Drawing.Size(378, 22)
        Me.num_akt_usc_busc.TabIndex = 8
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label54.Location = New System.Drawing.Point(8, 13)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(76, 16)
        Me.Label54.TabIndex = 0
        Me.Label54.Text = "Numer aktu"
        '
        'panel_stary
        '
        Me.panel_stary.Controls.Add(Me.Label50)
        Me.panel_stary.Controls.Add(Me.num_akt_usc)
        Me.panel_stary.Controls.Add(Me.woj_usc)
        Me.panel_stary.Controls.Add(Me.rok_akt_usc)
        Me.panel_stary.Controls.Add(Me.Label51)
        Me.panel_stary.Controls.Add(Me.Label53)
        Me.panel_stary.Controls.Add(Me.miejsc_usc)
        Me.panel_stary.Controls.Add(Me.Label52)
        Me.panel_stary.Location = New System.Drawing.Point(15, 16)
        Me.panel_stary.Name = "panel_stary"
        Me.panel_stary.Size = New System.Drawing.Size(346, 100)
        Me.panel_stary.TabIndex = 0
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label50.Location = New System.Drawing.Point(3, 13)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(91, 16)
        Me.Label50.TabIndex = 0
        Me.Label50.Text = "Województwo"
        '
        'num_akt_usc
        '
        Me.num_akt_usc.Editable = True
        Me.num_akt_usc.ErrorIconAlignment = System.Windows.Forms.ErrorIconAlignment.MiddleRight
        Me.num_akt_usc.ErrorIconPadding = 0
        Me.num_akt_usc.ErrorIconVisible = False
        Me.num_akt_usc.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.num_akt_usc.Location = New System.Drawing.Point(220, 68)
        Me.num_akt_usc.MaxLength = 6
        Me.num_akt_usc.Name = "num_akt_usc"
        Me.num_akt_usc.Size = New System.Drawing.Size(115, 22)
        Me.num_akt_usc.TabIndex = 7
        '
        'woj_usc
        '
        Me.woj_usc.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.woj_usc.FormattingEnabled = True
        Me.woj_usc.Location = New System.Drawing.Point(138, 10)
        Me.woj_usc.Margin = New System.Windows.Forms.Padding(1)
        Me.woj_usc.Name = "woj_usc"
        Me.woj_usc.Size = New System.Drawing.Size(197, 24)
        Me.woj_usc.TabIndex = 1
        '
        'rok_akt_usc
        '
        Me.rok_akt_usc.AcceptIncomplete = True
        Me.rok_akt_usc.AllowNull = True
        Me.rok_akt_usc.Editable = True
        Me.rok_akt_usc.ErrorIconAlignment = System.Windows.Forms.ErrorIconAlignment.MiddleRight
        Me.rok_akt_usc.ErrorIconPadding = 0
        Me.rok_akt_usc.ErrorIconVisible = False
        Me.rok_akt_usc.FireCompleted = False
        Me.rok_akt_usc.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.rok_akt_usc.Location = New System.Drawing.Point(42, 69)
        Me.rok_akt_usc.MaxLength = 4
        Me.rok_akt_usc.Name = "rok_akt_usc"
        Me.rok_akt_usc.NullVal = ""
        Me.rok_akt_usc.Precision = 4
        Me.rok_akt_usc.Scale = 0
        Me.rok_akt_usc.Signed = False
        Me.rok_akt_usc.Size = New System.Drawing.Size(52, 22)
        Me.rok_akt_usc.TabIndex = 5
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label51.Location = New System.Drawing.Point(3, 41)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(86, 16)
        Me.Label51.TabIndex = 2
        Me.Label51.Text = "Miejscowość"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label53.Location = New System.Drawing.Point(135, 71)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(76, 16)
        Me.Label53.TabIndex = 6
        Me.Label53.Text = "Numer aktu"
        '
        'miejsc_usc
        '
        Me.miejsc_usc.DropDownWidth = 300
        Me.miejsc_usc.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.miejsc_usc.FormattingEnabled = True
        Me.miejsc_usc.Location = New System.Drawing.Point(138, 38)
        Me.miejsc_usc.Margin = New System.Windows.Forms.Padding(1)
        Me.miejsc_usc.Name = "miejsc_usc"
        Me.miejsc_usc.Size = New System.Drawing.Size(197, 24)
        Me.miejsc_usc.TabIndex = 3
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label52.Location = New System.Drawing.Point(3, 71)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(33, 16)
        Me.Label52.TabIndex = 4
        Me.Label52.Text = "Rok"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label13.Location = New System.Drawing.Point(21, 62)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(264, 33)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "3. Data wniesienia powództwa / wyroku (postanowienia) orzekającego separację"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label10.Location = New System.Drawing.Point(24, 133)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(182, 16)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "4. Data zawarcia małżeństwa"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label9.Location = New System.Drawing.Point(21, 14)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(306, 16)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "1. Data orzeczenia separacji / zniesienia separacji"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel4.Controls.Add(Me.Label6)
        Me.Panel4.Location = New System.Drawing.Point(0, 150)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1102, 32)
        Me.Panel4.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.Location = New System.Drawing.Point(12, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(322, 16)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Informacje o orzeczeniu / zniesieniu separacji"
        '
        'Panel_DaneSprawy
        '
        Me.Panel_DaneSprawy.Controls.Add(Me.s2)
        Me.Panel_DaneSprawy.Controls.Add(Me.s3)
        Me.Panel_DaneSprawy.Controls.Add(Me.sygn1)
        Me.Panel_DaneSprawy.Controls.Add(Me.dopisz)
        Me.Panel_DaneSprawy.Controls.Add(Me.sygnatura_sprawy)
        Me.Panel_DaneSprawy.Controls.Add(Me.nazwa_wojew)
        Me.Panel_DaneSprawy.Controls.Add(Me.rok_sprawozd)
        Me.Panel_DaneSprawy.Controls.Add(Me.nr_wydz_sadu)
        Me.Panel_DaneSprawy.Controls.Add(Me.ozn_wyd_sadu)
        Me.Panel_DaneSprawy.Controls.Add(Me.rok_sprawy)
        Me.Panel_DaneSprawy.Controls.Add(Me.nr_sprawy)
        Me.Panel_DaneSprawy.Controls.Add(Me.Label49)
        Me.Panel_DaneSprawy.Controls.Add(Me.Label48)
        Me.Panel_DaneSprawy.Controls.Add(Me.Label47)
        Me.Panel_DaneSprawy.Controls.Add(Me.Label46)
        Me.Panel_DaneSprawy.Controls.Add(Me.kwartal_sprawozd)
        Me.Panel_DaneSprawy.Controls.Add(Me.Label5)
        Me.Panel_DaneSprawy.Controls.Add(Me.Label4)
        Me.Panel_DaneSprawy.Controls.Add(Me.Label3)
        Me.Panel_DaneSprawy.Controls.Add(Me.Label2)
        Me.Panel_DaneSprawy.Location = New System.Drawing.Point(0, 39)
        Me.Panel_DaneSprawy.Name = "Panel_DaneSprawy"
        Me.Panel_DaneSprawy.Size = New System.Drawing.Size(1102, 70)
        Me.Panel_DaneSprawy.TabIndex = 0
        '
        's2
        '
        Me.s2.Editable = True
        Me.s2.ErrorIconAlignment = System.Windows.Forms.ErrorIconAlignment.MiddleRight
        Me.s2.ErrorIconPadding = 0
        Me.s2.ErrorIconVisible = False
        Me.s2.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.s2.Location = New System.Drawing.Point(896, 44)
        Me.s2.MaxLength = 4
        Me.s2.Name = "s2"
        Me.s2.Size = New System.Drawing.Size(45, 22)
        Me.s2.TabIndex = 17
        '
        's3
        '
        Me.s3.AcceptIncomplete = True
        Me.s3.AllowNull = True
        Me.s3.Editable = True
        Me.s3.ErrorIconAlignment = System.Windows.Forms.ErrorIconAlignment.MiddleRight
        Me.s3.ErrorIconPadding = 0
        Me.s3.ErrorIconVisible = False
        Me.s3.FireCompleted = False
        Me.s3.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.s3.Location = New System.Drawing.Point(946, 44)
        Me.s3.MaxLength = 3
        Me.s3.Name = "s3"
        Me.s3.NullVal = ""
        Me.s3.Precision = 2
        Me.s3.Scale = 0
        Me.s3.Signed = False
        Me.s3.Size = New System.Drawing.Size(33, 22)
        Me.s3.TabIndex = 18
        '
        'sygn1
        '
        Me.sygn1.Editable = False
        Me.sygn1.ErrorIconAlignment = System.Windows.Forms.ErrorIconAlignment.MiddleRight
        Me.sygn1.ErrorIconPadding = 0
        Me.sygn1.ErrorIconVisible = False
        Me.sygn1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.sygn1.Location = New System.Drawing.Point(847, 44)
        Me.sygn1.Name = "sygn1"
        Me.sygn1.ReadOnly = True
        Me.sygn1.Size = New System.Drawing.Size(43, 22)
        Me.sygn1.TabIndex = 16
        '
        'dopisz
        '
        Me.dopisz.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.dopisz.Location = New System.Drawing.Point(1015, 10)
        Me.dopisz.Name = "dopisz"
        Me.dopisz.Size = New System.Drawing.Size(75, 52)
        Me.dopisz.TabIndex = 19
        Me.dopisz.Text = "Dopisz"
        Me.dopisz.UseVisualStyleBackColor = True
        '
        'sygnatura_sprawy
        '
        Me.sygnatura_sprawy.Editable = False
        Me.sygnatura_sprawy.ErrorIconAlignment = System.Windows.Forms.ErrorIconAlignment.MiddleRight
        Me.sygnatura_sprawy.ErrorIconPadding = 0
        Me.sygnatura_sprawy.ErrorIconVisible = False
        Me.sygnatura_sprawy.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.sygnatura_sprawy.Location = New System.Drawing.Point(896, 10)
        Me.sygnatura_sprawy.Name = "sygnatura_sprawy"
        Me.sygnatura_sprawy.ReadOnly = True
        Me.sygnatura_sprawy.Size = New System.Drawing.Size(83, 22)
        Me.sygnatura_sprawy.TabIndex = 8
        Me.sygnatura_sprawy.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nazwa_wojew
        '
        Me.nazwa_wojew.Editable = False
        Me.nazwa_wojew.ErrorIconAlignment = System.Windows.Forms.ErrorIconAlignment.MiddleRight
        Me.nazwa_wojew.ErrorIconPadding = 0
        Me.nazwa_wojew.ErrorIconVisible = False
        Me.nazwa_wojew.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.nazwa_wojew.Location = New System.Drawing.Point(389, 42)
        Me.nazwa_wojew.Name = "nazwa_wojew"
        Me.nazwa_wojew.ReadOnly = True
        Me.nazwa_wojew.Size = New System.Drawing.Size(161, 22)
        Me.nazwa_wojew.TabIndex = 12
        '
        'rok_sprawozd
        '
        Me.rok_sprawozd.AcceptIncomplete = True
        Me.rok_sprawozd.AllowNull = True
        Me.rok_sprawozd.Editable = False
        Me.rok_sprawozd.ErrorIconAlignment = System.Windows.Forms.ErrorIconAlignment.MiddleRight
        Me.rok_sprawozd.ErrorIconPadding = 0
        Me.rok_sprawozd.ErrorIconVisible = False
        Me.rok_sprawozd.FireCompleted = False
        Me.rok_sprawozd.Font = New System.Drawing.Font("Courier New", 10.0!)
        Me.rok_sprawozd.Location = New System.Drawing.Point(161, 41)
        Me.rok_sprawozd.MaxLength = 11
        Me.rok_sprawozd.Name = "rok_sprawozd"
        Me.rok_sprawozd.NullVal = ""
        Me.rok_sprawozd.Precision = 10
        Me.rok_sprawozd.ReadOnly = True
        Me.rok_sprawozd.Scale = 0
        Me.rok_sprawozd.Signed = False
        Me.rok_sprawozd.Size = New System.Drawing.Size(45, 23)
        Me.rok_sprawozd.TabIndex = 10
        '
        'nr_wydz_sadu
        '
        Me.nr_wydz_sadu.AcceptIncomplete = True
        Me.nr_wydz_sadu.AllowNull = True
        Me.nr_wydz_sadu.Editable = False
        Me.nr_wydz_sadu.ErrorIconAlignment = System.Windows.Forms.ErrorIconAlignment.MiddleRight
        Me.nr_wydz_sadu.ErrorIconPadding = 0
        Me.nr_wydz_sadu.ErrorIconVisible = False
        Me.nr_wydz_sadu.FireCompleted = False
        Me.nr_wydz_sadu.Font = New System.Drawing.Font("Courier New", 10.0!)
        Me.nr_wydz_sadu.Location = New System.Drawing.Point(161, 11)
        Me.nr_wydz_sadu.MaxLength = 11
        Me.nr_wydz_sadu.Name = "nr_wydz_sadu"
        Me.nr_wydz_sadu.NullVal = ""
        Me.nr_wydz_sadu.Precision = 10
        Me.nr_wydz_sadu.ReadOnly = True
        Me.nr_wydz_sadu.Scale = 0
        Me.nr_wydz_sadu.Signed = False
        Me.nr_wydz_sadu.Size = New System.Drawing.Size(45, 23)
        Me.nr_wydz_sadu.TabIndex = 1
        '
        'ozn_wyd_sadu
        '
        Me.ozn_wyd_sadu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ozn_wyd_sadu.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ozn_wyd_sadu.FormattingEnabled = True
        Me.ozn_wyd_sadu.Location = New System.Drawing.Point(389, 10)
        Me.ozn_wyd_sadu.Name = "ozn_wyd_sadu"
        Me.ozn_wyd_sadu.Size = New System.Drawing.Size(90, 24)
        Me.ozn_wyd_sadu.TabIndex = 3
        '
        'rok_sprawy
        '
        Me.rok_sprawy.AcceptIncomplete = True
        Me.rok_sprawy.AllowNull = True
        Me.rok_sprawy.Editable = True
        Me.rok_sprawy.ErrorIconAlignment = System.Windows.Forms.ErrorIconAlignment.MiddleRight
        Me.rok_sprawy.ErrorIconPadding = 0
        Me.rok_sprawy.ErrorIconVisible = False
        Me.rok_sprawy.FireCompleted = False
        Me.rok_sprawy.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.rok_sprawy.Location = New System.Drawing.Point(807, 10)
        Me.rok_sprawy.MaxLength = 4
        Me.rok_sprawy.Name = "rok_sprawy"
        Me.rok_sprawy.NullVal = ""
        Me.rok_sprawy.Precision = 4
        Me.rok_sprawy.Scale = 0
        Me.rok_sprawy.Signed = False
        Me.rok_sprawy.Size = New System.Drawing.Size(41, 22)
        Me.rok_sprawy.TabIndex = 7
        '
        'nr_sprawy
        '
        Me.nr_sprawy.AcceptIncomplete = True
        Me.nr_sprawy.AllowNull = True
        Me.nr_sprawy.Editable = True
        Me.nr_sprawy.ErrorIconAlignment = System.Windows.Forms.ErrorIconAlignment.MiddleRight
        Me.nr_sprawy.ErrorIconPadding = 0
        Me.nr_sprawy.ErrorIconVisible = False
        Me.nr_sprawy.FireCompleted = False
        Me.nr_sprawy.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.nr_sprawy.Location = New System.Drawing.Point(640, 12)
        Me.nr_sprawy.MaxLength = 5
        Me.nr_sprawy.Name = "nr_sprawy"
        Me.nr_sprawy.NullVal = ""
        Me.nr_sprawy.Precision = 4
        Me.nr_sprawy.Scale = 0
        Me.nr_sprawy.Signed = False
        Me.nr_sprawy.Size = New System.Drawing.Size(76, 22)
        Me.nr_sprawy.TabIndex = 5
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label49.Location = New System.Drawing.Point(21, 14)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(112, 16)
        Me.Label49.TabIndex = 0
        Me.Label49.Text = "Nr wydziału sądu"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label48.Location = New System.Drawing.Point(224, 14)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(121, 16)
        Me.Label48.TabIndex = 2
        Me.Label48.Text = "Ozn wydziału sądu"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label47.Location = New System.Drawing.Point(726, 14)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(79, 16)
        Me.Label47.TabIndex = 6
        Me.Label47.Text = "Rok sprawy"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label46.Location = New System.Drawing.Point(569, 14)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(68, 16)
        Me.Label46.TabIndex = 4
        Me.Label46.Text = "Nr sprawy"
        '
        'kwartal_sprawozd
        '
        Me.kwartal_sprawozd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.kwartal_sprawozd.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.kwartal_sprawozd.FormattingEnabled = True
        Me.kwartal_sprawozd.Location = New System.Drawing.Point(640, 42)
        Me.kwartal_sprawozd.Name = "kwartal_sprawozd"
        Me.kwartal_sprawozd.Size = New System.Drawing.Size(49, 24)
        Me.kwartal_sprawozd.TabIndex = 14
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.Location = New System.Drawing.Point(224, 43)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(152, 16)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Województwo rejestracji"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.Location = New System.Drawing.Point(569, 46)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(54, 16)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Kwartał"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.Location = New System.Drawing.Point(21, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(131, 16)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Rok sprawozdawczy"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(726, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(115, 16)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Sygnatura sprawy"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Location = New System.Drawing.Point(0, 10)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1102, 30)
        Me.Panel2.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(98, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Dane sprawy"
        '
        'FrmSeparacje
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1120, 751)
        Me.Controls.Add(Me.PanelGlowny)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmSeparacje"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Separacje"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.PanelGlowny.ResumeLayout(False)
        Me.PanelGlowny.PerformLayout()
        Me.panel_dzial.ResumeLayout(False)
        Me.panel_dzial.PerformLayout()
        Me.Panel_InformacjaOOsobach.ResumeLayout(False)
        Me.Panel_InformacjaOOsobach.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel_InformacjaODzieciach.ResumeLayout(False)
        Me.Panel_InformacjaODzieciach.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel_InformacjaORozwodzie.ResumeLayout(False)
        Me.Panel_InformacjaORozwodzie.PerformLayout()
        Me.panel_rd_usc.ResumeLayout(False)
        Me.panel_rd_usc.PerformLayout()
        Me.panel_usc.ResumeLayout(False)
        Me.panel_nowy.ResumeLayout(False)
        Me.panel_nowy.PerformLayout()
        Me.panel_stary.ResumeLayout(False)
        Me.panel_stary.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel_DaneSprawy.ResumeLayout(False)
        Me.Panel_DaneSprawy.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
