' Declares the designer half of a Windows Forms dialog: the container, the WithEvents control
' fields and the plain properties a caller fills in before using the form. Many controls come in
' matching pairs with suffixes _k and _m that share the same control types. The five Prop*
' properties, NewRecord and ConnectionString only store values in private fields and never touch
' the controls. The constructor calls InitializeComponent, so every control field is set only
' after New has run.
Imports DALNORIO.Libs.EvbeRia
Imports System.Data.SqlClient
Imports DALNORIO.Libs.EvbeRia.DataControls
Namespace SYROVEL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmSeparacje
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base class still tears down the form even if releasing the
        ' component container throws.
        Try
            ' Components are released only on an explicit Dispose call (disposing True). When
            ' called from the finalizer (disposing False), other managed objects may already have
            ' been finalized, so they are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base call frees the window handle and disposes the child controls, so it must
            ' run on every path.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers bind to these controls with Handles clauses. Each field is Nothing
    ''' until InitializeComponent assigns it, so a handler that runs earlier would throw
    ''' NullReferenceException.
    ''' </summary>
    Friend WithEvents porozumienie As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents kto_zlozyl As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The _k fields here and the _m fields below form parallel sets with identical control types:
    ''' zrodlo, status, wyksz, data_ur, obyw, miejsc, gmi, pow, woj, kraj, pesel and pes_niedotyczy.
    ''' A change to one set needs the same change in the other to keep them aligned.
    ''' </summary>
    Friend WithEvents zrodlo_k As System.Windows.Forms.ComboBox
    Friend WithEvents status_k As System.Windows.Forms.ComboBox
    Friend WithEvents wyksz_k As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' DataCalendar, DataNumTextBox and DataTextBox are controls from the
    ''' DALNORIO.Libs.EvbeRia.DataControls library, not standard Windows Forms controls.
    ''' </summary>
    Friend WithEvents data_ur_k As DALNORIO.Libs.EvbeRia.DataControls.DataCalendar
    Friend WithEvents zrodlo_m As System.Windows.Forms.ComboBox
    Friend WithEvents status_m As System.Windows.Forms.ComboBox
    Friend WithEvents wyksz_m As System.Windows.Forms.ComboBox
    Friend WithEvents data_ur_m As DALNORIO.Libs.EvbeRia.DataControls.DataCalendar
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents kwartal_sprawozd As System.Windows.Forms.ComboBox
    Friend WithEvents rok_sprawozd As DALNORIO.Libs.EvbeRia.DataControls.DataNumTextBox
    Friend WithEvents nr_wydz_sadu As DALNORIO.Libs.EvbeRia.DataControls.DataNumTextBox
    Friend WithEvents ozn_wyd_sadu As System.Windows.Forms.ComboBox
    Friend WithEvents rok_sprawy As DALNORIO.Libs.EvbeRia.DataControls.DataNumTextBox
    Friend WithEvents nr_sprawy As DALNORIO.Libs.EvbeRia.DataControls.DataNumTextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents nazwa_wojew As DALNORIO.Libs.EvbeRia.DataControls.DataTextBox
    Friend WithEvents sygnatura_sprawy As DALNORIO.Libs.EvbeRia.DataControls.DataTextBox
    Friend WithEvents dopisz As System.Windows.Forms.Button
    Friend WithEvents obyw_k As System.Windows.Forms.ComboBox
    Friend WithEvents miejsc_k As System.Windows.Forms.ComboBox
    Friend WithEvents gmi_k As System.Windows.Forms.ComboBox
    Friend WithEvents pow_k As System.Windows.Forms.ComboBox
    Friend WithEvents woj_k As System.Windows.Forms.ComboBox
    Friend WithEvents kraj_k As System.Windows.Forms.ComboBox
    Friend WithEvents obyw_m As System.Windows.Forms.ComboBox
    Friend WithEvents miejsc_m As System.Windows.Forms.ComboBox
    Friend WithEvents gmi_m As System.Windows.Forms.ComboBox
    Friend WithEvents pow_m As System.Windows.Forms.ComboBox
    Friend WithEvents woj_m As System.Windows.Forms.ComboBox
    Friend WithEvents kraj_m As System.Windows.Forms.ComboBox
    Friend WithEvents data_wydania_wyroku As DALNORIO.Libs.EvbeRia.DataControls.DataCalendar
    ''' <summary>
    ''' panel_nowy and panel_stary are separate containers that can each hold their own group of
    ''' input controls.
    ''' </summary>
    Friend WithEvents panel_nowy As System.Windows.Forms.Panel
    Friend WithEvents num_akt_usc_busc As DALNORIO.Libs.EvbeRia.DataControls.DataTextBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents panel_stary As System.Windows.Forms.Panel
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents num_akt_usc As DALNORIO.Libs.EvbeRia.DataControls.DataTextBox
    Friend WithEvents woj_usc As System.Windows.Forms.ComboBox
    Friend WithEvents rok_akt_usc As DALNORIO.Libs.EvbeRia.DataControls.DataNumTextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents miejsc_usc As System.Windows.Forms.ComboBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents panel_rd_usc As System.Windows.Forms.Panel
    ''' <summary>
    ''' rd_nowy and rd_poprzedni share the container panel_rd_usc. Windows Forms makes radio buttons
    ''' in one container mutually exclusive, so checking one clears the other.
    ''' </summary>
    Friend WithEvents rd_nowy As System.Windows.Forms.RadioButton
    Friend WithEvents rd_poprzedni As System.Windows.Forms.RadioButton
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents pesel_k As DALNORIO.Libs.EvbeRia.DataControls.DataTextBox
    Friend WithEvents pesel_m As DALNORIO.Libs.EvbeRia.DataControls.DataTextBox
    Friend WithEvents DataTextBox2 As DALNORIO.Libs.EvbeRia.DataControls.DataTextBox
    Friend WithEvents DataTextBox1 As DALNORIO.Libs.EvbeRia.DataControls.DataTextBox
    Friend WithEvents usc_s1 As DALNORIO.Libs.EvbeRia.DataControls.DataTextBox
    Friend WithEvents usc_n2 As DALNORIO.Libs.EvbeRia.DataControls.DataTextBox
    ''' <summary>
    ''' These check boxes sit beside pesel_k and pesel_m as one more pair in the _k/_m pattern.
    ''' </summary>
    Friend WithEvents pes_niedotyczy_k As System.Windows.Forms.CheckBox
    Friend WithEvents pes_niedotyczy_m As System.Windows.Forms.CheckBox
    Friend WithEvents usc_n1 As DALNORIO.Libs.EvbeRia.DataControls.DataTextBox
    Friend WithEvents usc_n4 As DALNORIO.Libs.EvbeRia.DataControls.DataTextBox
    Friend WithEvents usc_n3 As DALNORIO.Libs.EvbeRia.DataControls.DataTextBox
    Friend WithEvents sygn1 As DALNORIO.Libs.EvbeRia.DataControls.DataTextBox
    Friend WithEvents s3 As DALNORIO.Libs.EvbeRia.DataControls.DataNumTextBox
    Friend WithEvents s2 As DALNORIO.Libs.EvbeRia.DataControls.DataTextBox
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents panel_dzial As Panel
    Friend WithEvents dzial As ComboBox
    Friend WithEvents Label14 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents wina As ComboBox
    Friend WithEvents Label17 As Label

    ''' <summary>
    ''' Callers subscribe to exitFormStatus. Its arguments are fixed by the konf_exitHandler
    ''' delegate type.
    ''' </summary>
    Public Event exitFormStatus As konf_exitHandler
    ''' <summary>
    ''' Holds whatever ConnectionString is given, without checks; it stays Nothing until set.
    ''' </summary>
    Private _connectionString As String
    ''' <summary>
    ''' At class level, Dim means Private. These three fields start as empty strings instead of
    ''' Nothing.
    ''' </summary>
    Dim global_rezerwa1 As String = ""
    Dim global_rezerwa2 As String = ""
    Dim global_rezerwa3 As String = ""
    ''' <summary>
    ''' Backing fields for the five Prop* properties. Each starts as an empty string, so reading one
    ''' before it is set returns "" rather than Nothing.
    ''' </summary>
    Dim _siedzs As String = ""
    Dim _nr_wydz As String = ""
    Dim _ozn_wydz As String = ""
    Dim _nr_spr As String = ""
    Dim _rok_spr As String = ""
    ''' <summary>
    ''' A Boolean field defaults to False, so NewRecord reads False unless a caller sets it.
    ''' </summary>
    Dim _new_record As Boolean
    ''' <summary>
    ''' Like the other Prop* properties, this is a plain pass-through with no validation. Setting it
    ''' does not refresh any control, so values shown on screen must be copied over separately.
    ''' </summary>
    Public Property PropSiedzs() As String
        Get
            Return _siedzs
        End Get
        Set(value As String)
            _siedzs = value
        End Set
    End Property
    Public Property PropNr_wydz() As String
        Get
            Return _nr_wydz
        End Get
        Set(value As String)
            _nr_wydz = value
        End Set
    End Property
    Public Property PropOzn_wydz() As String
        Get
            Return _ozn_wydz
        End Get
        Set(value As String)
            _ozn_wydz = value
        End Set
    End Property
    Public Property PropNr_spr() As String
        Get
            Return _nr_spr
        End Get
        Set(value As String)
            _nr_spr = value
        End Set
    End Property
    Public Property PropRok_spr() As String
        Get
            Return _rok_spr
        End Get
        Set(value As String)
            _rok_spr = value
        End Set
    End Property
    ''' <summary>
    ''' Exposes _new_record directly. Nothing in this class changes it except this setter.
    ''' </summary>
    Public Property NewRecord() As Boolean
        Get
            Return _new_record
        End Get
        Set(value As Boolean)
            _new_record = value
        End Set
    End Property
    ''' <summary>
    ''' Stores the string unchanged. Any connection built from it (System.Data.SqlClient is
    ''' imported) sees exactly what the caller set.
    ''' </summary>
    Public Property ConnectionString() As String
        Get
            Return _connectionString
        End Get
        Set(value As String)
            _connectionString = value
        End Set
    End Property

    ''' <summary>
    ''' InitializeComponent must run before any control field is used. The property setters only
    ''' write private fields, so a caller can set them any time after construction.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
End Namespace
