<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKonfiguracja
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmKonfiguracja))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.OpcjeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UstawieniaBazyDanychToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UwierzytelnienieWysyłkiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UżytkownicyToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ZamknijToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UżytkownicyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DodajToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZmieńToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UsuńToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSUserName = New System.Windows.Forms.ToolStripStatusLabel()
        Me.mainPanel = New System.Windows.Forms.Panel()
        Me.zakladki = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ost_zm_user = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.ost_zm_data = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.LBViewConnectionString = New System.Windows.Forms.Label()
        Me.LBViewDescription = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.BTSaveConnection = New System.Windows.Forms.Button()
        Me.TxtDBName = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TxtSqlPassword = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxtSqlLogin = New System.Windows.Forms.TextBox()
        Me.RBSql = New System.Windows.Forms.RadioButton()
        Me.RBWindows = New System.Windows.Forms.RadioButton()
        Me.TxtServerName = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LblUser = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LblDataZmiany = New System.Windows.Forms.Label()
        Me.TxtSendID = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.BtSaveSend = New System.Windows.Forms.Button()
        Me.TxtSendPass1 = New System.Windows.Forms.TextBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtSendPass2 = New System.Windows.Forms.TextBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.ChkWygasa = New System.Windows.Forms.CheckBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tHaslo2 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.bOK = New System.Windows.Forms.Button()
        Me.tNazwa = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.bAnuluj = New System.Windows.Forms.Button()
        Me.tGrupa = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tHaslo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tID = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.stringID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.stringPass = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Grupa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.stringOpis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Konto_systemowe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdGrupy = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Wygasa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.mainPanel.SuspendLayout()
        Me.zakladki.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpcjeToolStripMenuItem, Me.UżytkownicyToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(806, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'OpcjeToolStripMenuItem
        '
        Me.OpcjeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UstawieniaBazyDanychToolStripMenuItem, Me.UwierzytelnienieWysyłkiToolStripMenuItem, Me.UżytkownicyToolStripMenuItem1, Me.ToolStripMenuItem1, Me.ZamknijToolStripMenuItem})
        Me.OpcjeToolStripMenuItem.Name = "OpcjeToolStripMenuItem"
        Me.OpcjeToolStripMenuItem.Size = New System.Drawing.Size(50, 20)
        Me.OpcjeToolStripMenuItem.Text = "Opcje"
        '
        'UstawieniaBazyDanychToolStripMenuItem
        '
        Me.UstawieniaBazyDanychToolStripMenuItem.Name = "UstawieniaBazyDanychToolStripMenuItem"
        Me.UstawieniaBazyDanychToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.UstawieniaBazyDanychToolStripMenuItem.Text = "Ustawienia bazy danych"
        '
        'UwierzytelnienieWysyłkiToolStripMenuItem
        '
        Me.UwierzytelnienieWysyłkiToolStripMenuItem.Name = "UwierzytelnienieWysyłkiToolStripMenuItem"
        Me.UwierzytelnienieWysyłkiToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.UwierzytelnienieWysyłkiToolStripMenuItem.Text = "Uwierzytelnienie wysyłki"
        '
        'UżytkownicyToolStripMenuItem1
        '
        Me.UżytkownicyToolStripMenuItem1.Name = "UżytkownicyToolStripMenuItem1"
        Me.UżytkownicyToolStripMenuItem1.Size = New System.Drawing.Size(201, 22)
        Me.UżytkownicyToolStripMenuItem1.Text = "Użytkownicy"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(198, 6)
        '
        'ZamknijToolStripMenuItem
        '
        Me.ZamknijToolStripMenuItem.Name = "ZamknijToolStripMenuItem"
        Me.ZamknijToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.ZamknijToolStripMenuItem.Text = "Zamknij"
        '
        'UżytkownicyToolStripMenuItem
        '
        Me.UżytkownicyToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DodajToolStripMenuItem, Me.ZmieńToolStripMenuItem, Me.UsuńToolStripMenuItem})
        Me.UżytkownicyToolStripMenuItem.Name = "UżytkownicyToolStripMenuItem"
        Me.UżytkownicyToolStripMenuItem.Size = New System.Drawing.Size(86, 20)
        Me.UżytkownicyToolStripMenuItem.Text = "Użytkownicy"
        '
        'DodajToolStripMenuItem
        '
        Me.DodajToolStripMenuItem.Name = "DodajToolStripMenuItem"
        Me.DodajToolStripMenuItem.Size = New System.Drawing.Size(108, 22)
        Me.DodajToolStripMenuItem.Text = "Dodaj"
        '
        'ZmieńToolStripMenuItem
        '
        Me.ZmieńToolStripMenuItem.Name = "ZmieńToolStripMenuItem"
        Me.ZmieńToolStripMenuItem.Size = New System.Drawing.Size(108, 22)
        Me.ZmieńToolStripMenuItem.Text = "Zmień"
        '
        'UsuńToolStripMenuItem
        '
        Me.UsuńToolStripMenuItem.Name = "UsuńToolStripMenuItem"
        Me.UsuńToolStripMenuItem.Size = New System.Drawing.Size(108, 22)
        Me.UsuńToolStripMenuItem.Text = "Usuń"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.TSUserName})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 425)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(806, 22)
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(71, 17)
        Me.ToolStripStatusLabel1.Text = "Użytkownik:"
        '
        'TSUserName
        '
        Me.TSUserName.Name = "TSUserName"
        Me.TSUserName.Size = New System.Drawing.Size(0, 17)
        '
        'mainPanel
        '
        Me.mainPanel.Controls.Add(Me.zakladki)
        Me.mainPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.mainPanel.Location = New System.Drawing.Point(0, 24)
        Me.mainPanel.Name = "mainPanel"
        Me.mainPanel.Size = New System.Drawing.Size(806, 401)
        Me.mainPanel.TabIndex = 2
        '
        'zakladki
        '
        Me.zakladki.Controls.Add(Me.TabPage1)
        Me.zakladki.Controls.Add(Me.TabPage2)
        Me.zakladki.Controls.Add(Me.TabPage3)
        Me.zakladki.Dock = System.Windows.Forms.DockStyle.Fill
        Me.zakladki.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.zakladki.Location = New System.Drawing.Point(0, 0)
        Me.zakladki.Name = "zakladki"
        Me.zakladki.SelectedIndex = 0
        Me.zakladki.Size = New System.Drawing.Size(806, 401)
        Me.zakladki.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(798, 372)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Ustawienia bazy danych"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Panel2)
        Me.GroupBox2.Controls.Add(Me.Panel1)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(792, 366)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.ost_zm_user)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.ost_zm_data)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.LBViewConnectionString)
        Me.Panel2.Controls.Add(Me.LBViewDescription)
        Me.Panel2.Controls.Add(Me.Panel4)
        Me.Panel2.Controls.Add(Me.TxtDBName)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Controls.Add(Me.TxtServerName)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 18)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(786, 345)
        Me.Panel2.TabIndex = 1
        '
        'ost_zm_user
        '
        Me.ost_zm_user.AutoSize = True
        Me.ost_zm_user.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ost_zm_user.Location = New System.Drawing.Point(421, 215)
        Me.ost_zm_user.Name = "ost_zm_user"
        Me.ost_zm_user.Size = New System.Drawing.Size(53, 18)
        Me.ost_zm_user.TabIndex = 11
        Me.ost_zm_user.Text = "user01"
        Me.ost_zm_user.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(340, 217)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(75, 16)
        Me.Label19.TabIndex = 10
        Me.Label19.Text = "użytkownik:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ost_zm_data
        '
        Me.ost_zm_data.AutoSize = True
        Me.ost_zm_data.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ost_zm_data.Location = New System.Drawing.Point(129, 217)
        Me.ost_zm_data.Name = "ost_zm_data"
        Me.ost_zm_data.Size = New System.Drawing.Size(0, 18)
        Me.ost_zm_data.TabIndex = 9
        Me.ost_zm_data.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(17, 219)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(98, 16)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "Ostatnia zmina:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBViewConnectionString
        '
        Me.LBViewConnectionString.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LBViewConnectionString.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LBViewConnectionString.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LBViewConnectionString.ForeColor = System.Drawing.Color.Black
        Me.LBViewConnectionString.Location = New System.Drawing.Point(0, 274)
        Me.LBViewConnectionString.Name = "LBViewConnectionString"
        Me.LBViewConnectionString.Size = New System.Drawing.Size(786, 71)
        Me.LBViewConnectionString.TabIndex = 7
        Me.LBViewConnectionString.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBViewDescription
        '
        Me.LBViewDescription.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LBViewDescription.Location = New System.Drawing.Point(0, 243)
        Me.LBViewDescription.Name = "LBViewDescription"
        Me.LBViewDescription.Size = New System.Drawing.Size(786, 31)
        Me.LBViewDescription.TabIndex = 6
        Me.LBViewDescription.Text = "Data source (Podgląd)"
        Me.LBViewDescription.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.BTSaveConnection)
        Me.Panel4.Location = New System.Drawing.Point(119, 130)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(193, 55)
        Me.Panel4.TabIndex = 5
        '
        'BTSaveConnection
        '
        Me.BTSaveConnection.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BTSaveConnection.Location = New System.Drawing.Point(13, 8)
        Me.BTSaveConnection.Name = "BTSaveConnection"
        Me.BTSaveConnection.Size = New System.Drawing.Size(168, 39)
        Me.BTSaveConnection.TabIndex = 0
        Me.BTSaveConnection.Text = "Zapisz połączenie"
        Me.BTSaveConnection.UseVisualStyleBackColor = True
        '
        'TxtDBName
        '
        Me.TxtDBName.Location = New System.Drawing.Point(154, 49)
        Me.TxtDBName.Name = "TxtDBName"
        Me.TxtDBName.Size = New System.Drawing.Size(238, 22)
        Me.TxtDBName.TabIndex = 4
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(17, 52)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(131, 16)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "Nazwa bazy danych:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.TxtSqlPassword)
        Me.Panel3.Controls.Add(Me.Label14)
        Me.Panel3.Controls.Add(Me.TxtSqlLogin)
        Me.Panel3.Controls.Add(Me.RBSql)
        Me.Panel3.Controls.Add(Me.RBWindows)
        Me.Panel3.Location = New System.Drawing.Point(450, 8)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(272, 138)
        Me.Panel3.TabIndex = 2
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(17, 104)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(50, 16)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "Hasło:"
        '
        'TxtSqlPassword
        '
        Me.TxtSqlPassword.Location = New System.Drawing.Point(76, 101)
        Me.TxtSqlPassword.Name = "TxtSqlPassword"
        Me.TxtSqlPassword.Size = New System.Drawing.Size(89, 22)
        Me.TxtSqlPassword.TabIndex = 5
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(17, 76)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(44, 16)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "Login:"
        '
        'TxtSqlLogin
        '
        Me.TxtSqlLogin.Location = New System.Drawing.Point(76, 73)
        Me.TxtSqlLogin.Name = "TxtSqlLogin"
        Me.TxtSqlLogin.Size = New System.Drawing.Size(125, 22)
        Me.TxtSqlLogin.TabIndex = 3
        '
        'RBSql
        '
        Me.RBSql.AutoSize = True
        Me.RBSql.Location = New System.Drawing.Point(20, 41)
        Me.RBSql.Name = "RBSql"
        Me.RBSql.Size = New System.Drawing.Size(152, 20)
        Me.RBSql.TabIndex = 1
        Me.RBSql.TabStop = True
        Me.RBSql.Text = "Uwierzytelnienie SQL"
        Me.RBSql.UseVisualStyleBackColor = True
        '
        'RBWindows
        '
        Me.RBWindows.AutoSize = True
        Me.RBWindows.Checked = True
        Me.RBWindows.Location = New System.Drawing.Point(20, 15)
        Me.RBWindows.Name = "RBWindows"
        Me.RBWindows.Size = New System.Drawing.Size(181, 20)
        Me.RBWindows.TabIndex = 0
        Me.RBWindows.TabStop = True
        Me.RBWindows.Text = "Uwierzytelnienie Windows"
        Me.RBWindows.UseVisualStyleBackColor = True
        '
        'TxtServerName
        '
        Me.TxtServerName.Location = New System.Drawing.Point(105, 8)
        Me.TxtServerName.Name = "TxtServerName"
        Me.TxtServerName.Size = New System.Drawing.Size(287, 22)
        Me.TxtServerName.TabIndex = 1
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(17, 11)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(53, 16)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Serwer:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.Button4)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 18)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(786, 345)
        Me.Panel1.TabIndex = 0
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(0, 109)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(786, 236)
        Me.Label16.TabIndex = 1
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label17.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label17.Location = New System.Drawing.Point(0, 71)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(786, 38)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Data source (Podgląd)"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button4
        '
        Me.Button4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(0, 38)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(786, 33)
        Me.Button4.TabIndex = 2
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label18.Location = New System.Drawing.Point(0, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(786, 38)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Proszę wybrać z dysku plik MDB"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(798, 372)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Uwierzytelnienie wysyłki"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LblUser)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.LblDataZmiany)
        Me.GroupBox1.Controls.Add(Me.TxtSendID)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.BtSaveSend)
        Me.GroupBox1.Controls.Add(Me.TxtSendPass1)
        Me.GroupBox1.Controls.Add(Me.PictureBox2)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.TxtSendPass2)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(792, 366)
        Me.GroupBox1.TabIndex = 36
        Me.GroupBox1.TabStop = False
        '
        'LblUser
        '
        Me.LblUser.AutoSize = True
        Me.LblUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblUser.Location = New System.Drawing.Point(455, 333)
        Me.LblUser.Name = "LblUser"
        Me.LblUser.Size = New System.Drawing.Size(53, 18)
        Me.LblUser.TabIndex = 37
        Me.LblUser.Text = "user01"
        Me.LblUser.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(374, 335)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(75, 16)
        Me.Label21.TabIndex = 36
        Me.Label21.Text = "użytkownik:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label7.Location = New System.Drawing.Point(18, 28)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(83, 16)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Identyfikator:"
        '
        'LblDataZmiany
        '
        Me.LblDataZmiany.AutoSize = True
        Me.LblDataZmiany.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblDataZmiany.Location = New System.Drawing.Point(130, 333)
        Me.LblDataZmiany.Name = "LblDataZmiany"
        Me.LblDataZmiany.Size = New System.Drawing.Size(0, 18)
        Me.LblDataZmiany.TabIndex = 35
        '
        'TxtSendID
        '
        Me.TxtSendID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtSendID.Location = New System.Drawing.Point(123, 25)
        Me.TxtSendID.Name = "TxtSendID"
        Me.TxtSendID.Size = New System.Drawing.Size(136, 22)
        Me.TxtSendID.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label11.Location = New System.Drawing.Point(18, 335)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(106, 16)
        Me.Label11.TabIndex = 34
        Me.Label11.Text = "Ostatnia zmiana:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label9.Location = New System.Drawing.Point(18, 66)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(50, 16)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Hasło:"
        '
        'BtSaveSend
        '
        Me.BtSaveSend.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtSaveSend.Location = New System.Drawing.Point(20, 147)
        Me.BtSaveSend.Name = "BtSaveSend"
        Me.BtSaveSend.Size = New System.Drawing.Size(239, 25)
        Me.BtSaveSend.TabIndex = 6
        Me.BtSaveSend.Text = "Zapisz"
        Me.BtSaveSend.UseVisualStyleBackColor = True
        '
        'TxtSendPass1
        '
        Me.TxtSendPass1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtSendPass1.Location = New System.Drawing.Point(123, 63)
        Me.TxtSendPass1.Name = "TxtSendPass1"
        Me.TxtSendPass1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtSendPass1.Size = New System.Drawing.Size(100, 22)
        Me.TxtSendPass1.TabIndex = 3
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(237, 91)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(22, 22)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox2.TabIndex = 33
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label8.Location = New System.Drawing.Point(18, 94)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(97, 16)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Powtórz hasło:"
        '
        'TxtSendPass2
        '
        Me.TxtSendPass2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtSendPass2.Location = New System.Drawing.Point(123, 91)
        Me.TxtSendPass2.Name = "TxtSendPass2"
        Me.TxtSendPass2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtSendPass2.Size = New System.Drawing.Size(100, 22)
        Me.TxtSendPass2.TabIndex = 5
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.SplitContainer1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(798, 372)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Użytkownicy"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.ChkWygasa)
        Me.SplitContainer1.Panel1.Controls.Add(Me.PictureBox1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label6)
        Me.SplitContainer1.Panel1.Controls.Add(Me.tHaslo2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label5)
        Me.SplitContainer1.Panel1.Controls.Add(Me.bOK)
        Me.SplitContainer1.Panel1.Controls.Add(Me.tNazwa)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label4)
        Me.SplitContainer1.Panel1.Controls.Add(Me.bAnuluj)
        Me.SplitContainer1.Panel1.Controls.Add(Me.tGrupa)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.tHaslo)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.tID)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.DataGridView1)
        Me.SplitContainer1.Size = New System.Drawing.Size(798, 372)
        Me.SplitContainer1.SplitterDistance = 268
        Me.SplitContainer1.TabIndex = 0
        '
        'ChkWygasa
        '
        Me.ChkWygasa.AutoSize = True
        Me.ChkWygasa.Location = New System.Drawing.Point(116, 104)
        Me.ChkWygasa.Name = "ChkWygasa"
        Me.ChkWygasa.Size = New System.Drawing.Size(145, 20)
        Me.ChkWygasa.TabIndex = 6
        Me.ChkWygasa.Text = "Czy hasło wygasa?"
        Me.ChkWygasa.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(213, 76)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(22, 22)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 28
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.NavajoWhite
        Me.Label6.Location = New System.Drawing.Point(8, 347)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(75, 16)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Test coloru"
        Me.Label6.Visible = False
        '
        'tHaslo2
        '
        Me.tHaslo2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.tHaslo2.Location = New System.Drawing.Point(116, 76)
        Me.tHaslo2.Name = "tHaslo2"
        Me.tHaslo2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tHaslo2.Size = New System.Drawing.Size(74, 22)
        Me.tHaslo2.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.Location = New System.Drawing.Point(18, 79)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(97, 16)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Powtórz hasło:"
        '
        'bOK
        '
        Me.bOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.bOK.Location = New System.Drawing.Point(21, 275)
        Me.bOK.Name = "bOK"
        Me.bOK.Size = New System.Drawing.Size(105, 25)
        Me.bOK.TabIndex = 11
        Me.bOK.Text = "Zapisz"
        Me.bOK.UseVisualStyleBackColor = True
        '
        'tNazwa
        '
        Me.tNazwa.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.tNazwa.Location = New System.Drawing.Point(116, 187)
        Me.tNazwa.Multiline = True
        Me.tNazwa.Name = "tNazwa"
        Me.tNazwa.Size = New System.Drawing.Size(132, 48)
        Me.tNazwa.TabIndex = 10
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.Location = New System.Drawing.Point(18, 187)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 16)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Opis:"
        '
        'bAnuluj
        '
        Me.bAnuluj.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.bAnuluj.Location = New System.Drawing.Point(144, 275)
        Me.bAnuluj.Name = "bAnuluj"
        Me.bAnuluj.Size = New System.Drawing.Size(104, 26)
        Me.bAnuluj.TabIndex = 12
        Me.bAnuluj.Text = "&Anuluj"
        Me.bAnuluj.UseVisualStyleBackColor = True
        '
        'tGrupa
        '
        Me.tGrupa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tGrupa.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.tGrupa.FormattingEnabled = True
        Me.tGrupa.Items.AddRange(New Object() {"0", "1"})
        Me.tGrupa.Location = New System.Drawing.Point(116, 137)
        Me.tGrupa.Name = "tGrupa"
        Me.tGrupa.Size = New System.Drawing.Size(119, 24)
        Me.tGrupa.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.Location = New System.Drawing.Point(18, 140)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 16)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Grupa:"
        '
        'tHaslo
        '
        Me.tHaslo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.tHaslo.Location = New System.Drawing.Point(116, 48)
        Me.tHaslo.Name = "tHaslo"
        Me.tHaslo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tHaslo.Size = New System.Drawing.Size(119, 22)
        Me.tHaslo.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(18, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Hasło:"
        '
        'tID
        '
        Me.tID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.tID.Location = New System.Drawing.Point(116, 15)
        Me.tID.Name = "tID"
        Me.tID.Size = New System.Drawing.Size(132, 22)
        Me.tID.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(18, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Identyfikator:"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.ColumnHeadersHeight = 25
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.stringID, Me.stringPass, Me.Grupa, Me.stringOpis, Me.Konto_systemowe, Me.IdGrupy, Me.Wygasa})
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystroke
        Me.DataGridView1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DataGridView1.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersWidth = 15
        Me.DataGridView1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(526, 372)
        Me.DataGridView1.TabIndex = 0
        '
        'stringID
        '
        Me.stringID.HeaderText = "Identyfikator"
        Me.stringID.Name = "stringID"
        Me.stringID.ReadOnly = True
        Me.stringID.Width = 150
        '
        'stringPass
        '
        Me.stringPass.HeaderText = "Hasło"
        Me.stringPass.Name = "stringPass"
        Me.stringPass.ReadOnly = True
        Me.stringPass.Visible = False
        '
        'Grupa
        '
        Me.Grupa.HeaderText = "Grupa"
        Me.Grupa.Name = "Grupa"
        Me.Grupa.ReadOnly = True
        '
        'stringOpis
        '
        Me.stringOpis.HeaderText = "Opis"
        Me.stringOpis.Name = "stringOpis"
        Me.stringOpis.ReadOnly = True
        Me.stringOpis.Width = 300
        '
        'Konto_systemowe
        '
        Me.Konto_systemowe.HeaderText = "Konto systemowe"
        Me.Konto_systemowe.Name = "Konto_systemowe"
        Me.Konto_systemowe.ReadOnly = True
        Me.Konto_systemowe.Visible = False
        '
        'IdGrupy
        '
        Me.IdGrupy.HeaderText = "IdGrupy"
        Me.IdGrupy.Name = "IdGrupy"
        Me.IdGrupy.ReadOnly = True
        Me.IdGrupy.Visible = False
        '
        'Wygasa
        '
        Me.Wygasa.HeaderText = "Wygasa"
        Me.Wygasa.Name = "Wygasa"
        Me.Wygasa.ReadOnly = True
        Me.Wygasa.Visible = False
        '
        'frmKonfiguracja
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(806, 447)
        Me.Controls.Add(Me.mainPanel)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmKonfiguracja"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Konfiguracja"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.mainPanel.ResumeLayout(False)
        Me.zakladki.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents mainPanel As System.Windows.Forms.Panel
    Friend WithEvents zakladki As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tHaslo2 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents bOK As System.Windows.Forms.Button
    Friend WithEvents tNazwa As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents bAnuluj As System.Windows.Forms.Button
    Friend WithEvents tGrupa As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tHaslo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tID As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents UżytkownicyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DodajToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZmieńToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UsuńToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BtSaveSend As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtSendPass2 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtSendPass1 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtSendID As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents OpcjeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UstawieniaBazyDanychToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UwierzytelnienieWysyłkiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UżytkownicyToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ZamknijToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents LBViewConnectionString As System.Windows.Forms.Label
    Friend WithEvents LBViewDescription As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents BTSaveConnection As System.Windows.Forms.Button
    Friend WithEvents TxtDBName As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TxtSqlPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TxtSqlLogin As System.Windows.Forms.TextBox
    Friend WithEvents RBSql As System.Windows.Forms.RadioButton
    Friend WithEvents RBWindows As System.Windows.Forms.RadioButton
    Friend WithEvents TxtServerName As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents LblDataZmiany As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkWygasa As System.Windows.Forms.CheckBox

    Friend WithEvents stringID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents stringPass As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Grupa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents stringOpis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Konto_systemowe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdGrupy As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Wygasa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TSUserName As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ost_zm_user As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ost_zm_data As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents LblUser As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
End Class
