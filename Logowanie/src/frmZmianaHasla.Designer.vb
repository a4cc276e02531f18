<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmZmianaHasla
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.anuluj2 = New System.Windows.Forms.Button()
        Me.zapisz = New System.Windows.Forms.Button()
        Me.haslo2 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.haslo1 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.anuluj2)
        Me.Panel1.Controls.Add(Me.zapisz)
        Me.Panel1.Controls.Add(Me.haslo2)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.haslo1)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(268, 156)
        Me.Panel1.TabIndex = 8
        '
        'anuluj2
        '
        Me.anuluj2.Location = New System.Drawing.Point(138, 106)
        Me.anuluj2.Margin = New System.Windows.Forms.Padding(1)
        Me.anuluj2.Name = "anuluj2"
        Me.anuluj2.Size = New System.Drawing.Size(62, 31)
        Me.anuluj2.TabIndex = 10
        Me.anuluj2.Text = "Anuluj"
        Me.anuluj2.UseVisualStyleBackColor = True
        '
        'zapisz
        '
        Me.zapisz.Location = New System.Drawing.Point(59, 106)
        Me.zapisz.Margin = New System.Windows.Forms.Padding(1)
        Me.zapisz.Name = "zapisz"
        Me.zapisz.Size = New System.Drawing.Size(62, 31)
        Me.zapisz.TabIndex = 9
        Me.zapisz.Text = "Potwierdź"
        Me.zapisz.UseVisualStyleBackColor = True
        '
        'haslo2
        '
        Me.haslo2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.900001!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.haslo2.Location = New System.Drawing.Point(128, 59)
        Me.haslo2.Margin = New System.Windows.Forms.Padding(1)
        Me.haslo2.MaxLength = 15
        Me.haslo2.Name = "haslo2"
        Me.haslo2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.haslo2.Size = New System.Drawing.Size(108, 22)
        Me.haslo2.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.900001!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.Location = New System.Drawing.Point(19, 63)
        Me.Label4.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 17)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Powtórz hasło"
        '
        'haslo1
        '
        Me.haslo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.900001!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.haslo1.Location = New System.Drawing.Point(128, 22)
        Me.haslo1.Margin = New System.Windows.Forms.Padding(1)
        Me.haslo1.MaxLength = 15
        Me.haslo1.Name = "haslo1"
        Me.haslo1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.haslo1.Size = New System.Drawing.Size(108, 22)
        Me.haslo1.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.900001!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.Location = New System.Drawing.Point(19, 26)
        Me.Label3.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 17)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Podaj hasło"
        '
        'frmZmianaHasla
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(268, 156)
        Me.Controls.Add(Me.Panel1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmZmianaHasla"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Zmiana hasła"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents anuluj2 As System.Windows.Forms.Button
    Friend WithEvents zapisz As System.Windows.Forms.Button
    Friend WithEvents haslo2 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents haslo1 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
