' Keeps the dependent fields of FrmSeparacje in step with the fields they hang on. Each handler
' reacts to a change in one control, then enables, disables, clears or reloads the controls below
' it, drawing code lists from usc_kody through laduj_do_combo and the shared _connectionString.
' The main chain runs from liczba_dzieci to dziecko1 through dziecko8 and wladz_rodz1, then from
' wladz_rodz1 to wladz_rodz2, and from wladz_rodz2 to wladz_rodz3. All three of these handlers
' read liczba_dzieci.Value again, so the count decides every step. The other handlers open or lock
' a combo by a code in a parent combo, pass address levels to shared helpers, or toggle a panel.
Imports DALNORIO.Libs.EvbeRia
Imports DALNORIO.Libs.EvbeRia.Interfaces
Imports DALNORIO.Libs.EvbeRia.DataControls
Namespace SYROVEL
Partial Public Class FrmSeparacje
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Rebuilds the state that depends on the count in liczba_dzieci in three steps. First come the
    ''' three fields tied to a nonzero count, then the reset of wladz_rodz2 and wladz_rodz3, then
    ''' the per-count slice of dziecko1 to dziecko8 together with the code list for wladz_rodz1.
    ''' </summary>
    Private Sub liczba_dzieci_TextChanged(sender As Object, e As EventArgs) Handles liczba_dzieci.TextChanged
        ' An empty text or a negative value leaves every dependent control as it was; only a count
        ' of zero or more reaches the blocks below.
        If liczba_dzieci.Text.Length > 0 And liczba_dzieci.Value >= 0 Then

            ' A count of zero disables porozumienie, ali and kto_zlozyl and blanks them, with an
            ' empty selection and ali at 0. Any count of one or more enables them but keeps
            ' whatever they already hold.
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

            ' Runs for every accepted count, so after any change wladz_rodz2 and wladz_rodz3 hold
            ' only code '0', disabled and selected; only the wladz_rodz1 and wladz_rodz2 handlers
            ' reopen them. On a WinForms ComboBox, Items can't be cleared while DataSource is
            ' bound, which is why DataSource is dropped before Items.Clear here and in every
            ' reload below.
            wladz_rodz2.DataSource = Nothing 'clear the datasource
            wladz_rodz2.Items.Clear() 'clear the value
            wladz_rodz2.Enabled = False
            ' The lists that hold just '0' pass False as the last argument to laduj_do_combo,
            ' while the lists the user picks from leave that argument out.
            laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=901 and kod_nume in ('0')", wladz_rodz2, False)
            ' Selecting '0' after the load makes the single locked code the shown value rather
            ' than leaving the box empty.
            wladz_rodz2.SelectedValue = "0"

            wladz_rodz3.DataSource = Nothing 'clear the datasource
            wladz_rodz3.Items.Clear() 'clear the value
            wladz_rodz3.Enabled = False
            laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=901 and kod_nume in ('0')", wladz_rodz3, False)
            wladz_rodz3.SelectedValue = "0"

            ' For a count n from 1 to 8, dziecko1 to dziecko n are enabled and the rest are
            ' disabled and set to DBNull.Value, while enabled fields keep their values. For
            ' example, a count of 3 enables dziecko1 to dziecko3 and clears dziecko4 to dziecko8.
            ' The same block picks the codes wladz_rodz1 may offer.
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
                    ' Only this case clears dziecko1 as well, since no field stays open at a count
                    ' of zero.
                    dziecko1.Value = DBNull.Value
                    dziecko2.Value = DBNull.Value
                    dziecko3.Value = DBNull.Value
                    dziecko4.Value = DBNull.Value
                    dziecko5.Value = DBNull.Value
                    dziecko6.Value = DBNull.Value
                    dziecko7.Value = DBNull.Value
                    dziecko8.Value = DBNull.Value

                    ' A count of zero locks wladz_rodz1 to code '0' the same way as wladz_rodz2
                    ' and wladz_rodz3 above, so all three stay closed.
                    wladz_rodz1.DataSource = Nothing 'clear the datasource
                    wladz_rodz1.Items.Clear() 'clear the value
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

                    wladz_rodz1.DataSource = Nothing 'clear the datasource
                    wladz_rodz1.Items.Clear() 'clear the value
                    wladz_rodz1.Enabled = False
                    ' A count of one offers codes 1, 2, 3, 5 and 6; code 4 first appears in the
                    ' list from a count of two upward.
                    laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=901 and kod_nume in ('1','2','3','5','6')", wladz_rodz1)
                    ' The reloaded list starts with no choice made and is enabled only once
                    ' loading is done. While nothing is picked, the wladz_rodz1 handler keeps
                    ' wladz_rodz2 locked at '0'.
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

                    wladz_rodz1.DataSource = Nothing 'clear the datasource
                    wladz_rodz1.Items.Clear() 'clear the value
                    wladz_rodz1.Enabled = False
                    ' From a count of two upward every case loads the same six codes, 1 to 6; the
                    ' cases differ only in which dziecko fields stay open.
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

                    wladz_rodz1.DataSource = Nothing 'clear the datasource
                    wladz_rodz1.Items.Clear() 'clear the value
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

                    wladz_rodz1.DataSource = Nothing 'clear the datasource
                    wladz_rodz1.Items.Clear() 'clear the value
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

                    wladz_rodz1.DataSource = Nothing 'clear the datasource
                    wladz_rodz1.Items.Clear() 'clear the value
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

                    wladz_rodz1.DataSource = Nothing 'clear the datasource
                    wladz_rodz1.Items.Clear() 'clear the value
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

                    wladz_rodz1.DataSource = Nothing 'clear the datasource
                    wladz_rodz1.Items.Clear() 'clear the value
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
                    ' All eight fields are open at this count, so nothing is cleared.
                    dziecko8.Enabled = True

                    wladz_rodz1.DataSource = Nothing 'clear the datasource
                    wladz_rodz1.Items.Clear() 'clear the value
                    wladz_rodz1.Enabled = False
                    laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=901 and kod_nume in ('1','2','3','4','5','6')", wladz_rodz1)
                    wladz_rodz1.SelectedValue = ""
                    wladz_rodz1.Enabled = True

                ' Reached only by counts above 8, since negatives never pass the guard. It opens
                ' the same eight fields and list as a count of 8, so a count of 12 leaves dziecko1
                ' to dziecko8 all enabled.
                Case Else
                    dziecko1.Enabled = True
                    dziecko2.Enabled = True
                    dziecko3.Enabled = True
                    dziecko4.Enabled = True
                    dziecko5.Enabled = True
                    dziecko6.Enabled = True
                    dziecko7.Enabled = True
                    dziecko8.Enabled = True

                    wladz_rodz1.DataSource = Nothing 'clear the datasource
                    wladz_rodz1.Items.Clear() 'clear the value
                    wladz_rodz1.Enabled = False
                    laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=901 and kod_nume in ('1','2','3','4','5','6')", wladz_rodz1)
                    wladz_rodz1.SelectedValue = ""
                    wladz_rodz1.Enabled = True
            End Select


        End If
    End Sub

    ''' <summary>
    ''' Reloads wladz_rodz2 from two inputs: the count in liczba_dzieci and the code picked in
    ''' wladz_rodz1. For a count of 2, codes 1 to 3 open wladz_rodz2 with 5, 6 and 0, code 5 opens
    ''' it with 6 and 0, and codes 4 and 6 leave only 0. From a count of 3 upward, code 4 joins
    ''' codes 1 to 3. Example: count 3 with code 4 gives 5, 6 and 0, while count 2 with code 4 gives
    ''' just 0.
    ''' </summary>
    Private Sub wladz_rodz1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles wladz_rodz1.SelectedIndexChanged

        ' Same guard as in the liczba_dzieci handler; with no usable count, wladz_rodz2 is not
        ' touched.
        If liczba_dzieci.Text.Length > 0 And liczba_dzieci.Value >= 0 Then
            Dim w_r1 As String

            Select Case liczba_dzieci.Value
                ' A count of zero or one keeps wladz_rodz2 locked at '0' whatever wladz_rodz1
                ' holds.
                Case 0, 1

                    wladz_rodz2.DataSource = Nothing 'clear the datasource
                    wladz_rodz2.Items.Clear() 'clear the value
                    wladz_rodz2.Enabled = False
                    laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=901 and kod_nume in ('0')", wladz_rodz2, False)
                    wladz_rodz2.SelectedValue = "0"

                ' Within this count, a code in wladz_rodz1 that matches none of the cases below
                ' leaves wladz_rodz2 exactly as it was.
                Case 2

                    ' SelectedValue is an Object and is read here as a string code. The empty case
                    ' comes first; the numeric cases below compare it as a number.
                    w_r1 = wladz_rodz1.SelectedValue
                    Select Case w_r1
                        ' A Nothing SelectedValue also lands in this case, since VB compares a
                        ' Nothing string as equal to an empty one.
                        Case ""

                            wladz_rodz2.DataSource = Nothing 'clear the datasource
                            wladz_rodz2.Items.Clear() 'clear the value
                            wladz_rodz2.Enabled = False
                            laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=901 and kod_nume in ('0')", wladz_rodz2, False)
                            wladz_rodz2.SelectedValue = "0"

                        Case 1, 2, 3

                            wladz_rodz2.DataSource = Nothing 'clear the datasource
                            wladz_rodz2.Items.Clear() 'clear the value
                            wladz_rodz2.Enabled = False
                            laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=901 and kod_nume in ('5','6','0')", wladz_rodz2)
                            wladz_rodz2.Enabled = True

                        Case 4

                            wladz_rodz2.DataSource = Nothing 'clear the datasource
                            wladz_rodz2.Items.Clear() 'clear the value
                            wladz_rodz2.Enabled = False
                            laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=901 and kod_nume in ('0')", wladz_rodz2, False)

                        Case 5

                            wladz_rodz2.DataSource = Nothing 'clear the datasource
                            wladz_rodz2.Items.Clear() 'clear the value
                            wladz_rodz2.Enabled = False
                            laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=901 and kod_nume in ('6','0')", wladz_rodz2)
                            wladz_rodz2.Enabled = True

                        Case 6

                            wladz_rodz2.DataSource = Nothing 'clear the datasource
                            wladz_rodz2.Items.Clear() 'clear the value
                            wladz_rodz2.Enabled = False
                            laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=901 and kod_nume in ('0')", wladz_rodz2, False)
                            wladz_rodz2.SelectedValue = "0"


                    End Select

                ' Covers counts of three and above, where code 4 in wladz_rodz1 opens wladz_rodz2
                ' the same way as codes 1 to 3.
                Case Else

                        w_r1 = wladz_rodz1.SelectedValue
                        Select Case w_r1
                            Case ""

                                wladz_rodz2.DataSource = Nothing 'clear the datasource
                                wladz_rodz2.Items.Clear() 'clear the value
                                wladz_rodz2.Enabled = False
                                laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=901 and kod_nume in ('0')", wladz_rodz2, False)
                                wladz_rodz2.SelectedValue = "0"

                            Case 1, 2, 3, 4

                                wladz_rodz2.DataSource = Nothing 'clear the datasource
                                wladz_rodz2.Items.Clear() 'clear the value
                                wladz_rodz2.Enabled = False
                                laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=901 and kod_nume in ('5','6','0')", wladz_rodz2)
                                ' Each reopened list in this branch starts with no choice, so the
                                ' user picks the code in wladz_rodz2 afresh after every change in
                                ' wladz_rodz1.
                                wladz_rodz2.SelectedValue = ""
                                wladz_rodz2.Enabled = True

                            Case 5

                                wladz_rodz2.DataSource = Nothing 'clear the datasource
                                wladz_rodz2.Items.Clear() 'clear the value
                                wladz_rodz2.Enabled = False
                                laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=901 and kod_nume in ('6','0')", wladz_rodz2)
                                wladz_rodz2.SelectedValue = ""
                                wladz_rodz2.Enabled = True

                            Case 6

                                wladz_rodz2.DataSource = Nothing 'clear the datasource
                                wladz_rodz2.Items.Clear() 'clear the value
                                wladz_rodz2.Enabled = False
                                laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=901 and kod_nume in ('0')", wladz_rodz2, False)
                                wladz_rodz2.SelectedValue = "0"


                        End Select

            End Select
        End If

    End Sub

    ''' <summary>
    ''' Works like the wladz_rodz1 handler one level down. Below a count of three, wladz_rodz3 stays
    ''' locked at '0'; from three upward, only code 5 in wladz_rodz2 opens it, offering 6 and 0.
    ''' Example: count 4 with wladz_rodz2 at 5 lets wladz_rodz3 take 6 or 0, while 6 or 0 in
    ''' wladz_rodz2 keeps it at '0'. The wladz_rodz2 lists built in this file hold only codes 5, 6
    ''' and 0, so each of their choices hits a case here.
    ''' </summary>
    Private Sub wladz_rodz2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles wladz_rodz2.SelectedIndexChanged
        ' An empty text or negative count leaves wladz_rodz3 untouched.
        If liczba_dzieci.Text.Length > 0 And liczba_dzieci.Value >= 0 Then
            Dim w_r2 As String

            Select Case liczba_dzieci.Value
                Case 0, 1, 2

                    wladz_rodz3.DataSource = Nothing 'clear the datasource
                    wladz_rodz3.Items.Clear() 'clear the value
                    wladz_rodz3.Enabled = False
                    laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=901 and kod_nume in ('0')", wladz_rodz3, False)
                    wladz_rodz3.SelectedValue = "0"

                Case Else
                    w_r2 = wladz_rodz2.SelectedValue
                    Select Case w_r2
                        Case ""

                            wladz_rodz3.DataSource = Nothing 'clear the datasource
                            wladz_rodz3.Items.Clear() 'clear the value
                            wladz_rodz3.Enabled = False
                            laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=901 and kod_nume in ('0')", wladz_rodz3, False)
                            wladz_rodz3.SelectedValue = "0"

                        Case 5

                            wladz_rodz3.DataSource = Nothing 'clear the datasource
                            wladz_rodz3.Items.Clear() 'clear the value
                            wladz_rodz3.Enabled = False
                            laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=901 and kod_nume in ('6','0')", wladz_rodz3)
                            wladz_rodz3.Enabled = True

                        Case 0, 6

                            wladz_rodz3.DataSource = Nothing 'clear the datasource
                            wladz_rodz3.Items.Clear() 'clear the value
                            wladz_rodz3.Enabled = False
                            laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=901 and kod_nume in ('0')", wladz_rodz3, False)
                            wladz_rodz3.SelectedValue = "0"

                    End Select

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Code '1' in lokal_mie opens orzeczenie_mie with every grupa 902 code except 'N'. Any other
    ''' selection, or none, closes it and loads only 'N'.
    ''' </summary>
    Private Sub lokal_mie_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lokal_mie.SelectedIndexChanged
        If lokal_mie.SelectedValue = "1" Then
            orzeczenie_mie.Enabled = True
            laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=902 and kod_nume<>'N'", orzeczenie_mie)
        Else
            orzeczenie_mie.Enabled = False
            laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=902 and kod_nume='N'", orzeczenie_mie)
        End If

    End Sub

    ''' <summary>
    ''' Maps the code in status_m to the grupa 903 codes zrodlo_m may take. A gives 1 to 4 and N, C
    ''' gives 5 to 7 and N, and D gives 1 to 7 plus A, B, C and X, while B and N lock the list to
    ''' their single code and select it. A status outside these five, or none, leaves zrodlo_m as it
    ''' was. Example: status C enables zrodlo_m with 5, 6, 7 and N.
    ''' </summary>
    Private Sub status_m_SelectedIndexChanged(sender As Object, e As EventArgs) Handles status_m.SelectedIndexChanged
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

    ' The woman's source of income, the addresses and the registry office work as on the D-R1 card
    ' (FrmRozwody.ZaleznePola.vb), through the shared KartyWspolne.
    Private Sub status_k_SelectedIndexChanged(sender As Object, e As EventArgs) Handles status_k.SelectedIndexChanged
        ' Hands status_k and its dependent zrodlo_k to zrodlo_wg_statusu together with the
        ' connection string, whereas the status_m side above builds its lists inline.
        zrodlo_wg_statusu(_connectionString, status_k, zrodlo_k)
    End Sub
    Private Sub kraj_m_SelectedIndexChanged(sender As Object, e As EventArgs) Handles kraj_m.SelectedIndexChanged
        ' adres_wg_kraju receives the country combo and all four address levels under it, from
        ' woj_m down to miejsc_m.
        adres_wg_kraju(_connectionString, kraj_m, woj_m, pow_m, gmi_m, miejsc_m)
    End Sub
    Private Sub woj_m_SelectedIndexChanged(sender As Object, e As EventArgs) Handles woj_m.SelectedIndexChanged
        ' Each level passes its own combo plus every level below it, so the argument list shrinks
        ' by one per step: woj_m passes three, pow_m two and gmi_m one. The query constant changes
        ' with the level.
        laduj_podrzedna(_connectionString, SQL_POW, woj_m, pow_m, gmi_m, miejsc_m)
    End Sub
    Private Sub pow_m_SelectedIndexChanged(sender As Object, e As EventArgs) Handles pow_m.SelectedIndexChanged
        laduj_podrzedna(_connectionString, SQL_GMI, pow_m, gmi_m, miejsc_m)
    End Sub
    Private Sub gmi_m_SelectedIndexChanged(sender As Object, e As EventArgs) Handles gmi_m.SelectedIndexChanged
        laduj_podrzedna(_connectionString, SQL_MIEJSC, gmi_m, miejsc_m)
    End Sub
    ''' <summary>
    ''' The k address combos follow the same chain as the m ones, using the same query constants.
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
    ''' <summary>
    ''' woj_usc feeds miejsc_usc alone through SQL_USC; this chain has no intermediate level.
    ''' </summary>
    Private Sub woj_usc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles woj_usc.SelectedIndexChanged
        laduj_podrzedna(_connectionString, SQL_USC, woj_usc, miejsc_usc)
    End Sub
    ''' <summary>
    ''' One handler serves both rd_nowy and rd_poprzedni, so format_aktu gets both controls and both
    ''' panels whichever one raised the event.
    ''' </summary>
    Private Sub rd_CheckedChanged(sender As Object, e As EventArgs) Handles rd_nowy.CheckedChanged, rd_poprzedni.CheckedChanged
        format_aktu(rd_nowy, rd_poprzedni, panel_nowy, panel_stary)
    End Sub
    ''' <summary>
    ''' PropertyChanged is raised for any property of data_zaw_mal, so the panel state is recomputed
    ''' each time. panel_usc stays disabled while Value is Nothing and opens once it holds anything.
    ''' </summary>
    Private Sub data_zaw_mal_PropertyChanged(sender As Object, e As System.ComponentModel.PropertyChangedEventArgs) Handles data_zaw_mal.PropertyChanged
        panel_usc.Enabled = data_zaw_mal.Value IsNot Nothing
    End Sub

End Class
End Namespace
