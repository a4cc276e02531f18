Namespace SYROVEL
Partial Class FrmSeparacje
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the checks in a fixed order and stops at the first failure. That check shows one error
    ''' box, moves focus and returns False. True comes back only when every check passes, so
    ''' reordering the blocks changes which error the user sees first.
    ''' </summary>
    Function kontrola_bledy()
        ' tresc holds the message of the failing check; wiek is the man's age at marriage, wiek_k
        ' the woman's, and wiek_k1 to wiek_k8 the mother's age at each child's birth.
        Dim tresc As String = ""
        Dim wiek As Integer
        Dim wiek_k1 As Integer
        Dim wiek_k2 As Integer
        Dim wiek_k3 As Integer
        Dim wiek_k4 As Integer
        Dim wiek_k5 As Integer
        Dim wiek_k6 As Integer
        Dim wiek_k7 As Integer
        Dim wiek_k8 As Integer
        Dim wiek_k As Integer

        ' Each of these holds one child's age at the ruling date, one per child slot.
        Dim wiek_d1 As Integer
        Dim wiek_d2 As Integer
        Dim wiek_d3 As Integer
        Dim wiek_d4 As Integer
        Dim wiek_d5 As Integer
        Dim wiek_d6 As Integer
        Dim wiek_d7 As Integer
        Dim wiek_d8 As Integer

        Dim wartosc1 As String
        Dim wartosc2 As String
        Dim wartosc3 As String

        ' Results of the two PESEL checks, the format check first and then the match with birth
        ' date and sex.
        Dim PESEL_poprawny As Boolean
        Dim L_poprawny As Boolean

        ' Any ruling dated before this day is rejected further down.
        Dim minData As New Date(1999, 12, 16)

        ' And does not short-circuit, so CDate runs even when the field is empty. Only the Nothing
        ' test on the left keeps the branch from matching.
        If data_wydania_wyroku.Value <> Nothing And CDate(data_wydania_wyroku.Value) > Now Then
            tresc = "data orzeczenia separacji / zniesienia separacji nie może być późniejsza niż bieżąca data."
            MessageBox.Show(tresc, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
            data_wydania_wyroku.Focus()
            Return (False)

        ElseIf data_wniesienia_pow.Value <> Nothing And CDate(data_wniesienia_pow.Value) > Now Then
            tresc = "data wniesienia powództwa / wyroku (postanowienia) orzekającego separację nie może być późniejsza niż bieżąca data."
            MessageBox.Show(tresc, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
            data_wniesienia_pow.Focus()
            Return (False)

        ElseIf data_zaw_mal.Value <> Nothing And CDate(data_zaw_mal.Value) > Now Then
            tresc = "data zawarcia małżeństwa nie może być późniejsza niż bieżąca data."
            MessageBox.Show(tresc, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
            data_zaw_mal.Focus()
            Return (False)

        ElseIf rd_poprzedni.Checked = True Then
            ' Only one act-number format is checked, rd_poprzedni first; the marriage year may
            ' equal the act year but may not be after it.
            If data_zaw_mal.Value <> Nothing And CDate(data_zaw_mal.Value).Year > rok_akt_usc.Value Then
                tresc = "rok zawarcia małżeństwa nie może być późniejszy niż rok numeru aktu małżeństwa."
                MessageBox.Show(tresc, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
                rok_akt_usc.Focus()
                Return (False)
            End If

        ElseIf rd_nowy.Checked = True Then
            ' With the new format the marriage year is compared with usc_n3, the fourth
            ' slash-separated part of the stored number.
            If data_zaw_mal.Value <> Nothing And CDate(data_zaw_mal.Value).Year > Me.usc_n3.Value Then
                tresc = "rok zawarcia małżeństwa nie może być późniejszy niż rok numeru aktu małżeństwa."
                MessageBox.Show(tresc, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
                usc_n3.Focus()
                Return (False)
            End If
        End If

        ' A second chain starts here, so these checks run even when an act-number branch above
        ' matched and passed. A marriage in 2025 with reporting year 2024 fails.
        If data_zaw_mal.Value <> Nothing And CDate(data_zaw_mal.Value).Year > rok_sprawozd.Value Then
            tresc = "rok zawarcia małżeństwa nie może być późniejszy niż rok sprawozdawczy."
            MessageBox.Show(tresc, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
            rok_sprawozd.Focus()
            Return (False)

        ElseIf data_zaw_mal.Value <> Nothing And CDate(data_zaw_mal.Value).Year < 1900 Then
            tresc = "rok zawarcia małżeństwa nie może być wcześniejszy niż rok 1900."
            MessageBox.Show(tresc, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
            data_zaw_mal.Focus()
            Return (False)

        ElseIf data_ur_m.Value <> Nothing And CDate(data_ur_m.Value).Year < 1900 Then
            tresc = "rok urodzenia mężczyzny nie może być wcześniejszy niż rok 1900."
            MessageBox.Show(tresc, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
            data_ur_m.Focus()
            Return (False)

        ElseIf data_ur_k.Value <> Nothing And CDate(data_ur_k.Value).Year < 1900 Then
            tresc = "rok urodzenia kobiety nie może być wcześniejszy niż rok 1900."
            MessageBox.Show(tresc, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
            data_ur_k.Focus()
            Return (False)

        ElseIf data_ur_m.Value <> Nothing And data_zaw_mal.Value <> Nothing Then
            ' DateDiff with "yyyy" counts calendar-year boundaries, not completed years. A man
            ' born 1990-12-31 who married 2008-01-01 gets 18 here although he is 17, so these age
            ' limits are measured in year numbers.
            wiek = DateDiff("yyyy", data_ur_m.Value, data_zaw_mal.Value)

            ' A marriage in 1965 itself already falls under the 18-year limit; only years up to
            ' 1964 use 16.
            If CDate(data_zaw_mal.Value).Year < 1965 Then
                ' A man born in 1950 who married in 1964 counts as 14 and fails, while one born in
                ' 1948 counts as 16 and passes.
                If wiek < 16 Then
                    tresc = "wiek mężczyzny w momencie zawarcia małżeństwa nie może być mniejszy niż 16 lat (jeżeli małżeństwo zostało zawarte przed 1965 rokiem) lub 18 lat (jeżeli w 1965 lub później)."
                    MessageBox.Show(tresc, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    data_ur_m.Focus()
                    Return (False)
                End If
            Else
                ' From 1965 on, a man born in 1948 who married in 1965 counts as 17 and fails.
                If wiek < 18 Then
                    tresc = "wiek mężczyzny w momencie zawarcia małżeństwa nie może być mniejszy niż 16 lat (jeżeli małżeństwo zostało zawarte przed 1965 rokiem) lub 18 lat (jeżeli w 1965 lub później)."
                    MessageBox.Show(tresc, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    data_ur_m.Focus()
                    Return (False)
                End If
            End If
        End If

        If data_ur_k.Value <> Nothing And data_zaw_mal.Value <> Nothing Then
            wiek_k = DateDiff("yyyy", Me.data_ur_k.Value, Me.data_zaw_mal.Value)

            ' The same 1965 cutover applies to the woman, with limits of 14 before it and 16 from
            ' 1965 on.
            If CDate(data_zaw_mal.Value).Year < 1965 Then
                ' A woman born in 1950 who married in 1964 counts as 14 and passes; one born in
                ' 1951 counts as 13 and fails.
                If wiek_k < 14 Then
                    tresc = "wiek kobiety w momencie zawarcia małżeństwa nie może być mniejszy niż 14 lat (jeżeli małżeństwo zostało zawarte przed 1965 rokiem) lub 16 lat (jeżeli w 1965 lub później)."
                    MessageBox.Show(tresc, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    data_ur_k.Focus()
                    Return (False)
                End If
            Else
                ' From 1965 on, a woman born in 1950 who married in 1965 counts as 15 and fails.
                If wiek_k < 16 Then
                    tresc = "wiek kobiety w momencie zawarcia małżeństwa nie może być mniejszy niż 14 lat (jeżeli małżeństwo zostało zawarte przed 1965 rokiem) lub 16 lat (jeżeli w 1965 lub później)."
                    MessageBox.Show(tresc, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    data_ur_k.Focus()
                    Return (False)
                End If
            End If
        End If

        If dziecko1.Value <> Nothing And data_wydania_wyroku.Value <> Nothing Then
            ' Only a difference above 18 fails; exactly 18 passes. A child born 2000-12-31 with a
            ' ruling dated 2018-01-02 counts as 18 and passes, while a ruling in 2019 counts as 19
            ' and fails. Children are checked from 1 to 8, and the first one that fails is the one
            ' reported.
            wiek_d1 = DateDiff("yyyy", dziecko1.Value, data_wydania_wyroku.Value)

            If wiek_d1 > 18 Then
                tresc = "różnica między datą urodzenia dziecka 1 a datą wydania prawomocnego wyroku musi być mniejsza niż 18 lat."
                MessageBox.Show(tresc, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
                dziecko1.Focus()
                Return (False)
            End If
        End If

        If dziecko2.Value <> Nothing And data_wydania_wyroku.Value <> Nothing Then
            wiek_d2 = DateDiff("yyyy", dziecko2.Value, data_wydania_wyroku.Value)

            If wiek_d2 > 18 Then
                tresc = "różnica między datą urodzenia dziecka 2 a datą wydania prawomocnego wyroku musi być mniejsza niż 18 lat."
                MessageBox.Show(tresc, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
                dziecko2.Focus()
                Return (False)
            End If
        End If

        If dziecko3.Value <> Nothing And data_wydania_wyroku.Value <> Nothing Then
            wiek_d3 = DateDiff("yyyy", dziecko3.Value, data_wydania_wyroku.Value)

            If wiek_d3 > 18 Then
                tresc = "różnica między datą urodzenia dziecka 3 a datą wydania prawomocnego wyroku musi być mniejsza niż 18 lat."
                MessageBox.Show(tresc, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
                dziecko3.Focus()
                Return (False)
            End If
        End If

        If dziecko4.Value <> Nothing And data_wydania_wyroku.Value <> Nothing Then
            wiek_d4 = DateDiff("yyyy", dziecko4.Value, data_wydania_wyroku.Value)

            If wiek_d4 > 18 Then
                tresc = "różnica między datą urodzenia dziecka 4 a datą wydania prawomocnego wyroku musi być mniejsza niż 18 lat."
                MessageBox.Show(tresc, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
                dziecko4.Focus()
                Return (False)
            End If
        End If

        If dziecko5.Value <> Nothing And data_wydania_wyroku.Value <> Nothing Then
            wiek_d5 = DateDiff("yyyy", dziecko5.Value, data_wydania_wyroku.Value)

            If wiek_d5 > 18 Then
                tresc = "różnica między datą urodzenia dziecka 5 a datą wydania prawomocnego wyroku musi być mniejsza niż 18 lat."
                MessageBox.Show(tresc, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
                dziecko5.Focus()
                Return (False)
            End If
        End If

        If dziecko6.Value <> Nothing And data_wydania_wyroku.Value <> Nothing Then
            wiek_d6 = DateDiff("yyyy", dziecko6.Value, data_wydania_wyroku.Value)

            If wiek_d6 > 18 Then
                tresc = "różnica między datą urodzenia dziecka 6 a datą wydania prawomocnego wyroku musi być mniejsza niż 18 lat."
                MessageBox.Show(tresc, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
                dziecko6.Focus()
                Return (False)
            End If
        End If

        If dziecko7.Value <> Nothing And data_wydania_wyroku.Value <> Nothing Then
            wiek_d7 = DateDiff("yyyy", dziecko7.Value, data_wydania_wyroku.Value)

            If wiek_d7 > 18 Then
                tresc = "różnica między datą urodzenia dziecka 7 a datą wydania prawomocnego wyroku musi być mniejsza niż 18 lat."
                MessageBox.Show(tresc, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
                dziecko7.Focus()
                Return (False)
            End If
        End If

        If dziecko8.Value <> Nothing And data_wydania_wyroku.Value <> Nothing Then
            wiek_d8 = DateDiff("yyyy", dziecko8.Value, data_wydania_wyroku.Value)

            If wiek_d8 > 18 Then
                tresc = "różnica między datą urodzenia dziecka 8 a datą wydania prawomocnego wyroku musi być mniejsza niż 18 lat."
                MessageBox.Show(tresc, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
                dziecko8.Focus()
                Return (False)
            End If
        End If

        If data_ur_k.Value <> Nothing And dziecko1.Value <> Nothing Then
            ' The mother must be at least 12 calendar years older than each child, counted by
            ' DateDiff year boundaries. A mother born 1990-12-31 and a child born 2002-01-01 give
            ' 12, which passes.
            wiek_k1 = DateDiff("yyyy", data_ur_k.Value, dziecko1.Value)

            If wiek_k1 < 12 Then
                tresc = "różnica między datą urodzenia matki a datą urodzenia dziecka 1 musi wynosić co najmniej 12 lat."
                MessageBox.Show(tresc, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
                dziecko1.Focus()
                Return (False)
            End If
        End If

        If data_ur_k.Value <> Nothing And dziecko2.Value <> Nothing Then
            wiek_k2 = DateDiff("yyyy", data_ur_k.Value, dziecko2.Value)

            If wiek_k2 < 12 Then
                tresc = "różnica między datą urodzenia matki a datą urodzenia dziecka 2 musi wynosić co najmniej 12 lat."
                MessageBox.Show(tresc, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
                dziecko2.Focus()
                Return (False)
            End If
        End If


        If data_ur_k.Value <> Nothing And dziecko3.Value <> Nothing Then
            wiek_k3 = DateDiff("yyyy", data_ur_k.Value, dziecko3.Value)

            If wiek_k3 < 12 Then
                tresc = "różnica między datą urodzenia matki a datą urodzenia dziecka 3 musi wynosić co najmniej 12 lat."
                MessageBox.Show(tresc, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
                dziecko3.Focus()
                Return (False)
            End If
        End If

        If data_ur_k.Value <> Nothing And dziecko4.Value <> Nothing Then
            wiek_k4 = DateDiff("yyyy", data_ur_k.Value, dziecko4.Value)

            If wiek_k4 < 12 Then
                tresc = "różnica między datą urodzenia matki a datą urodzenia dziecka 4 musi wynosić co najmniej 12 lat."
                MessageBox.Show(tresc, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
                dziecko4.Focus()
                Return (False)
            End If
        End If

        If data_ur_k.Value <> Nothing And dziecko5.Value <> Nothing Then
            wiek_k5 = DateDiff("yyyy", data_ur_k.Value, dziecko5.Value)

            If wiek_k5 < 12 Then
                tresc = "różnica między datą urodzenia matki a datą urodzenia dziecka 5 musi wynosić co najmniej 12 lat."
                MessageBox.Show(tresc, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
                dziecko5.Focus()
                Return (False)
            End If
        End If

        If data_ur_k.Value <> Nothing And dziecko6.Value <> Nothing Then
            wiek_k6 = DateDiff("yyyy", data_ur_k.Value, dziecko6.Value)

            If wiek_k6 < 12 Then
                tresc = "różnica między datą urodzenia matki a datą urodzenia dziecka 6 musi wynosić co najmniej 12 lat."
                MessageBox.Show(tresc, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
                dziecko6.Focus()
                Return (False)
            End If
        End If

        If data_ur_k.Value <> Nothing And dziecko7.Value <> Nothing Then
            wiek_k7 = DateDiff("yyyy", data_ur_k.Value, dziecko7.Value)

            If wiek_k7 < 12 Then
                tresc = "różnica między datą urodzenia matki a datą urodzenia dziecka 7 musi wynosić co najmniej 12 lat."
                MessageBox.Show(tresc, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
                dziecko7.Focus()
                Return (False)
            End If
        End If

        If data_ur_k.Value <> Nothing And dziecko8.Value <> Nothing Then
            wiek_k8 = DateDiff("yyyy", data_ur_k.Value, dziecko8.Value)

            If wiek_k8 < 12 Then
                tresc = "różnica między datą urodzenia matki a datą urodzenia dziecka 8 musi wynosić co najmniej 12 lat."
                MessageBox.Show(tresc, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
                dziecko8.Focus()
                Return (False)
            End If
        End If

        ' poniżej kontroluje się przyczyny

        If dzial.SelectedValue = "1" Then

            ' The selected values are taken as strings so they can be compared with each other and
            ' with "N".
            wartosc1 = przy1.SelectedValue
            wartosc2 = przy2.SelectedValue
            wartosc3 = przy3.SelectedValue

            ' Slot 1 is compared with slots 2 and 3 as the values stand, so an "N" in slot 1 that
            ' matches an "N" in slot 2 or 3 is still rejected.
            If wartosc1 = wartosc2 Or wartosc1 = wartosc3 Then
                tresc = "ta sama przyczyna nie może się powtarzać."
                MessageBox.Show(tresc, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
                przy1.Focus()
                Return (False)

            ElseIf wartosc2 <> "N" And wartosc3 <> "N" And wartosc2 = wartosc3 Then
                tresc = "ta sama przyczyna nie może się powtarzać."
                MessageBox.Show(tresc, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
                przy1.Focus()
                Return (False)
            End If
        End If

        ' SelectedValue of both country lists must not be Nothing, because ToString is called on
        ' each before the "999" comparison. The error fires only when both spouses have "999"; one
        ' spouse with "999" passes.
        If kraj_m.SelectedValue.ToString.Length > 0 And kraj_k.SelectedValue.ToString.Length > 0 And kraj_m.SelectedValue = "999" And kraj_k.SelectedValue = "999" Then
            tresc = "nie może być jednocześnie zameldowanie mężczyzny kobiety jako kraj nieustalony (999)."
            MessageBox.Show(tresc, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
            kraj_m.Focus()
            Return (False)

        ElseIf data_wniesienia_pow.Value <> Nothing And data_zaw_mal.Value <> Nothing And CDate(data_wniesienia_pow.Value) < CDate(data_zaw_mal.Value) Then
            tresc = "data wniesienia powództwa/orzeczenia separacji musi być późniejsza od daty zawarcia małżeństwa."
            MessageBox.Show(tresc, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
            data_wniesienia_pow.Focus()
            Return (False)

        ElseIf data_wniesienia_pow.Value <> Nothing And data_wydania_wyroku.Value <> Nothing And CDate(data_wniesienia_pow.Value) > CDate(data_wydania_wyroku.Value) Then
            tresc = "data orzeczenia/zniesienia separacji musi być późniejsza od daty wniesienia powództwa/orzeczenia separacji."
            MessageBox.Show(tresc, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
            data_wniesienia_pow.Focus()
            Return (False)

        ElseIf data_wydania_wyroku.Value <> Nothing And CDate(data_wydania_wyroku.Value) < minData Then
            tresc = "data orzeczenia/zniesienia separacji nie może być wcześniejsza niż 1999.12.16 ani późniejsza niż rok sprawozdawczy."
            MessageBox.Show(tresc, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
            data_wydania_wyroku.Focus()
            Return (False)

        ElseIf data_wydania_wyroku.Value <> Nothing And CDate(data_wydania_wyroku.Value).Year > rok_sprawozd.Value Then
            tresc = "data orzeczenia/zniesienia separacji nie może być wcześniejsza niż 1999.12.16 ani późniejsza niż rok sprawozdawczy."
            MessageBox.Show(tresc, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
            data_wydania_wyroku.Focus()
            Return (False)

        ElseIf data_wniesienia_pow.Value <> Nothing And CDate(data_wniesienia_pow.Value).Year > rok_sprawozd.Value Then
            tresc = "data wniesienia powództwa/orzeczenia separacji nie może być późniejsza niż rok sprawozdawczy."
            MessageBox.Show(tresc, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
            data_wniesienia_pow.Focus()
            Return (False)

        ElseIf pesel_m.Text.Length > 0 And data_ur_m.Value <> Nothing Then
            ' The second argument names the person for ValPESEL, so the man's and woman's checks
            ' pass different text.
            PESEL_poprawny = ValPESEL(pesel_m.Text, "meżczyzny")

            ' No message is shown in this method when a PESEL check fails; the caller only gets
            ' False.
            If PESEL_poprawny = False Then
                Return (False)
            Else
                ' The PESEL is compared with the birth date and with the sex code, "1" for the man
                ' and "2" for the woman.
                L_poprawny = L_PESEL_dataU_plec(pesel_m.Text, data_ur_m.Value, "1", "mężczyzny")

                If L_poprawny = False Then
                    Return (False)
                End If
            End If
        End If

        ' The woman's PESEL follows the same rule as the man's: it is checked only when both the
        ' PESEL text and her birth date are filled in.
        If pesel_k.Text.Length > 0 And data_ur_k.Value <> Nothing Then
            PESEL_poprawny = ValPESEL(pesel_k.Text, "kobiety")

            If PESEL_poprawny = False Then
                Return (False)
            Else
                L_poprawny = L_PESEL_dataU_plec(pesel_k.Text, data_ur_k.Value, "2", "kobiety")

                If L_poprawny = False Then
                    Return (False)
                End If
            End If
        End If

        ' Reached only when no check above has returned, so True means every check passed.
        Return (True)

    End Function

End Class
End Namespace
