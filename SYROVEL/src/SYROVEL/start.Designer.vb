Namespace SYROVEL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class start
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(start))
        Me.status = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSUser = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSGroup = New System.Windows.Forms.ToolStripStatusLabel()
        Me.usergroupNumber = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ifCourtChoose = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.MenuProgram = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuUstawienie = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuWyborSadu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.WyjścieToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuDokument = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuObslugaDokumentow = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuWysylka = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuSprawdzPolaczenie = New System.Windows.Forms.ToolStripMenuItem()
        Me.court_description_panel = New System.Windows.Forms.Panel()
        Me.LblSymbol = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LblOznaczenieWydzialu = New System.Windows.Forms.Label()
        Me.LblNumerWydzialu = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.status.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.court_description_panel.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'status
        '
        Me.status.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.TSUser, Me.ToolStripStatusLabel2, Me.TSGroup, Me.usergroupNumber, Me.ifCourtChoose})
        Me.status.Location = New System.Drawing.Point(0, 329)
        Me.status.Name = "status"
        Me.status.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.status.Size = New System.Drawing.Size(698, 22)
        Me.status.TabIndex = 1
        Me.status.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(71, 17)
        Me.ToolStripStatusLabel1.Text = "Użytkownik:"
        '
        'TSUser
        '
        Me.TSUser.Name = "TSUser"
        Me.TSUser.Size = New System.Drawing.Size(0, 17)
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(42, 17)
        Me.ToolStripStatusLabel2.Text = "Grupa:"
        '
        'TSGroup
        '
        Me.TSGroup.Name = "TSGroup"
        Me.TSGroup.Size = New System.Drawing.Size(0, 17)
        '
        'usergroupNumber
        '
        Me.usergroupNumber.Name = "usergroupNumber"
        Me.usergroupNumber.Size = New System.Drawing.Size(0, 17)
        Me.usergroupNumber.Visible = False
        '
        'ifCourtChoose
        '
        Me.ifCourtChoose.Name = "ifCourtChoose"
        Me.ifCourtChoose.Size = New System.Drawing.Size(0, 17)
        Me.ifCourtChoose.Visible = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuProgram, Me.MenuDokument})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(2, 1, 0, 1)
        Me.MenuStrip1.Size = New System.Drawing.Size(698, 24)
        Me.MenuStrip1.TabIndex = 2
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'MenuProgram
        '
        Me.MenuProgram.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuUstawienie, Me.MenuWyborSadu, Me.ToolStripMenuItem1, Me.WyjścieToolStripMenuItem})
        Me.MenuProgram.Name = "MenuProgram"
        Me.MenuProgram.Size = New System.Drawing.Size(65, 22)
        Me.MenuProgram.Text = "Program"
        '
        'MenuUstawienie
        '
        Me.MenuUstawienie.Name = "MenuUstawienie"
        Me.MenuUstawienie.Size = New System.Drawing.Size(137, 22)
        Me.MenuUstawienie.Text = "Ustawienia"
        '
        'MenuWyborSadu
        '
        Me.MenuWyborSadu.Name = "MenuWyborSadu"
        Me.MenuWyborSadu.Size = New System.Drawing.Size(137, 22)
        Me.MenuWyborSadu.Text = "Wybór sądu"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(134, 6)
        '
        'WyjścieToolStripMenuItem
        '
        Me.WyjścieToolStripMenuItem.Name = "WyjścieToolStripMenuItem"
        Me.WyjścieToolStripMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.WyjścieToolStripMenuItem.Text = "Wyjście"
        '
        'MenuDokument
        '
        Me.MenuDokument.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuObslugaDokumentow, Me.MenuWysylka, Me.ToolStripSeparator2, Me.MenuSprawdzPolaczenie})
        Me.MenuDokument.Name = "MenuDokument"
        Me.MenuDokument.Size = New System.Drawing.Size(75, 22)
        Me.MenuDokument.Text = "Dokument"
        '
        'MenuObslugaDokumentow
        '
        Me.MenuObslugaDokumentow.Name = "MenuObslugaDokumentow"
        Me.MenuObslugaDokumentow.Size = New System.Drawing.Size(210, 22)
        Me.MenuObslugaDokumentow.Text = "Obsługa aktów"
        '
        'MenuWysylka
        '
        Me.MenuWysylka.Name = "MenuWysylka"
        Me.MenuWysylka.Size = New System.Drawing.Size(210, 22)
        Me.MenuWysylka.Text = "Wysyłka"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(207, 6)
        '
        'MenuSprawdzPolaczenie
        '
        Me.MenuSprawdzPolaczenie.Name = "MenuSprawdzPolaczenie"
        Me.MenuSprawdzPolaczenie.Size = New System.Drawing.Size(210, 22)
        Me.MenuSprawdzPolaczenie.Text = "Sprawdź połączenie z GUS"
        '
        'court_description_panel
        '
        Me.court_description_panel.Controls.Add(Me.LblSymbol)
        Me.court_description_panel.Controls.Add(Me.Label4)
        Me.court_description_panel.Controls.Add(Me.LblOznaczenieWydzialu)
        Me.court_description_panel.Controls.Add(Me.LblNumerWydzialu)
        Me.court_description_panel.Controls.Add(Me.Panel1)
        Me.court_description_panel.Controls.Add(Me.Label3)
        Me.court_description_panel.Controls.Add(Me.Label2)
        Me.court_description_panel.Location = New System.Drawing.Point(416, 215)
        Me.court_description_panel.Name = "court_description_panel"
        Me.court_description_panel.Size = New System.Drawing.Size(209, 101)
        Me.court_description_panel.TabIndex = 4
        '
        'LblSymbol
        '
        Me.LblSymbol.AutoSize = True
        Me.LblSymbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblSymbol.Location = New System.Drawing.Point(119, 34)
        Me.LblSymbol.Name = "LblSymbol"
        Me.LblSymbol.Size = New System.Drawing.Size(84, 15)
        Me.LblSymbol.TabIndex = 7
        Me.LblSymbol.Text = "brak danych"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(5, 36)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(44, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Symbol:"
        '
        'LblOznaczenieWydzialu
        '
        Me.LblOznaczenieWydzialu.AutoSize = True
        Me.LblOznaczenieWydzialu.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblOznaczenieWydzialu.Location = New System.Drawing.Point(119, 77)
        Me.LblOznaczenieWydzialu.Name = "LblOznaczenieWydzialu"
        Me.LblOznaczenieWydzialu.Size = New System.Drawing.Size(84, 15)
        Me.LblOznaczenieWydzialu.TabIndex = 5
        Me.LblOznaczenieWydzialu.Text = "brak danych"
        '
        'LblNumerWydzialu
        '
        Me.LblNumerWydzialu.AutoSize = True
        Me.LblNumerWydzialu.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblNumerWydzialu.Location = New System.Drawing.Point(119, 55)
        Me.LblNumerWydzialu.Name = "LblNumerWydzialu"
        Me.LblNumerWydzialu.Size = New System.Drawing.Size(84, 15)
        Me.LblNumerWydzialu.TabIndex = 4
        Me.LblNumerWydzialu.Text = "brak danych"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Info
        Me.Panel1.Controls.Add(Me.CheckBox1)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(209, 27)
        Me.Panel1.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Wybrano sąd:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(5, 79)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(108, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Oznaczenie wydziału"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(5, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Numer wydziału:"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(188, 7)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox1.TabIndex = 1
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'start
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(698, 351)
        Me.Controls.Add(Me.status)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.court_description_panel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(1, 1, 1, 1)
        Me.Name = "start"
        Me.Text = "SyroVel"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.status.ResumeLayout(False)
        Me.status.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.court_description_panel.ResumeLayout(False)
        Me.court_description_panel.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents status As System.Windows.Forms.StatusStrip
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents MenuProgram As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuUstawienie As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSUser As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TSGroup As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents MenuWyborSadu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents WyjścieToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuDokument As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuObslugaDokumentow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuWysylka As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents court_description_panel As System.Windows.Forms.Panel
    Friend WithEvents LblOznaczenieWydzialu As System.Windows.Forms.Label
    Friend WithEvents LblNumerWydzialu As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblSymbol As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents usergroupNumber As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ifCourtChoose As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents MenuSprawdzPolaczenie As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox

End Class
End Namespace
