' Validates one case record on a form (marriage, separation, divorce suit, judgment, the spouses
' and up to eight children) before it is accepted. A single function runs a fixed chain of checks
' over the form's controls and reads nothing else. The first failing check shows an error box
' titled "Kontrola błędów", moves focus to one control and returns False, so the user sees only
' one problem per call. The order is: dates not in the future, years against the case year and the
' reporting year, the 1900 floor, age at marriage, children's ages, the reasons, the countries,
' the reporting window, the order of events, and finally the PESEL checks. A rule is skipped when
' a date it needs is empty.
Imports System.Data.SqlClient
Imports Logowanie

Namespace SYROVEL
Partial Public Class FrmRozwody
    Inherits Form


    ''' <summary>
    ''' Returns True only when every check passes; otherwise returns False at the first failure. It
    ''' has no As clause, so callers receive the result as Object. Because checks run top to bottom
    ''' and stop early, moving a block changes which message the user sees first when several rules
    ''' are broken.
    ''' </summary>
    Function kontrola_bledy()

        ' Holds only the text of the message about to be shown. It is overwritten before each
        ' message and is never returned.
        Dim blad As String = ""
        Dim pop_przyczyna As String
        Dim pop_przyczyna2 As String
        Dim pop_przyczyna3 As String
        Dim wiek1 As Integer
        Dim wiek2 As Integer
        Dim ro1 As Integer
        Dim ro2 As Integer
        Dim ro3 As Integer
        Dim ro4 As Integer
        Dim ro5 As Integer
        Dim ro6 As Integer
        Dim ro7 As Integer
        Dim ro8 As Integer
        Dim ro9 As Integer
        Dim ro10 As Integer
        Dim ro11 As Integer
        Dim ro13 As Integer
        Dim ro14 As Integer
        Dim ro15 As Integer
        Dim ro16 As Integer
        Dim ro17 As Integer
        Dim kontr As Boolean
        Dim kontrD2 As Boolean
        ' Lower bound used only by the separation-date check near the end of the function.
        Dim minData As New DateTime(1999, 12, 16)

        ' The five blocks from here reject any date later than the current moment. VB's And does
        ' not short-circuit, so CDate also runs on an empty value; the Nothing test alone decides
        ' whether the rule applies.
        If data_wydania_wyroku.Value <> Nothing And CDate(data_wydania_wyroku.Value) > Now Then
            blad = "data wydania wyroku nie może być późniejsza niż bieżąca data."
            MessageBox.Show(blad, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
            data_wydania_wyroku.Focus()
            Return False
        End If


        If data_wniesienia_pow.Value <> Nothing And CDate(data_wniesienia_pow.Value) > Now Then
            blad = "data wniesienia powództwa nie może być późniejsza niż bieżąca data."
            MessageBox.Show(blad, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
            data_wniesienia_pow.Focus()
            Return False
        End If


        If data_uprawo_wyroku.Value <> Nothing And CDate(data_uprawo_wyroku.Value) > Now Then
            blad = "data uprawomocnienia wyroku nie może być późniejsza niż bieżąca data."
            MessageBox.Show(blad, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
            data_uprawo_wyroku.Focus()
            Return False
        End If

        If data_zaw_mal.Value <> Nothing And CDate(data_zaw_mal.Value) > Now Then
            blad = "data zawarcia małżeństwa nie może być późniejsza niż bieżąca data."
            MessageBox.Show(blad, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
            data_zaw_mal.Focus()
            Return False
        End If

        If data_orz_sep.Value <> Nothing And CDate(data_orz_sep.Value) > Now Then
            blad = "data orzeczenia separacji nie może być późniejsza niż bieżąca data."
            MessageBox.Show(blad, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
            data_orz_sep.Focus()
            Return False
        End If

        ' Compares only the year of the filing date with rok_sprawy. Case year 2019 with filing in
        ' 2020 fails, and any date in 2019 passes.
        If data_wniesienia_pow.Value <> Nothing And CDate(data_wniesienia_pow.Value).Year > rok_sprawy.Value Then
            blad = "data wniesienia powództwa nie może być późniejsza niż rok sprawy."
            MessageBox.Show(blad, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
            data_wniesienia_pow.Focus()
            Return False
        End If

        ' The year of the marriage certificate number is read from rok_akt_usc when rd_poprzedni
        ' is checked and from usc_n3 when rd_nowy is; with neither, there is no number to check.
        ' The marriage year must not exceed the control in use, and focus goes to that same control.
        If rd_poprzedni.Checked = True Then
            If data_zaw_mal.Value <> Nothing And CDate(data_zaw_mal.Value).Year > rok_akt_usc.Value Then
                blad = "rok zawarcia małżeństwa nie może być późniejszy niż rok numeru aktu małżeństwa."
                MessageBox.Show(blad, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
                rok_akt_usc.Focus()
                Return False
            End If
        ElseIf rd_nowy.Checked = True Then
            If data_zaw_mal.Value <> Nothing And CDate(data_zaw_mal.Value).Year > usc_n3.Value Then
                blad = "rok zawarcia małżeństwa nie może być późniejszy niż rok numeru aktu małżeństwa."
                MessageBox.Show(blad, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
                usc_n3.Focus()
                Return False
            End If
        End If

        ' The marriage year may equal the reporting year but not exceed it. For example, a 2021
        ' marriage with reporting year 2020 fails.
        If data_zaw_mal.Value <> Nothing And CDate(data_zaw_mal.Value).Year > rok_sprawozd.Value Then
            blad = "rok zawarcia małżeństwa nie może być późniejszy niż rok sprawozdawczy."
            MessageBox.Show(blad, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
            rok_sprawozd.Focus()
            Return False
        End If

        ' The 1900 floor is applied separately to the marriage date and to each spouse's birth
        ' date. Each failure focuses its own date control.
        If data_zaw_mal.Value <> Nothing And CDate(data_zaw_mal.Value).Year < 1900 Then
            blad = "rok zawarcia małżeństwa nie może być wcześniejszy niż rok 1900."
            MessageBox.Show(blad, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
            data_zaw_mal.Focus()
            Return False
        End If

        If data_ur_m.Value <> Nothing And CDate(data_ur_m.Value).Year < 1900 Then
            blad = "rok urodzenia mężczyzny nie może być wcześniejszy niż rok 1900."
            MessageBox.Show(blad, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
            data_ur_m.Focus()
            Return False
        End If

        If data_ur_k.Value <> Nothing And CDate(data_ur_k.Value).Year < 1900 Then
            blad = "rok urodzenia kobiety nie może być wcześniejszy niż rok 1900."
            MessageBox.Show(blad, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
            data_ur_k.Focus()
            Return False
        End If

        ' DateDiff with "yyyy" counts calendar-year boundaries crossed, not completed years. A man
        ' born 1990-12-31 who married on 2008-01-01 yields 18 and passes at the 18 limit, though
        ' he was 17.
        If data_ur_m.Value <> Nothing And data_zaw_mal.Value <> Nothing Then
            wiek1 = DateDiff("yyyy", data_ur_m.Value, data_zaw_mal.Value)
            ' The minimum age depends on the marriage year: a 1964 marriage needs 16 and a 1965
            ' marriage needs 18. The same message is shown on both branches.
            If CDate(data_zaw_mal.Value).Year < 1965 Then
                If wiek1 < 16 Then
                    blad = "wiek mężczyzny w momencie zawarcia małżeństwa nie może być mniejszy niż 16 lat (jeżeli małżeństwo zostało zawarte przed 1965 rokiem) lub 18 lat (jeżeli w 1965 lub później)."
                    MessageBox.Show(blad, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    data_ur_m.Focus()
                    Return False
                End If
            Else
                If wiek1 < 18 Then
                    blad = "wiek mężczyzny w momencie zawarcia małżeństwa nie może być mniejszy niż 16 lat (jeżeli małżeństwo zostało zawarte przed 1965 rokiem) lub 18 lat (jeżeli w 1965 lub później)."
                    MessageBox.Show(blad, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    data_ur_m.Focus()
                    Return False
                End If
            End If
        End If

        ' The same calendar-year age count is used for the woman, with limits of 14 before 1965
        ' and 16 from 1965 on. Focus goes to her birth date.
        If data_ur_k.Value <> Nothing And data_zaw_mal.Value <> Nothing Then
            wiek2 = DateDiff("yyyy", data_ur_k.Value, data_zaw_mal.Value)
            If CDate(data_zaw_mal.Value).Year < 1965 Then
                If wiek2 < 14 Then
                    blad = "wiek kobiety w momencie zawarcia małżeństwa nie może być mniejszy niż 14 lat (jeżeli małżeństwo zostało zawarte przed 1965 rokiem) lub 16 lat (jeżeli w 1965 lub później)."
                    MessageBox.Show(blad, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    data_ur_k.Focus()
                    Return False
                End If
            Else
                If wiek2 < 16 Then
                    blad = "wiek kobiety w momencie zawarcia małżeństwa nie może być mniejszy niż 14 lat (jeżeli małżeństwo zostało zawarte przed 1965 rokiem) lub 16 lat (jeżeli w 1965 lub później)."
                    MessageBox.Show(blad, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    data_ur_k.Focus()
                    Return False
                End If
            End If
        End If

        ' Each of the eight child blocks fails only when the year count from the child's birth to
        ' the judgment date exceeds 18. A child born in 2000 passes with a judgment in 2018 (18)
        ' and fails with one in 2019 (19). The block is skipped if either date is empty.
        If dziecko1.Value <> Nothing And data_wydania_wyroku.Value <> Nothing Then
            ro1 = DateDiff("yyyy", dziecko1.Value, data_wydania_wyroku.Value)
            If ro1 > 18 Then
                blad = "różnica między datą urodzenia dziecka 1 a datą wydania prawomocnego wyroku musi być mniejsza niż 18 lat."
                MessageBox.Show(blad, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
                dziecko1.Focus()
                Return False
            End If
        End If

        If dziecko2.Value <> Nothing And data_wydania_wyroku.Value <> Nothing Then
            ro2 = DateDiff("yyyy", dziecko2.Value, data_wydania_wyroku.Value)
            If ro2 > 18 Then
                blad = "różnica między datą urodzenia dziecka 2 a datą wydania prawomocnego wyroku musi być mniejsza niż 18 lat."
                MessageBox.Show(blad, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
                dziecko2.Focus()
                Return False
            End If
        End If

        If dziecko3.Value <> Nothing And data_wydania_wyroku.Value <> Nothing Then
            ro3 = DateDiff("yyyy", dziecko3.Value, data_wydania_wyroku.Value)
            If ro3 > 18 Then
                blad = "różnica między datą urodzenia dziecka 3 a datą wydania prawomocnego wyroku musi być mniejsza niż 18 lat."
                MessageBox.Show(blad, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
                dziecko3.Focus()
                Return False
            End If
        End If

        If dziecko4.Value <> Nothing And data_wydania_wyroku.Value <> Nothing Then
            ro4 = DateDiff("yyyy", dziecko4.Value, data_wydania_wyroku.Value)
            If ro4 > 18 Then
                blad = "różnica między datą urodzenia dziecka 4 a datą wydania prawomocnego wyroku musi być mniejsza niż 18 lat."
                MessageBox.Show(blad, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
                dziecko4.Focus()
                Return False
            End If
        End If

        If dziecko5.Value <> Nothing And data_wydania_wyroku.Value <> Nothing Then
            ro5 = DateDiff("yyyy", dziecko5.Value, data_wydania_wyroku.Value)
            If ro5 > 18 Then
                blad = "różnica między datą urodzenia dziecka 5 a datą wydania prawomocnego wyroku musi być mniejsza niż 18 lat."
                MessageBox.Show(blad, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
                dziecko5.Focus()
                Return False
            End If
        End If

        If dziecko6.Value <> Nothing And data_wydania_wyroku.Value <> Nothing Then
            ro6 = DateDiff("yyyy", dziecko6.Value, data_wydania_wyroku.Value)
            If ro6 > 18 Then
                blad = "różnica między datą urodzenia dziecka 6 a datą wydania prawomocnego wyroku musi być mniejsza niż 18 lat."
                MessageBox.Show(blad, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
                dziecko6.Focus()
                Return False
            End If
        End If

        If dziecko7.Value <> Nothing And data_wydania_wyroku.Value <> Nothing Then
            ro7 = DateDiff("yyyy", dziecko7.Value, data_wydania_wyroku.Value)
            If ro7 > 18 Then
                blad = "różnica między datą urodzenia dziecka 7 a datą wydania prawomocnego wyroku musi być mniejsza niż 18 lat."
                MessageBox.Show(blad, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
                dziecko7.Focus()
                Return False
            End If
        End If

        If dziecko8.Value <> Nothing And data_wydania_wyroku.Value <> Nothing Then
            ro8 = DateDiff("yyyy", dziecko8.Value, data_wydania_wyroku.Value)
            If ro8 > 18 Then
                blad = "różnica między datą urodzenia dziecka 8 a datą wydania prawomocnego wyroku musi być mniejsza niż 18 lat."
                MessageBox.Show(blad, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
                dziecko8.Focus()
                Return False
            End If
        End If

        ' Each of the eight blocks requires at least 12 calendar-year boundaries between the
        ' woman's birth date and the child's birth date. Mother born 2000-12-31 and child born
        ' 2012-01-01 gives 12 and passes. Focus goes to the child's date, not the mother's.
        If data_ur_k.Value <> Nothing And dziecko1.Value <> Nothing Then
            ro9 = DateDiff("yyyy", data_ur_k.Value, dziecko1.Value)
            If ro9 < 12 Then
                blad = "różnica między datą urodzenia matki a datą urodzenia dziecka 1 musi wynosić co najmniej 12 lat."
                MessageBox.Show(blad, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
                dziecko1.Focus()
                Return False
            End If
        End If

        If data_ur_k.Value <> Nothing And dziecko2.Value <> Nothing Then
            ro10 = DateDiff("yyyy", data_ur_k.Value, dziecko2.Value)
            If ro10 < 12 Then
                blad = "różnica między datą urodzenia matki a datą urodzenia dziecka 2 musi wynosić co najmniej 12 lat."
                MessageBox.Show(blad, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
                dziecko2.Focus()
                Return False
            End If
        End If

        If data_ur_k.Value <> Nothing And dziecko3.Value <> Nothing Then
            ro11 = DateDiff("yyyy", data_ur_k.Value, dziecko3.Value)
            If ro11 < 12 Then
                blad = "różnica między datą urodzenia matki a datą urodzenia dziecka 3 musi wynosić co najmniej 12 lat."
                MessageBox.Show(blad, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
                dziecko3.Focus()
                Return False
            End If
        End If


        If data_ur_k.Value <> Nothing And dziecko4.Value <> Nothing Then
            ro13 = DateDiff("yyyy", data_ur_k.Value, dziecko4.Value)
            If ro13 < 12 Then
                blad = "różnica między datą urodzenia matki a datą urodzenia dziecka 4 musi wynosić co najmniej 12 lat."
                MessageBox.Show(blad, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
                dziecko4.Focus()
                Return False
            End If
        End If

        If data_ur_k.Value <> Nothing And dziecko5.Value <> Nothing Then
            ro14 = DateDiff("yyyy", data_ur_k.Value, dziecko5.Value)
            If ro14 < 12 Then
                blad = "różnica między datą urodzenia matki a datą urodzenia dziecka 5 musi wynosić co najmniej 12 lat."
                MessageBox.Show(blad, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
                dziecko5.Focus()
                Return False
            End If
        End If

        If data_ur_k.Value <> Nothing And dziecko6.Value <> Nothing Then
            ro15 = DateDiff("yyyy", data_ur_k.Value, dziecko6.Value)
            If ro15 < 12 Then
                blad = "różnica między datą urodzenia matki a datą urodzenia dziecka 6 musi wynosić co najmniej 12 lat."
                MessageBox.Show(blad, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
                dziecko6.Focus()
                Return False
            End If
        End If

        If data_ur_k.Value <> Nothing And dziecko7.Value <> Nothing Then
            ro16 = DateDiff("yyyy", data_ur_k.Value, dziecko7.Value)
            If ro16 < 12 Then
                blad = "różnica między datą urodzenia matki a datą urodzenia dziecka 7 musi wynosić co najmniej 12 lat."
                MessageBox.Show(blad, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
                dziecko7.Focus()
                Return False
            End If
        End If

        If data_ur_k.Value <> Nothing And dziecko8.Value <> Nothing Then
            ro17 = DateDiff("yyyy", data_ur_k.Value, dziecko8.Value)
            If ro17 < 12 Then
                blad = "różnica między datą urodzenia matki a datą urodzenia dziecka 8 musi wynosić co najmniej 12 lat."
                MessageBox.Show(blad, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
                dziecko8.Focus()
                Return False
            End If
        End If

        ' The selected values of the three reason lists are turned into strings. The comparisons
        ' below are plain string equality.
        pop_przyczyna = przy1.SelectedValue
        pop_przyczyna2 = przy2.SelectedValue
        pop_przyczyna3 = przy3.SelectedValue

        ' The first reason is compared with the other two without excluding "N". If przy1 is "N"
        ' and przy2 is also "N", this fails. Focus always goes to przy1, even when the clash is
        ' with a later list.
        If pop_przyczyna = pop_przyczyna2 Or pop_przyczyna = pop_przyczyna3 Then
            blad = "ta sama przyczyna nie może się powtarzać."
            MessageBox.Show(blad, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
            przy1.Focus()
            Return False
        End If

        ' Reasons two and three may both be "N". Otherwise they must differ: "N"/"N" passes, but
        ' two equal other codes fail. In that case focus still goes to przy1.
        If Not pop_przyczyna2 = "N" And Not pop_przyczyna3 = "N" And pop_przyczyna2 = pop_przyczyna3 Then
            blad = "ta sama przyczyna nie może się powtarzać."
            MessageBox.Show(blad, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
            przy1.Focus()
            Return False
        End If


        ' Rejects the record only when both spouses' country selections are "999". One "999" with
        ' any other value passes. ToString is called on both SelectedValue properties before the
        ' string comparison.
        If kraj_m.SelectedValue.ToString.Length > 0 And kraj_k.SelectedValue.ToString.Length > 0 And kraj_m.SelectedValue = "999" And kraj_k.SelectedValue = "999" Then
            blad = "nie może być jednocześnie zameldowanie mężczyzny kobiety jako kraj nieustalony (999)."
            MessageBox.Show(blad, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
            kraj_m.Focus()
            Return False
        End If

        ' The judgment year may lie at most four years before the reporting year. With reporting
        ' year 2020, 2016 passes and 2015 fails. No upper bound against the reporting year is set
        ' here; only the earlier check against the current date limits it.
        If data_wydania_wyroku.Value <> Nothing And CDate(data_wydania_wyroku.Value).Year < rok_sprawozd.Value - 4 Then
            blad = "rok wydania prawomocnego wyroku musi być równy rokowi sprawozdawczemu lub do 4 lat wstecz."
            MessageBox.Show(blad, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
            data_wydania_wyroku.Focus()
            Return False
        End If

        ' The same four-year window applies to the year the judgment became final.
        If data_uprawo_wyroku.Value <> Nothing And CDate(data_uprawo_wyroku.Value).Year < rok_sprawozd.Value - 4 Then
            blad = "rok uprawomocnienia wyroku musi być równy rokowi sprawozdawczemu lub do 4 lat wstecz."
            MessageBox.Show(blad, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
            data_uprawo_wyroku.Focus()
            Return False
        End If
        ' Together with the rok_sprawy check above, the filing year must not exceed either the
        ' case year or the reporting year. Focus goes to the filing date in both cases.
        If data_wniesienia_pow.Value <> Nothing And CDate(data_wniesienia_pow.Value).Year > rok_sprawozd.Value Then
            blad = "rok wniesienia powództwa nie może być późniejszy niż rok sprawozdawczy."
            MessageBox.Show(blad, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
            data_wniesienia_pow.Focus()
            Return False
        End If

        ' minData compares at midnight, so a separation dated on that day passes and one dated the
        ' day before fails.
        If data_orz_sep.Value <> Nothing And CDate(data_orz_sep.Value) < minData Then
            blad = "data orzeczenia separacji nie może być wcześniejsza niż 1999.12.16."
            MessageBox.Show(blad, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
            data_orz_sep.Focus()
            Return False
        End If

        ' The next five blocks enforce the order of events: marriage, then separation, then
        ' filing, then the judgment being issued, then it becoming final. Equal dates pass each
        ' comparison. A filing on the marriage date is accepted, because only a strictly earlier
        ' date fails.
        If data_wniesienia_pow.Value <> Nothing And data_zaw_mal.Value <> Nothing And CDate(data_wniesienia_pow.Value) < CDate(data_zaw_mal.Value) Then
            blad = "data wniesienia powództwa musi być późniejsza od daty zawarcia małżeństwa."
            MessageBox.Show(blad, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
            data_wniesienia_pow.Focus()
            Return False
        End If

        ' Fails when the filing date is after the judgment date. Focus goes to the filing date,
        ' not the judgment.
        If data_wniesienia_pow.Value <> Nothing And data_wydania_wyroku.Value <> Nothing And CDate(data_wniesienia_pow.Value) > CDate(data_wydania_wyroku.Value) Then
            blad = "data wydania prawomocnego wyroku musi być późniejsza od daty wniesienia powództwa."
            MessageBox.Show(blad, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
            data_wniesienia_pow.Focus()
            Return False
        End If

        ' The date the judgment became final may equal the judgment date but not precede it.
        If data_uprawo_wyroku.Value <> Nothing And data_wydania_wyroku.Value <> Nothing And CDate(data_uprawo_wyroku.Value) < CDate(data_wydania_wyroku.Value) Then
            blad = "data uprawomocnienia wyroku nie może być wcześniejsza od daty wydania prawomocnego wyroku."
            MessageBox.Show(blad, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
            data_uprawo_wyroku.Focus()
            Return False
        End If

        ' A separation ruling dated before the marriage fails. Focus goes to the separation date.
        If data_orz_sep.Value <> Nothing And data_zaw_mal.Value <> Nothing And CDate(data_orz_sep.Value) < CDate(data_zaw_mal.Value) Then
            blad = "data orzeczenia separacji musi być późniejsza od daty zawarcia małżeństwa."
            MessageBox.Show(blad, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
            data_orz_sep.Focus()
            Return False
        End If

        ' A separation ruling later than the filing date fails. With an empty filing date, the
        ' separation is checked only against the marriage.
        If data_orz_sep.Value <> Nothing And data_wniesienia_pow.Value <> Nothing And CDate(data_orz_sep.Value) > CDate(data_wniesienia_pow.Value) Then
            blad = "data wniesienia powództwa musi być późniejsza od daty orzeczenia separacji."
            MessageBox.Show(blad, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
            data_orz_sep.Focus()
            Return False
        End If

        ' The PESEL checks run only when the PESEL text is non-empty and the man's birth date is
        ' set. A PESEL entered without a birth date is not checked here. This method shows no
        ' message and sets no focus for these failures; it only returns the helper's False.
        If pesel_m.Text.Length > 0 And data_ur_m.Value <> Nothing Then
            kontr = True
            kontr = ValPESEL(pesel_m.Text, "mężczyzny")
            If kontr = False Then
                Return False
            End If

            ' This second helper runs only after ValPESEL returned True. It receives the PESEL,
            ' the birth date, "1" for the man and a label used in its own wording.
            kontr = L_PESEL_dataU_plec(pesel_m.Text, CDate(data_ur_m.Value), "1", "mężczyzny")
            If kontr = False Then
                Return False
            End If
        End If

        ' Same two-step PESEL check for the woman, passing "2" and her label. It is reached only
        ' when every earlier check, including the man's PESEL, has passed.
        If pesel_k.Text.Length > 0 And data_ur_k.Value <> Nothing Then
            kontrD2 = True
            kontrD2 = ValPESEL(pesel_k.Text, "kobiety")
            If kontrD2 = False Then
                Return False
            End If

            kontrD2 = L_PESEL_dataU_plec(pesel_k.Text, CDate(data_ur_k.Value), "2", "kobiety")
            If kontrD2 = False Then
                Return False
            End If
        End If

        ' Reached only when no block above returned False. Empty optional fields do not block
        ' success.
        Return True

    End Function

End Class
End Namespace
