' Checks a separation case entered on this form against plausibility rules, and keeps dependent
' input controls in step while the user edits. kontrola_ostrzezenia runs every check in turn. Each
' check that fires adds a numbered Polish message to one text, and the whole list is shown in a
' single warning box before the function reports pass or fail. The event handlers pass enabled and
' cleared state down the chain dzial, przy1, przy2, przy3. They also limit typing to digits in the
' PESEL and usc fields, and pad or join number parts when focus leaves them.
Namespace SYROVEL
Partial Public Class FrmSeparacje
    Inherits System.Windows.Forms.Form

    Public Delegate Sub konf_exitHandler(ByVal sender As Object, ByVal e As exitHandler)
    ''' <summary>
    ''' Returns False when at least one rule fires, after the user has seen and closed the combined
    ''' warning list, and True when none fires. bledy counts the hits and also numbers each line of
    ''' tab, so the messages appear in the order the checks are written.
    ''' </summary>
    Public Function kontrola_ostrzezenia()
        Dim tresc As String = ""
        Dim bledy As Integer = 0
        Dim lat_przed_zawarciem_m As Integer = 0
        Dim lat_przed_zawarciem_k As Integer = 0
        Dim tab As String = ""

        ' With reporting year R, a case year of R-7 or earlier warns and R-6 passes.
        If rok_sprawy.Value < (rok_sprawozd.Value - 6) Then
            bledy = bledy + 1
            tresc = "rok sprawy jest wcześniejszy niż rok sprawozdawczy o więcej niż 6 lat."
            ' PadLeft(2) right-aligns the counter, so "1" becomes " 1" and the messages stay in
            ' one column up to 99 entries.
            tab = tab & bledy.ToString.PadLeft(2, " "c) + " " + tresc + Environment.NewLine
        End If

        If data_zaw_mal.Value <> Nothing And CDate(data_zaw_mal.Value).Year = rok_sprawozd.Value Then
            bledy = bledy + 1
            tresc = "rok zawarcia małżeństwa jest równy rokowi sprawozdawczemu."
            tab = tab & bledy.ToString.PadLeft(2, " "c) + " " + tresc + Environment.NewLine
        End If

        ' Zero is accepted as no payment. Otherwise the amount must be between 10 and 3000
        ' inclusive: 5 and 3001 warn, while 10 and 3000 pass.
        If ali.Value <> 0 And (ali.Value < 10 Or ali.Value > 3000) Then
            bledy = bledy + 1
            tresc = "wysokość alimentów powinna być równa 0 lub zawierać się w przedziale 10-3000 zł."
            tab = tab & bledy.ToString.PadLeft(2, " "c) + " " + tresc + Environment.NewLine
        End If

        ' The age-gap rule runs only when the marriage date and both birth dates are filled. Each
        ' age is taken from YearsBetween using the marriage date and that person's birth date.
        If data_zaw_mal.Value <> Nothing And data_ur_m.Value <> Nothing And data_ur_k.Value <> Nothing Then
            lat_przed_zawarciem_m = YearsBetween(CDate(data_zaw_mal.Value), CDate(data_ur_m.Value))
            lat_przed_zawarciem_k = YearsBetween(CDate(data_zaw_mal.Value), CDate(data_ur_k.Value))
            ' Three cases warn: he is under 20 and she is over 34 (for example 19 and 35), she is
            ' under 20 and he is over 55, or the ages differ by 40 or more in either direction
            ' (for example 25 and 65).
            If (lat_przed_zawarciem_m < 20 And lat_przed_zawarciem_k > 34) Or (lat_przed_zawarciem_k < 20 And lat_przed_zawarciem_m > 55) Or (Math.Abs(lat_przed_zawarciem_m - lat_przed_zawarciem_k) >= 40) Then
                bledy = bledy + 1
                tresc = "duża różnica wiekowa pomiędzy małżonkami."
                tab = tab & bledy.ToString.PadLeft(2, " "c) + " " + tresc + Environment.NewLine
            End If
        End If

        ' Education code "5" with a birth year from 1980 to 1985 is warned of.
        If data_ur_m.Value <> Nothing And wyksz_m.SelectedValue = "5" And CDate(data_ur_m.Value).Year >= 1980 And CDate(data_ur_m.Value).Year < 1986 Then
            bledy = bledy + 1
            tresc = "wykształcenie nie pasuje do daty urodzenia."
            tab = tab & bledy.ToString.PadLeft(2, " "c) + " " + tresc + Environment.NewLine
        End If

        ' Same education and birth-year rule as for the man, applied to the woman's fields.
        If data_ur_k.Value <> Nothing And wyksz_k.SelectedValue = "5" And CDate(data_ur_k.Value).Year >= 1980 And CDate(data_ur_k.Value).Year < 1986 Then
            bledy = bledy + 1
            tresc = "wykształcenie nie pasuje do daty urodzenia."
            tab = tab & bledy.ToString.PadLeft(2, " "c) + " " + tresc + Environment.NewLine
        End If

        ' pow is the plaintiff selector. "1" picks the man's fields and "2" picks the woman's, and
        ' the same mapping is used by the checks that follow.
        If (pow.SelectedValue = "1" And obyw_m.SelectedValue = "999") Or (pow.SelectedValue = "2" And obyw_k.SelectedValue = "999") Then
            bledy = bledy + 1
            tresc = "osoba będąca powodem nie może mieć nieustalonego obywatelstwa"
            tab = tab & bledy.ToString.PadLeft(2, " "c) + " " + tresc + Environment.NewLine
        End If

        If pow.SelectedValue = "1" And wyksz_m.SelectedValue = "N" Then
            bledy = bledy + 1
            tresc = "jeśli osobą wnoszącą powództwo jest mężczyzna, wykształcenie mężczyzny nie może być nieustalone."
            tab = tab & bledy.ToString.PadLeft(2, " "c) + " " + tresc + Environment.NewLine
        End If

        If pow.SelectedValue = "2" And wyksz_k.SelectedValue = "N" Then
            bledy = bledy + 1
            tresc = "jeśli osobą wnoszącą powództwo jest kobieta, wykształcenie kobiety nie może być nieustalone."
            tab = tab & bledy.ToString.PadLeft(2, " "c) + " " + tresc + Environment.NewLine
        End If

        If pow.SelectedValue = "1" And status_m.SelectedValue = "N" Then
            bledy = bledy + 1
            tresc = "jeśli osobą wnoszącą powództwo jest mężczyzna, status na rynku pracy mężczyzny nie może być nieustalony."
            tab = tab & bledy.ToString.PadLeft(2, " "c) + " " + tresc + Environment.NewLine
        End If

        If pow.SelectedValue = "2" And status_k.SelectedValue = "N" Then
            bledy = bledy + 1
            tresc = "jeśli osobą wnoszącą powództwo jest kobieta, status na rynku pracy kobiety nie może być nieustalony."
            tab = tab & bledy.ToString.PadLeft(2, " "c) + " " + tresc + Environment.NewLine
        End If

        If data_wydania_wyroku.Value <> Nothing And data_wniesienia_pow.Value <> Nothing Then
            Dim span = CDate(data_wydania_wyroku.Value).Subtract(CDate(data_wniesienia_pow.Value))
            ' TotalDays includes the fractional part, so a gap of 20.5 days warns and exactly 21
            ' passes. A judgment dated before the filing gives a negative span and also warns.
            If span.TotalDays < 21 Then
                bledy = bledy + 1
                tresc = "różnica pomiędzy datą orzeczenia separacji a datą wniesienia powództwa powinna wynosić nie mniej niż 21 dni."
                tab = tab & bledy.ToString.PadLeft(2, " "c) + " " + tresc + Environment.NewLine
            End If
        End If

        If bledy > 0 Then
            MessageBox.Show(tab, "Wykaz błędów uznaniowych", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' "N" or empty in przy2 is copied into przy3, and przy3 is locked. Any other value unlocks
    ''' przy3 but leaves its current selection alone.
    ''' </summary>
    Private Sub przy2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles przy2.SelectedIndexChanged
        If przy2.SelectedValue = "N" Or przy2.SelectedValue = "" Then
            Select Case przy2.SelectedValue
                Case "N"
                    przy3.SelectedValue = "N"
                Case ""
                    przy3.SelectedValue = ""
            End Select
            przy3.Enabled = False
        Else
            przy3.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Clearing przy1 empties and locks both later levels. Picking a value unlocks only przy2, and
    ''' przy3 then follows the przy2 handler's rule.
    ''' </summary>
    Private Sub przy1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles przy1.SelectedIndexChanged
        If przy1.SelectedValue = "" Then
            przy2.SelectedValue = ""
            przy3.SelectedValue = ""
            przy2.Enabled = False
            przy3.Enabled = False
        Else
            przy2.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Backspace and any character that Char.IsNumber accepts get through. This includes non-ASCII
    ''' Unicode digits, unlike the 48–57 range check used for the usc fields.
    ''' </summary>
    Private Sub pesel_m_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles pesel_m.KeyPress
        If (e.KeyChar <> ChrW(Keys.Back)) Then
            If Not Char.IsNumber(e.KeyChar) Then
                e.Handled = True
            End If
        End If

    End Sub

    Private Sub pesel_k_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles pesel_k.KeyPress
        If (e.KeyChar <> ChrW(Keys.Back)) Then
            If Not Char.IsNumber(e.KeyChar) Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Ticking the box empties and locks the PESEL field. Unticking only unlocks it and does not
    ''' bring back the earlier text.
    ''' </summary>
    Private Sub pes_niedotyczy_m_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles pes_niedotyczy_m.CheckedChanged
        If pes_niedotyczy_m.Checked = True Then
            pesel_m.Enabled = False
            pesel_m.Value = ""
        Else
            pesel_m.Enabled = True

        End If
    End Sub

    Private Sub pes_niedotyczy_k_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles pes_niedotyczy_k.CheckedChanged
        If pes_niedotyczy_k.Checked = True Then
            pesel_k.Enabled = False
            pesel_k.Value = ""
        Else
            pesel_k.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Character codes 48–57 are the ASCII digits 0–9. usc_n2 is not wired to this handler, so it
    ''' accepts any key.
    ''' </summary>
    Private Sub usc_nx_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles usc_n1.KeyPress, usc_n4.KeyPress, usc_n3.KeyPress
        If (Asc(e.KeyChar) <> Keys.Back) Then
            If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' All three usc parts share this handler, so the joined act number is rebuilt whenever any of
    ''' them loses focus.
    ''' </summary>
    Private Sub usc_nx_leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles usc_n1.Leave, usc_n4.Leave, usc_n3.Leave
        Dim send As DALNORIO.Libs.EvbeRia.DataControls.DataTextBox = CType(sender, DALNORIO.Libs.EvbeRia.DataControls.DataTextBox)
        If send.Name = "usc_n4" Then
            ' Pads the last part to six digits, so "42" becomes "000042". An empty value becomes
            ' "000000", which then passes the non-empty test below.
            usc_n4.Value = usc_n4.Value.ToString.PadLeft(6, "0"c)
        End If

        ' The full number is built only when part 1 has exactly 7 characters, part 3 has exactly
        ' 4, and part 4 is not empty. For example "1234567", "X", "1234", "000042" gives
        ' "1234567/X/1234/000042". Otherwise the target is cleared, and usc_n2 is never checked.
        If usc_n1.Value.ToString.Length = 7 And usc_n3.Value.ToString.Length = 4 And usc_n4.Value.ToString.Length > 0 Then
            num_akt_usc_busc.Value = usc_n1.Value & "/" & usc_n2.Value & "/" & usc_n3.Value & "/" & usc_n4.Value
        Else
            num_akt_usc_busc.Value = ""
        End If
    End Sub

    Private Sub s2_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles s2.KeyPress
        If (Asc(e.KeyChar) <> Keys.Back) Then
            If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then
                e.Handled = True
            End If
        End If
    End Sub
    Private Sub s2_Leave(sender As Object, e As EventArgs) Handles s2.Leave
        ' Left-pads with zeros to four characters, so "7" becomes "0007" and an empty field
        ' becomes "0000". Text that is already four or more characters long is left as it is.
        s2.Text = s2.Text.PadLeft(4, "0"c)
    End Sub
    ''' <summary>
    ''' "" and "2" both lock and empty the plaintiff, fault and the three przy fields. "1" unlocks
    ''' all five, przy2 and przy3 included, whatever przy1 holds. Any other value leaves them
    ''' untouched.
    ''' </summary>
    Private Sub dzial_SelectedIndexChanged(sender As Object, e As EventArgs) Handles dzial.SelectedIndexChanged
        Select Case dzial.SelectedValue
            Case ""
                pow.Enabled = False
                wina.Enabled = False
                przy1.Enabled = False
                przy2.Enabled = False
                przy3.Enabled = False
                pow.SelectedValue = ""
                wina.SelectedValue = ""
                przy1.SelectedValue = ""
                przy2.SelectedValue = ""
                przy3.SelectedValue = ""
            Case "1"
                pow.Enabled = True
                wina.Enabled = True
                przy1.Enabled = True
                przy2.Enabled = True
                przy3.Enabled = True
            Case "2"
                pow.Enabled = False
                wina.Enabled = False
                przy1.Enabled = False
                przy2.Enabled = False
                przy3.Enabled = False
                pow.SelectedValue = ""
                wina.SelectedValue = ""
                przy1.SelectedValue = ""
                przy2.SelectedValue = ""
                przy3.SelectedValue = ""
        End Select
    End Sub


End Class
End Namespace
