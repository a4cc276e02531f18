<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogowanie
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.id = New System.Windows.Forms.TextBox()
        Me.pass = New System.Windows.Forms.TextBox()
        Me.pam_uzytk = New System.Windows.Forms.CheckBox()
        Me.ok = New System.Windows.Forms.Button()
        Me.anuluj = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(32, 31)
        Me.Label1.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Identyfikator"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(32, 72)
        Me.Label2.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 17)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Hasło"
        '
        'id
        '
        Me.id.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.id.Location = New System.Drawing.Point(141, 29)
        Me.id.Margin = New System.Windows.Forms.Padding(1)
        Me.id.MaxLength = 20
        Me.id.Name = "id"
        Me.id.Size = New System.Drawing.Size(160, 22)
        Me.id.TabIndex = 2
        '
        'pass
        '
        Me.pass.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.pass.Location = New System.Drawing.Point(141, 68)
        Me.pass.Margin = New System.Windows.Forms.Padding(1)
        Me.pass.MaxLength = 15
        Me.pass.Name = "pass"
        Me.pass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.pass.Size = New System.Drawing.Size(92, 22)
        Me.pass.TabIndex = 3
        '
        'pam_uzytk
        '
        Me.pam_uzytk.AutoSize = True
        Me.pam_uzytk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.1!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.pam_uzytk.Location = New System.Drawing.Point(34, 107)
        Me.pam_uzytk.Margin = New System.Windows.Forms.Padding(1)
        Me.pam_uzytk.Name = "pam_uzytk"
        Me.pam_uzytk.Size = New System.Drawing.Size(171, 17)
        Me.pam_uzytk.TabIndex = 4
        Me.pam_uzytk.Text = "Czy zapamiętać użytkownika ?"
        Me.pam_uzytk.UseVisualStyleBackColor = True
        '
        'ok
        '
        Me.ok.Location = New System.Drawing.Point(261, 91)
        Me.ok.Margin = New System.Windows.Forms.Padding(1)
        Me.ok.Name = "ok"
        Me.ok.Size = New System.Drawing.Size(62, 31)
        Me.ok.TabIndex = 5
        Me.ok.Text = "Potwierdź"
        Me.ok.UseVisualStyleBackColor = True
        '
        'anuluj
        '
        Me.anuluj.Location = New System.Drawing.Point(340, 91)
        Me.anuluj.Margin = New System.Windows.Forms.Padding(1)
        Me.anuluj.Name = "anuluj"
        Me.anuluj.Size = New System.Drawing.Size(62, 31)
        Me.anuluj.TabIndex = 6
        Me.anuluj.Text = "Anuluj"
        Me.anuluj.UseVisualStyleBackColor = True
        '
        'frmLogowanie
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(431, 157)
        Me.Controls.Add(Me.anuluj)
        Me.Controls.Add(Me.ok)
        Me.Controls.Add(Me.pam_uzytk)
        Me.Controls.Add(Me.pass)
        Me.Controls.Add(Me.id)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Margin = New System.Windows.Forms.Padding(1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLogowanie"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Logowanie"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents id As System.Windows.Forms.TextBox
    Friend WithEvents pass As System.Windows.Forms.TextBox
    Friend WithEvents pam_uzytk As System.Windows.Forms.CheckBox
    Friend WithEvents ok As System.Windows.Forms.Button
    Friend WithEvents anuluj As System.Windows.Forms.Button

End Class
