<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSady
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
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.TSUserName = New System.Windows.Forms.ToolStripStatusLabel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.k_nr_woj = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.k_nazwa = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.k_symbol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.k_nr_wydz = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.k_ozn_wydz = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.StatusStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.TSUserName})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 315)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(1023, 22)
        Me.StatusStrip1.TabIndex = 0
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
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.DataGridView1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(1)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1023, 315)
        Me.Panel2.TabIndex = 3
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.DataGridView1.ColumnHeadersHeight = 40
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.k_nr_woj, Me.k_nazwa, Me.k_symbol, Me.k_nr_wydz, Me.k_ozn_wydz})
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(1)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.RowHeadersWidth = 40
        Me.DataGridView1.RowTemplate.Height = 30
        Me.DataGridView1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(1023, 315)
        Me.DataGridView1.TabIndex = 0
        '
        'k_nr_woj
        '
        Me.k_nr_woj.HeaderText = "WOJ"
        Me.k_nr_woj.Name = "k_nr_woj"
        Me.k_nr_woj.ReadOnly = True
        Me.k_nr_woj.Width = 70
        '
        'k_nazwa
        '
        Me.k_nazwa.HeaderText = "Nazwa"
        Me.k_nazwa.Name = "k_nazwa"
        Me.k_nazwa.ReadOnly = True
        Me.k_nazwa.Width = 600
        '
        'k_symbol
        '
        Me.k_symbol.HeaderText = "Symbol"
        Me.k_symbol.Name = "k_symbol"
        Me.k_symbol.ReadOnly = True
        '
        'k_nr_wydz
        '
        Me.k_nr_wydz.HeaderText = "Nr Wydziału"
        Me.k_nr_wydz.Name = "k_nr_wydz"
        Me.k_nr_wydz.ReadOnly = True
        '
        'k_ozn_wydz
        '
        Me.k_ozn_wydz.HeaderText = "Ozn. Wydziału"
        Me.k_ozn_wydz.Name = "k_ozn_wydz"
        Me.k_ozn_wydz.ReadOnly = True
        Me.k_ozn_wydz.Width = 140
        '
        'frmSady
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1023, 337)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Margin = New System.Windows.Forms.Padding(1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSady"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Lista sądów"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TSUserName As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents k_nr_woj As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents k_nazwa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents k_symbol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents k_nr_wydz As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents k_ozn_wydz As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
