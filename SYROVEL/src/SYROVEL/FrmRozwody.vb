' Declares the controls of a Windows Forms window and the private state kept alongside them, as
' one part of the partial class FrmRozwody. Each control is held in a Friend WithEvents field, so
' handlers declared with Handles clauses on those fields follow whatever control is assigned to
' them. The constructor calls InitializeComponent before doing anything else. Dispose releases the
' components container before handing over to the base Form. A public event of type
' konf_exitHandler lets outside code be notified when it is raised, and a few private strings and
' a Boolean hold per-window values next to the controls.
Imports DALNORIO.Libs.EvbeRia.DALNORIOWinControls

Namespace SYROVEL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmRozwody
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes each control reachable from any code in the same assembly, not only from this
    ''' form. Because the fields are WithEvents, assigning a different control to one of them
    ''' detaches the Handles-bound handlers from the old control and attaches them to the new one.
    ''' Assigning Nothing leaves those handlers detached. Every field here stays Nothing until
    ''' something assigns it.
    ''' </summary>
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents PanelGlowny As System.Windows.Forms.Panel
    Friend WithEvents Panel_DaneSprawy As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel_InformacjaODzieciach As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel_InformacjaORozwodzie As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel_InformacjaOOsobach As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    ''' <summary>
    ''' panel_usc is declared as a GroupBox despite its panel_ prefix, so code that treats it by
    ''' name as a Panel gets a GroupBox instead; both derive from Control.
    ''' </summary>
    Friend WithEvents panel_usc As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    ''' <summary>
    ''' These are eight separate DataCalendar fields numbered one to eight and declared highest
    ''' first. Declaration order has no effect on behaviour, and nothing here groups them, so code
    ''' that walks them in sequence must name each one itself.
    ''' </summary>
    Friend WithEvents dziecko8 As DALNORIO.Libs.EvbeRia.DataControls.DataCalendar
    Friend WithEvents dziecko7 As DALNORIO.Libs.EvbeRia.DataControls.DataCalendar
    Friend WithEvents dziecko6 As DALNORIO.Libs.EvbeRia.DataControls.DataCalendar
    Friend WithEvents dziecko5 As DALNORIO.Libs.EvbeRia.DataControls.DataCalendar
    Friend WithEvents dziecko4 As DALNORIO.Libs.EvbeRia.DataControls.DataCalendar
    Friend WithEvents dziecko3 As DALNORIO.Libs.EvbeRia.DataControls.DataCalendar
    Friend WithEvents dziecko2 As DALNORIO.Libs.EvbeRia.DataControls.DataCalendar
    Friend WithEvents dziecko1 As DALNORIO.Libs.EvbeRia.DataControls.DataCalendar
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents data_zaw_mal As DALNORIO.Libs.EvbeRia.DataControls.DataCalendar
    Friend WithEvents data_wniesienia_pow As DALNORIO.Libs.EvbeRia.DataControls.DataCalendar
    Friend WithEvents DataCalendar9 As DALNORIO.Libs.EvbeRia.DataControls.DataCalendar
    ''' <summary>
    ''' liczba_dzieci, ali, rok_sprawozd, nr_wydz_sadu, rok_sprawy, nr_sprawy, s3 and rok_akt_usc
    ''' are DataNumTextBox, while pesel_k, pesel_m, sygnatura_sprawy and the usc_ fields are
    ''' DataTextBox. The declared type, not the name, decides which control class handles the input.
    ''' </summary>
    Friend WithEvents liczba_dzieci As DALNORIO.Libs.EvbeRia.DataControls.DataNumTextBox
    Friend WithEvents orzeczenie_mie As System.Windows.Forms.ComboBox
    Friend WithEvents lokal_mie As System.Windows.Forms.ComboBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    ''' <summary>
    ''' The three numbered wladz_rodz boxes, like the three przy boxes below, are independent
    ''' controls, each with its own selection. Nothing in these declarations links one to another.
    ''' </summary>
    Friend WithEvents wladz_rodz3 As System.Windows.Forms.ComboBox
    Friend WithEvents wladz_rodz2 As System.Windows.Forms.ComboBox
    Friend WithEvents wladz_rodz1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents przy3 As System.Windows.Forms.ComboBox
    Friend WithEvents przy2 As System.Windows.Forms.ComboBox
    Friend WithEvents przy1 As System.Windows.Forms.ComboBox
    Friend WithEvents orzecz_pow As System.Windows.Forms.ComboBox
    Friend WithEvents wina As System.Windows.Forms.ComboBox
    Friend WithEvents pow As System.Windows.Forms.ComboBox
    Friend WithEvents ali As DALNORIO.Libs.EvbeRia.DataControls.DataNumTextBox
    Friend WithEvents data_orz_sep As DALNORIO.Libs.EvbeRia.DataControls.DataCalendar
    Friend WithEvents czy_separacja As System.Windows.Forms.ComboBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents porozumienie As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents kto_zlozyl As System.Windows.Forms.ComboBox
    Friend WithEvents zrodlo_k As System.Windows.Forms.ComboBox
    Friend WithEvents status_k As System.Windows.Forms.ComboBox
    Friend WithEvents wyksz_k As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Fields ending in _k and _m form matching sets with the same control type on both sides.
    ''' These are data_ur, wyksz, status and zrodlo here, and kraj, woj, pow, gmi, miejsc, obyw,
    ''' pesel and pes_niedotyczy further down. Changing the type of one member without its partner
    ''' breaks that symmetry.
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
    ''' <summary>
    ''' pow_k and pow_m are distinct from the ComboBox named pow declared earlier; the names differ
    ''' only by suffix, so a search for pow matches all three.
    ''' </summary>
    Friend WithEvents pow_k As System.Windows.Forms.ComboBox
    Friend WithEvents woj_k As System.Windows.Forms.ComboBox
    Friend WithEvents kraj_k As System.Windows.Forms.ComboBox
    Friend WithEvents obyw_m As System.Windows.Forms.ComboBox
    Friend WithEvents miejsc_m As System.Windows.Forms.ComboBox
    Friend WithEvents gmi_m As System.Windows.Forms.ComboBox
    Friend WithEvents pow_m As System.Windows.Forms.ComboBox
    Friend WithEvents woj_m As System.Windows.Forms.ComboBox
    Friend WithEvents kraj_m As System.Windows.Forms.ComboBox
    Friend WithEvents data_uprawo_wyroku As DALNORIO.Libs.EvbeRia.DataControls.DataCalendar
    Friend WithEvents data_wydania_wyroku As DALNORIO.Libs.EvbeRia.DataControls.DataCalendar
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
    ''' With the default AutoCheck, radio buttons that share a parent container uncheck each other.
    ''' So when rd_nowy and rd_poprzedni sit in the same container, at most one of them is checked
    ''' at a time.
    ''' </summary>
    Friend WithEvents rd_nowy As System.Windows.Forms.RadioButton
    Friend WithEvents rd_poprzedni As System.Windows.Forms.RadioButton
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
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
    ''' Each CheckBox's Checked state is independent of the text held in pesel_k and pesel_m;
    ''' nothing in these declarations ties a box to its text field.
    ''' </summary>
    Friend WithEvents pes_niedotyczy_k As System.Windows.Forms.CheckBox
    Friend WithEvents pes_niedotyczy_m As System.Windows.Forms.CheckBox
    Friend WithEvents usc_n1 As DALNORIO.Libs.EvbeRia.DataControls.DataTextBox
    Friend WithEvents usc_n4 As DALNORIO.Libs.EvbeRia.DataControls.DataTextBox
    Friend WithEvents usc_n3 As DALNORIO.Libs.EvbeRia.DataControls.DataTextBox
    Friend WithEvents sygn1 As DALNORIO.Libs.EvbeRia.DataControls.DataTextBox
    Friend WithEvents s3 As DALNORIO.Libs.EvbeRia.DataControls.DataNumTextBox
    Friend WithEvents s2 As DALNORIO.Libs.EvbeRia.DataControls.DataTextBox
    ''' <summary>
    ''' Because saveFormData is WithEvents, a handler can be bound to it with Handles
    ''' saveFormData.Click and keeps working if the button field is reassigned.
    ''' </summary>
    Friend WithEvents saveFormData As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' Handlers must match the signature of konf_exitHandler. In Visual Basic, RaiseEvent on this
    ''' event with no handlers attached does nothing rather than throwing.
    ''' </summary>
    Public Event exitFormStatus As konf_exitHandler
    ''' <summary>
    ''' Unlike the string fields below, this one has no initializer and starts as Nothing, so code
    ''' reading it must allow for that.
    ''' </summary>
    Private _connectionString As String

    ''' <summary>
    ''' These three start as empty strings rather than Nothing, so string members such as Length or
    ''' Trim can be called on them without a Nothing check.
    ''' </summary>
    Private global_rezerwa1 As String = ""
    Private global_rezerwa2 As String = ""
    Private global_rezerwa3 As String = ""
    ''' <summary>
    ''' All five are stored as String and start empty. Any numeric use needs an explicit conversion,
    ''' and CInt on an empty string throws InvalidCastException.
    ''' </summary>
    Private _siedzs As String = ""
    Private _nr_wydz As String = ""
    Private _ozn_wydz As String = ""
    Private _nr_spr As String = ""
    Private _rok_spr As String = ""
    ''' <summary>
    ''' With no initializer, this Boolean is False until something sets it.
    ''' </summary>
    Private _new_record As Boolean

    ''' <summary>
    ''' Keep InitializeComponent as the first step. Code added after it can rely on whatever that
    ''' call sets up, while code placed before it cannot.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes MyBase.Dispose run even if components.Dispose throws, so the base
        ' Form still releases its own resources.
        Try
            ' When disposing is False, the call comes from finalization and managed objects such
            ' as components are left alone. The Nothing check covers a form whose container was
            ' never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base call stays last so that this form's own cleanup finishes before the Form
            ' itself is torn down.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
