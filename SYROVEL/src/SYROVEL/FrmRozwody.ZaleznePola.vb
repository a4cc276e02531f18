' Keeps the dependent fields of the form consistent whenever a driving field changes. The child
' count enables the matching number of child fields and reloads the first parental-authority
' combo. That combo's choice then fills the second, and the second fills the third, so the three
' form a chain in which each level's options come from the level above and the count. Options come
' from the usc_kody table by group code (901, 902, 903) through laduj_do_combo, which every
' handler calls with the shared _connectionString. The separation, dwelling, registration-status,
' address and registry-office handlers each apply one mapping or hand their combos to a helper.
Option Explicit On

Imports System.Windows.Forms

Namespace SYROVEL
Partial Public Class FrmRozwody
    Inherits System.Windows.Forms.Form

    'Zmiana ilości dzieci
    Private Sub liczba_dzieci_TextChanged(sender As Object, e As EventArgs) Handles liczba_dzieci.TextChanged
        ' Runs only when the count box has text and a non-negative value. The body has two stages:
        ' the first switches the three case-level fields by zero versus non-zero, the second fits
        ' the child fields and wladz_rodz1 to the exact count. For example, a count of 3 enables
        ' dziecko1 to dziecko3, sets dziecko4 to dziecko8 to DBNull, and reloads wladz_rodz1 with
        ' codes 1 to 6.
        If liczba_dzieci.Text.Length > 0 And liczba_dzieci.Value >= 0 Then
            ' With no children, porozumienie, ali and kto_zlozyl are disabled and reset to an
            ' empty selection or 0. Any positive count only re-enables them and keeps whatever
            ' they already hold.
            Select Case liczba_dzieci.Value
                Case 0
                    porozumienie.Enabled = False
                    porozumienie.SelectedValue = ""
                    ali.Enabled = False
                    ali.Value = 0
                    kto_zlozyl.Enabled = False
                    kto_zlozyl.SelectedValue = ""
                Case Else
                    porozumienie.Enabled = True
                    ali.Enabled = True
                    kto_zlozyl.Enabled = True
            End Select

            ' On every change of the count, wladz_rodz2 and wladz_rodz3 are reset to the single
            ' code '0' and disabled. They open again only through the wladz_rodz1 and wladz_rodz2
            ' handlers below, once the user makes a new first choice. DataSource is cleared before
            ' Items.Clear because WinForms does not allow clearing the items of a bound combo.
            wladz_rodz2.DataSource = Nothing
            wladz_rodz2.Items.Clear()
            wladz_rodz2.Enabled = False
            laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=901 and kod_nume in ('0')", wladz_rodz2, False)
            wladz_rodz2.SelectedValue = "0"

            wladz_rodz3.DataSource = Nothing
            wladz_rodz3.Items.Clear()
            wladz_rodz3.Enabled = False
            laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=901 and kod_nume in ('0')", wladz_rodz3, False)
            wladz_rodz3.SelectedValue = "0"

            ' Enables exactly the first N of the eight child fields and sets every field above N
            ' to DBNull, so a lowered count cannot leave stale entries behind. The fields up to N
            ' keep their values.
            Select Case liczba_dzieci.Value
                Case 0
                    dziecko1.Enabled = False
                    dziecko2.Enabled = False
                    dziecko3.Enabled = False
                    dziecko4.Enabled = False
                    dziecko5.Enabled = False
                    dziecko6.Enabled = False
                    dziecko7.Enabled = False
                    dziecko8.Enabled = False
                    dziecko1.Value = DBNull.Value
                    dziecko2.Value = DBNull.Value
                    dziecko3.Value = DBNull.Value
                    dziecko4.Value = DBNull.Value
                    dziecko5.Value = DBNull.Value
                    dziecko6.Value = DBNull.Value
                    dziecko7.Value = DBNull.Value
                    dziecko8.Value = DBNull.Value
                    ' With zero children the first authority combo is also locked to the single
                    ' code '0', matching the locked second and third levels set just above.
                    wladz_rodz1.DataSource = Nothing
                    wladz_rodz1.Items.Clear()
                    wladz_rodz1.Enabled = False
                    laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=901 and kod_nume in ('0')", wladz_rodz1, False)
                    wladz_rodz1.SelectedValue = "0"

                Case 1
                    dziecko1.Enabled = True
                    dziecko2.Enabled = False
                    dziecko3.Enabled = False
                    dziecko4.Enabled = False
                    dziecko5.Enabled = False
                    dziecko6.Enabled = False
                    dziecko7.Enabled = False
                    dziecko8.Enabled = False
                    dziecko2.Value = DBNull.Value
                    dziecko3.Value = DBNull.Value
                    dziecko4.Value = DBNull.Value
                    dziecko5.Value = DBNull.Value
                    dziecko6.Value = DBNull.Value
                    dziecko7.Value = DBNull.Value
                    dziecko8.Value = DBNull.Value
                    wladz_rodz1.DataSource = Nothing
                    wladz_rodz1.Items.Clear()
                    wladz_rodz1.Enabled = False
                    ' For a single child, code 4 is left out of the offer (codes 1, 2, 3, 5, 6).
                    ' Every count of two or more offers codes 1 to 6. The combo stays disabled
                    ' while it reloads and is enabled only after the new list is in place.
                    laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=901 and kod_nume in ('1','2','3','5','6')", wladz_rodz1)
                    ' An empty SelectedValue leaves the combo with no choice, so the user must
                    ' pick one. Until they do, the wladz_rodz1 handler sees "" and keeps
                    ' wladz_rodz2 locked to '0'.
                    wladz_rodz1.SelectedValue = ""
                    wladz_rodz1.Enabled = True

                Case 2
                    dziecko1.Enabled = True
                    dziecko2.Enabled = True
                    dziecko3.Enabled = False
                    dziecko4.Enabled = False
                    dziecko5.Enabled = False
                    dziecko6.Enabled = False
                    dziecko7.Enabled = False
                    dziecko8.Enabled = False
                    dziecko3.Value = DBNull.Value
                    dziecko4.Value = DBNull.Value
                    dziecko5.Value = DBNull.Value
                    dziecko6.Value = DBNull.Value
                    dziecko7.Value = DBNull.Value
                    dziecko8.Value = DBNull.Value
                    wladz_rodz1.DataSource = Nothing
                    wladz_rodz1.Items.Clear()
                    wladz_rodz1.Enabled = False
                    laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=901 and kod_nume in ('1','2','3','4','5','6')", wladz_rodz1)
                    wladz_rodz1.SelectedValue = ""
                    wladz_rodz1.Enabled = True

                Case 3
                    dziecko1.Enabled = True
                    dziecko2.Enabled = True
                    dziecko3.Enabled = True
                    dziecko4.Enabled = False
                    dziecko5.Enabled = False
                    dziecko6.Enabled = False
                    dziecko7.Enabled = False
                    dziecko8.Enabled = False
                    dziecko4.Value = DBNull.Value
                    dziecko5.Value = DBNull.Value
                    dziecko6.Value = DBNull.Value
                    dziecko7.Value = DBNull.Value
                    dziecko8.Value = DBNull.Value
                    wladz_rodz1.DataSource = Nothing
                    wladz_rodz1.Items.Clear()
                    wladz_rodz1.Enabled = False
                    laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=901 and kod_nume in ('1','2','3','4','5','6')", wladz_rodz1)
                    wladz_rodz1.SelectedValue = ""
                    wladz_rodz1.Enabled = True

                Case 4
                    dziecko1.Enabled = True
                    dziecko2.Enabled = True
                    dziecko3.Enabled = True
                    dziecko4.Enabled = True
                    dziecko5.Enabled = False
                    dziecko6.Enabled = False
                    dziecko7.Enabled = False
                    dziecko8.Enabled = False
                    dziecko5.Value = DBNull.Value
                    dziecko6.Value = DBNull.Value
                    dziecko7.Value = DBNull.Value
                    dziecko8.Value = DBNull.Value
                    wladz_rodz1.DataSource = Nothing
                    wladz_rodz1.Items.Clear()
                    wladz_rodz1.Enabled = False
                    laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=901 and kod_nume in ('1','2','3','4','5','6')", wladz_rodz1)
                    wladz_rodz1.SelectedValue = ""
                    wladz_rodz1.Enabled = True

                Case 5
                    dziecko1.Enabled = True
                    dziecko2.Enabled = True
                    dziecko3.Enabled = True
                    dziecko4.Enabled = True
                    dziecko5.Enabled = True
                    dziecko6.Enabled = False
                    dziecko7.Enabled = False
                    dziecko8.Enabled = False
                    dziecko6.Value = DBNull.Value
                    dziecko7.Value = DBNull.Value
                    dziecko8.Value = DBNull.Value
                    wladz_rodz1.DataSource = Nothing
                    wladz_rodz1.Items.Clear()
                    wladz_rodz1.Enabled = False
                    laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=901 and kod_nume in ('1','2','3','4','5','6')", wladz_rodz1)
                    wladz_rodz1.SelectedValue = ""
                    wladz_rodz1.Enabled = True

                Case 6
                    dziecko1.Enabled = True
                    dziecko2.Enabled = True
                    dziecko3.Enabled = True
                    dziecko4.Enabled = True
                    dziecko5.Enabled = True
                    dziecko6.Enabled = True
                    dziecko7.Enabled = False
                    dziecko8.Enabled = False
                    dziecko7.Value = DBNull.Value
                    dziecko8.Value = DBNull.Value
                    wladz_rodz1.DataSource = Nothing
                    wladz_rodz1.Items.Clear()
                    wladz_rodz1.Enabled = False
                    laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=901 and kod_nume in ('1','2','3','4','5','6')", wladz_rodz1)
                    wladz_rodz1.SelectedValue = ""
                    wladz_rodz1.Enabled = True

                Case 7
                    dziecko1.Enabled = True
                    dziecko2.Enabled = True
                    dziecko3.Enabled = True
                    dziecko4.Enabled = True
                    dziecko5.Enabled = True
                    dziecko6.Enabled = True
                    dziecko7.Enabled = True
                    dziecko8.Enabled = False
                    dziecko8.Value = DBNull.Value
                    wladz_rodz1.DataSource = Nothing
                    wladz_rodz1.Items.Clear()
                    wladz_rodz1.Enabled = False
                    laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=901 and kod_nume in ('1','2','3','4','5','6')", wladz_rodz1)
                    wladz_rodz1.SelectedValue = ""
                    wladz_rodz1.Enabled = True

                Case 8
                    dziecko1.Enabled = True
                    dziecko2.Enabled = True
                    dziecko3.Enabled = True
                    dziecko4.Enabled = True
                    dziecko5.Enabled = True
                    dziecko6.Enabled = True
                    dziecko7.Enabled = True
                    dziecko8.Enabled = True
                    wladz_rodz1.DataSource = Nothing
                    wladz_rodz1.Items.Clear()
                    wladz_rodz1.Enabled = False
                    laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=901 and kod_nume in ('1','2','3','4','5','6')", wladz_rodz1)
                    wladz_rodz1.SelectedValue = ""
                    wladz_rodz1.Enabled = True

                ' Counts above eight are treated like eight: all eight child fields are enabled
                ' and nothing is cleared, because there are only eight child fields.
                Case Else
                    dziecko1.Enabled = True
                    dziecko2.Enabled = True
                    dziecko3.Enabled = True
                    dziecko4.Enabled = True
                    dziecko5.Enabled = True
                    dziecko6.Enabled = True
                    dziecko7.Enabled = True
                    dziecko8.Enabled = True
                    wladz_rodz1.DataSource = Nothing
                    wladz_rodz1.Items.Clear()
                    wladz_rodz1.Enabled = False
                    laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=901 and kod_nume in ('1','2','3','4','5','6')", wladz_rodz1)
                    wladz_rodz1.SelectedValue = ""
                    wladz_rodz1.Enabled = True
            End Select
        End If
    End Sub

    'Władza rodzina nad małoletnimi - indeks 1
    Private Sub wladz_rodz1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles wladz_rodz1.SelectedIndexChanged
        ' Builds the second authority level from both the child count and the first choice. With
        ' zero or one child there is no second child to decide for, so wladz_rodz2 is locked to
        ' '0' whatever wladz_rodz1 holds.
        If liczba_dzieci.Text.Length > 0 And liczba_dzieci.Value >= 0 Then
            Select Case liczba_dzieci.Value
                Case 0, 1
                    wladz_rodz2.DataSource = Nothing
                    wladz_rodz2.Items.Clear()
                    wladz_rodz2.Enabled = False
                    laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=901 and kod_nume in ('0')", wladz_rodz2, False)
                    wladz_rodz2.SelectedValue = "0"

                Case 2

                    ' The empty-string case is listed first because the later cases compare the
                    ' string against numbers, which converts it to a number. For two children:
                    ' codes 1 to 3 open wladz_rodz2 with 5, 6 and 0; code 5 opens it with 6 and 0;
                    ' codes 4 and 6 lock it to '0'.
                    Select Case CStr(wladz_rodz1.SelectedValue)
                        Case ""
                            wladz_rodz2.DataSource = Nothing
                            wladz_rodz2.Items.Clear()
                            wladz_rodz2.Enabled = False
                            laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=901 and kod_nume in ('0')", wladz_rodz2, False)
                            wladz_rodz2.SelectedValue = "0"
                        Case 1, 2, 3
                            wladz_rodz2.DataSource = Nothing
                            wladz_rodz2.Items.Clear()
                            wladz_rodz2.Enabled = False
                            laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=901 and kod_nume in ('5','6','0')", wladz_rodz2)
                            wladz_rodz2.Enabled = True
                        ' Here the combo is reloaded with only '0' and left disabled, but
                        ' SelectedValue is not set, unlike the empty and code 6 branches.
                        Case 4
                            wladz_rodz2.DataSource = Nothing
                            wladz_rodz2.Items.Clear()
                            wladz_rodz2.Enabled = False
                            laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=901 and kod_nume in ('0')", wladz_rodz2, False)
                        Case 5
                            wladz_rodz2.DataSource = Nothing
                            wladz_rodz2.Items.Clear()
                            wladz_rodz2.Enabled = False
                            laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=901 and kod_nume in ('6','0')", wladz_rodz2)
                            wladz_rodz2.Enabled = True
                        Case 6
                            wladz_rodz2.DataSource = Nothing
                            wladz_rodz2.Items.Clear()
                            wladz_rodz2.Enabled = False
                            laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=901 and kod_nume in ('0')", wladz_rodz2, False)
                            wladz_rodz2.SelectedValue = "0"
                    End Select

                Case Else
                    ' For three or more children, code 4 joins codes 1 to 3 in offering 5, 6 and
                    ' 0. For example, with 3 children and a first choice of 5, wladz_rodz2 offers
                    ' 6 or 0 with no preselection. A choice of 6 locks it to '0'.
                    Select Case CStr(wladz_rodz1.SelectedValue)
                        Case ""
                            wladz_rodz2.DataSource = Nothing
                            wladz_rodz2.Items.Clear()
                            wladz_rodz2.Enabled = False
                            laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=901 and kod_nume in ('0')", wladz_rodz2, False)
                            wladz_rodz2.SelectedValue = "0"

                        Case 1, 2, 3, 4
                            wladz_rodz2.DataSource = Nothing
                            wladz_rodz2.Items.Clear()
                            wladz_rodz2.Enabled = False
                            laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=901 and kod_nume in ('5','6','0')", wladz_rodz2)
                            wladz_rodz2.SelectedValue = ""
                            wladz_rodz2.Enabled = True

                        Case 5
                            wladz_rodz2.DataSource = Nothing
                            wladz_rodz2.Items.Clear()
                            wladz_rodz2.Enabled = False
                            laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=901 and kod_nume in ('6','0')", wladz_rodz2)
                            wladz_rodz2.SelectedValue = ""
                            wladz_rodz2.Enabled = True

                        Case 6
                            wladz_rodz2.DataSource = Nothing
                            wladz_rodz2.Items.Clear()
                            wladz_rodz2.Enabled = False
                            laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=901 and kod_nume in ('0')", wladz_rodz2, False)
                            wladz_rodz2.SelectedValue = "0"
                    End Select

            End Select
        End If
    End Sub

    'Władza rodzicielska nad małoletnimi - indeks 2
    Private Sub wladz_rodz2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles wladz_rodz2.SelectedIndexChanged
        ' The third authority level applies only from three children up. Below that it is locked
        ' to '0' and disabled.
        If liczba_dzieci.Text.Length > 0 And liczba_dzieci.Value >= 0 Then
            Select Case liczba_dzieci.Value
                Case 0, 1, 2
                    wladz_rodz3.DataSource = Nothing
                    wladz_rodz3.Items.Clear()
                    wladz_rodz3.Enabled = False
                    laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=901 and kod_nume in ('0')", wladz_rodz3, False)
                    wladz_rodz3.SelectedValue = "0"

                Case Else
                    ' wladz_rodz2 is only ever loaded with codes 5, 6 and 0 by these handlers.
                    ' Code 5 opens wladz_rodz3 with 6 and 0, while 0, 6 or an empty choice lock it
                    ' to '0'. As with the second level, the empty case comes first, before the
                    ' numeric comparisons.
                    Select Case CStr(wladz_rodz2.SelectedValue)
                        Case ""
                            wladz_rodz3.DataSource = Nothing
                            wladz_rodz3.Items.Clear()
                            wladz_rodz3.Enabled = False
                            laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=901 and kod_nume in ('0')", wladz_rodz3, False)
                            wladz_rodz3.SelectedValue = "0"
                        Case 5
                            wladz_rodz3.DataSource = Nothing
                            wladz_rodz3.Items.Clear()
                            wladz_rodz3.Enabled = False
                            laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=901 and kod_nume in ('6','0')", wladz_rodz3)
                            wladz_rodz3.Enabled = True
                        Case 0, 6
                            wladz_rodz3.DataSource = Nothing
                            wladz_rodz3.Items.Clear()
                            wladz_rodz3.Enabled = False
                            laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=901 and kod_nume in ('0')", wladz_rodz3, False)
                            wladz_rodz3.SelectedValue = "0"
                    End Select

            End Select
        End If
    End Sub

    'Czy separacja
    Private Sub czy_separacja_SelectedIndexChanged(sender As Object, e As EventArgs) Handles czy_separacja.SelectedIndexChanged
        ' The separation-date field is enabled only when the selection is "1". Any other value,
        ' including no selection, disables it and sets it to DBNull, so a date cannot survive
        ' after separation is switched off.
        If czy_separacja.SelectedValue = "1" Then
            data_orz_sep.Enabled = True
        Else
            data_orz_sep.Enabled = False
            data_orz_sep.Value = DBNull.Value
        End If
    End Sub

    'Lokal mieszkalny
    Private Sub lokal_mie_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lokal_mie.SelectedIndexChanged
        ' A choice of "1" loads every group 902 code except 'N' and lets the user choose. Any
        ' other choice loads only 'N' and disables the combo. Unlike the authority combos,
        ' DataSource is not cleared here before reloading.
        If lokal_mie.SelectedValue = "1" Then
            orzeczenie_mie.Enabled = True
            laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=902 and kod_nume<>'N'", orzeczenie_mie)
        Else
            orzeczenie_mie.Enabled = False
            laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=902 and kod_nume='N'", orzeczenie_mie)
        End If
    End Sub

    'Status meldunkowy
    Private Sub status_m_SelectedIndexChanged(sender As Object, e As EventArgs) Handles status_m.SelectedIndexChanged
        ' Each registration status maps to a subset of group 903 for zrodlo_m. A, C and D enable
        ' the combo and leave the choice to the user. B and N load a single code, select it and
        ' disable the combo, for example B gives '0' and N gives 'N'. Any other value leaves
        ' zrodlo_m unchanged.
        Select Case status_m.SelectedValue
            Case "A"
                laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=903 and kod_nume in ('1','2','3','4','N')", zrodlo_m)
                zrodlo_m.Enabled = True
            Case "B"
                laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=903 and kod_nume in ('0')", zrodlo_m)
                zrodlo_m.Enabled = False
                zrodlo_m.SelectedValue = "0"
            Case "C"
                laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=903 and kod_nume in ('5','6','7','N')", zrodlo_m)
                zrodlo_m.Enabled = True
            Case "D"
                laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=903 and kod_nume in ('1','2','3','4','5','6','7','A','B','C','X')", zrodlo_m)
                zrodlo_m.Enabled = True
            Case "N"
                laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=903 and kod_nume in ('N')", zrodlo_m)
                zrodlo_m.Enabled = False
                zrodlo_m.SelectedValue = "N"
        End Select
    End Sub

    'Status meldunkowy (kobieta)
    Private Sub status_k_SelectedIndexChanged(sender As Object, e As EventArgs) Handles status_k.SelectedIndexChanged
        ' The second party's status goes through zrodlo_wg_statusu with its own status and source
        ' combos, unlike the first party's status, which is mapped inline above.
        zrodlo_wg_statusu(_connectionString, status_k, zrodlo_k)
    End Sub

    'Miejsce zamieszkania: kraj -> województwo -> powiat -> gmina -> miejscowość
    Private Sub kraj_m_SelectedIndexChanged(sender As Object, e As EventArgs) Handles kraj_m.SelectedIndexChanged
        ' A country change passes all four lower address levels to adres_wg_kraju. Each lower
        ' handler passes only the levels below its own, so a change at any level reaches down the
        ' whole chain.
        adres_wg_kraju(_connectionString, kraj_m, woj_m, pow_m, gmi_m, miejsc_m)
    End Sub
    ''' <summary>
    ''' A voivodeship change reloads the county list through SQL_POW and passes the commune and
    ''' locality combos along with it.
    ''' </summary>
    Private Sub woj_m_SelectedIndexChanged(sender As Object, e As EventArgs) Handles woj_m.SelectedIndexChanged
        laduj_podrzedna(_connectionString, SQL_POW, woj_m, pow_m, gmi_m, miejsc_m)
    End Sub
    ''' <summary>
    ''' A county change loads communes through SQL_GMI and passes the locality combo along with it.
    ''' </summary>
    Private Sub pow_m_SelectedIndexChanged(sender As Object, e As EventArgs) Handles pow_m.SelectedIndexChanged
        laduj_podrzedna(_connectionString, SQL_GMI, pow_m, gmi_m, miejsc_m)
    End Sub
    ''' <summary>
    ''' A commune change loads only the localities, the last level of the chain.
    ''' </summary>
    Private Sub gmi_m_SelectedIndexChanged(sender As Object, e As EventArgs) Handles gmi_m.SelectedIndexChanged
        laduj_podrzedna(_connectionString, SQL_MIEJSC, gmi_m, miejsc_m)
    End Sub
    ''' <summary>
    ''' The second address set mirrors the first, using the _k controls with the same helpers and
    ''' queries.
    ''' </summary>
    Private Sub kraj_k_SelectedIndexChanged(sender As Object, e As EventArgs) Handles kraj_k.SelectedIndexChanged
        adres_wg_kraju(_connectionString, kraj_k, woj_k, pow_k, gmi_k, miejsc_k)
    End Sub
    Private Sub woj_k_SelectedIndexChanged(sender As Object, e As EventArgs) Handles woj_k.SelectedIndexChanged
        laduj_podrzedna(_connectionString, SQL_POW, woj_k, pow_k, gmi_k, miejsc_k)
    End Sub
    Private Sub pow_k_SelectedIndexChanged(sender As Object, e As EventArgs) Handles pow_k.SelectedIndexChanged
        laduj_podrzedna(_connectionString, SQL_GMI, pow_k, gmi_k, miejsc_k)
    End Sub
    Private Sub gmi_k_SelectedIndexChanged(sender As Object, e As EventArgs) Handles gmi_k.SelectedIndexChanged
        laduj_podrzedna(_connectionString, SQL_MIEJSC, gmi_k, miejsc_k)
    End Sub

    'Urząd stanu cywilnego: województwo -> urząd, format numeru aktu, grupa dostępna po podaniu daty zawarcia małżeństwa
    Private Sub woj_usc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles woj_usc.SelectedIndexChanged
        ' The registry-office list depends only on the chosen voivodeship and is loaded through
        ' SQL_USC.
        laduj_podrzedna(_connectionString, SQL_USC, woj_usc, miejsc_usc)
    End Sub
    ''' <summary>
    ''' One handler serves both radio buttons. When the selection moves between them, CheckedChanged
    ''' fires for the button being cleared and for the one being checked, so format_aktu can run
    ''' twice for one switch.
    ''' </summary>
    Private Sub rd_CheckedChanged(sender As Object, e As EventArgs) Handles rd_nowy.CheckedChanged, rd_poprzedni.CheckedChanged
        format_aktu(rd_nowy, rd_poprzedni, panel_nowy, panel_stary)
    End Sub
    Private Sub data_zaw_mal_PropertyChanged(sender As Object, e As System.ComponentModel.PropertyChangedEventArgs) Handles data_zaw_mal.PropertyChanged
        ' The office panel is enabled exactly when the marriage date holds a value. Because this
        ' reacts to PropertyChanged, any property change on the date control re-checks it.
        panel_usc.Enabled = data_zaw_mal.Value IsNot Nothing
    End Sub
End Class
End Namespace
