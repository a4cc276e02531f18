Namespace SYROVEL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmInfo
    Inherits System.Windows.Forms.Form

    'Formularz przesłania metodę dispose, aby wyczyścić listę składników.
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

    'Wymagane przez Projektanta formularzy systemu Windows
    Private components As System.ComponentModel.IContainer

    'UWAGA: następująca procedura jest wymagana przez Projektanta formularzy systemu Windows
    'Możesz to modyfikować, używając Projektanta formularzy systemu Windows. 
    'Nie należy modyfikować za pomocą edytora kodu.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmInfo))
        Me.PicLogo = New System.Windows.Forms.PictureBox()
        Me.LblLiniaOpisu1 = New System.Windows.Forms.Label()
        Me.LblLiniaOpisu2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PicLogo
        '
        Me.PicLogo.Dock = System.Windows.Forms.DockStyle.Top
        Me.PicLogo.Image = CType(resources.GetObject("PicLogo.Image"), System.Drawing.Image)
        Me.PicLogo.Location = New System.Drawing.Point(0, 0)
        Me.PicLogo.Margin = New System.Windows.Forms.Padding(1)
        Me.PicLogo.Name = "PicLogo"
        Me.PicLogo.Size = New System.Drawing.Size(602, 74)
        Me.PicLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicLogo.TabIndex = 0
        Me.PicLogo.TabStop = False
        '
        'LblLiniaOpisu1
        '
        Me.LblLiniaOpisu1.Dock = System.Windows.Forms.DockStyle.Top
        Me.LblLiniaOpisu1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblLiniaOpisu1.Location = New System.Drawing.Point(0, 74)
        Me.LblLiniaOpisu1.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.LblLiniaOpisu1.Name = "LblLiniaOpisu1"
        Me.LblLiniaOpisu1.Size = New System.Drawing.Size(602, 56)
        Me.LblLiniaOpisu1.TabIndex = 1
        Me.LblLiniaOpisu1.Text = resources.GetString("LblLiniaOpisu1.Text")
        Me.LblLiniaOpisu1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblLiniaOpisu2
        '
        Me.LblLiniaOpisu2.Dock = System.Windows.Forms.DockStyle.Top
        Me.LblLiniaOpisu2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblLiniaOpisu2.Location = New System.Drawing.Point(0, 130)
        Me.LblLiniaOpisu2.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.LblLiniaOpisu2.Name = "LblLiniaOpisu2"
        Me.LblLiniaOpisu2.Size = New System.Drawing.Size(602, 155)
        Me.LblLiniaOpisu2.TabIndex = 2
        Me.LblLiniaOpisu2.Text = "D-R1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Karta statystyczna dotycząca prawomocnego orzeczenia rozwodu" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "D-S" & _
    "1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Karta statystyczna dotycząca prawomocnego: " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1. orzeczenia separacji, " & _
    " 2. zniesienia separacji"
        Me.LblLiniaOpisu2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 285)
        Me.Label1.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(602, 156)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = resources.GetString("Label1.Text")
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 3000
        '
        'FrmInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(602, 436)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LblLiniaOpisu2)
        Me.Controls.Add(Me.LblLiniaOpisu1)
        Me.Controls.Add(Me.PicLogo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmInfo"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Info"
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PicLogo As System.Windows.Forms.PictureBox
    Friend WithEvents LblLiniaOpisu1 As System.Windows.Forms.Label
    Friend WithEvents LblLiniaOpisu2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
End Namespace
