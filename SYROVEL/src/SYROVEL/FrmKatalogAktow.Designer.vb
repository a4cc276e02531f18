Namespace SYROVEL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmKatalogAktow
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
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.NowyAkt = New System.Windows.Forms.ToolStripButton
        Me.OtworzAkt = New System.Windows.Forms.ToolStripButton
        Me.rodzaj = New System.Windows.Forms.ComboBox
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.k_siedzs = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.k_nr_wydz = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.k_ozn_wydz = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.k_nr_spr = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.k_rok_spr = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStrip1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NowyAkt, Me.OtworzAkt})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(560, 25)
        Me.ToolStrip1.TabIndex = 0
        '
        'NowyAkt
        '
        Me.NowyAkt.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NowyAkt.Name = "NowyAkt"
        Me.NowyAkt.Text = "Nowy akt"
        '
        'OtworzAkt
        '
        Me.OtworzAkt.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.OtworzAkt.Name = "OtworzAkt"
        Me.OtworzAkt.Text = "Otwórz akt"
        '
        'rodzaj
        '
        Me.rodzaj.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.rodzaj.Items.AddRange(New Object() {"D-R1 - rozwody", "D-S1 - separacje"})
        Me.rodzaj.Location = New System.Drawing.Point(12, 32)
        Me.rodzaj.Name = "rodzaj"
        Me.rodzaj.Size = New System.Drawing.Size(200, 21)
        Me.rodzaj.TabIndex = 1
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.k_siedzs, Me.k_nr_wydz, Me.k_ozn_wydz, Me.k_nr_spr, Me.k_rok_spr})
        Me.DataGridView1.Location = New System.Drawing.Point(12, 60)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(536, 260)
        Me.DataGridView1.TabIndex = 2
        '
        'k_siedzs
        '
        Me.k_siedzs.HeaderText = "Sąd"
        Me.k_siedzs.Name = "k_siedzs"
        '
        'k_nr_wydz
        '
        Me.k_nr_wydz.HeaderText = "Nr wydziału"
        Me.k_nr_wydz.Name = "k_nr_wydz"
        '
        'k_ozn_wydz
        '
        Me.k_ozn_wydz.HeaderText = "Oznaczenie wydziału"
        Me.k_ozn_wydz.Name = "k_ozn_wydz"
        '
        'k_nr_spr
        '
        Me.k_nr_spr.HeaderText = "Nr sprawy"
        Me.k_nr_spr.Name = "k_nr_spr"
        '
        'k_rok_spr
        '
        Me.k_rok_spr.HeaderText = "Rok sprawy"
        Me.k_rok_spr.Name = "k_rok_spr"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 330)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(560, 22)
        Me.StatusStrip1.TabIndex = 3
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        '
        'FrmKatalogAktow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 352)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.rodzaj)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "FrmKatalogAktow"
        Me.Text = "Obsługa aktów"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents NowyAkt As System.Windows.Forms.ToolStripButton
    Friend WithEvents OtworzAkt As System.Windows.Forms.ToolStripButton
    Friend WithEvents rodzaj As System.Windows.Forms.ComboBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents k_siedzs As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents k_nr_wydz As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents k_ozn_wydz As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents k_nr_spr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents k_rok_spr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
End Class
End Namespace
