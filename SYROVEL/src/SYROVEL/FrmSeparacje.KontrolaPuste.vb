' Checks that the required fields on the FrmSeparacje form have values and reports problems one at
' a time. Its single function walks the controls in a fixed order. At the first empty field it
' shows an error box, moves keyboard focus to that control and returns False; it returns True only
' when every check passes. Several rules are conditional: some fields are required only for a
' given selection in dzial, for the checked registry-office option, for a positive liczba_dzieci,
' or while the control is enabled. The function reads control state and changes nothing but focus.
Namespace SYROVEL
Partial Public Class FrmSeparacje
    Inherits Form

#Region "Kontrola niewypełnionych wartość"
    ''' <summary>
    ''' The function has no As clause, so the True or False it returns reaches the caller as an
    ''' Object holding a Boolean. Each check returns as soon as it fails, so the order of the blocks
    ''' below decides which field the user is sent to first. A later empty field is reported only
    ''' after all earlier ones are filled.
    ''' </summary>
    Function kontrola_puste()
        ' Holds the message for whichever check fails. Each failing block overwrites it just
        ' before showing it, so its starting value is never displayed.
        Dim txt As String = ""

        ' Length = 0 catches a selection whose value turns into an empty string. The same test
        ' recurs for most list-style controls below.
        If dzial.SelectedValue.ToString.Length = 0 Then
            txt = "Wartość w polu 'Dział' nie może być pusta."
            ' Every failure uses the same caption, an OK button and the error icon. The call
            ' blocks until the user dismisses the box, and only then does focus move.
            MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Focus goes to the control that failed, so the user lands on the field named in the
            ' message.
            dzial.Focus()
            ' Returning here skips all later checks, so at most one message is shown per call.
            Return False
        End If

        ' For a Date-typed Value, VB turns Nothing into the type's default value. This test, and
        ' the other date tests below, therefore fails only when the stored value equals that
        ' default.
        If data_wydania_wyroku.Value = Nothing Then
            txt = "Wartość w polu 'Data wydania wyroku' nie może być pusta."
            MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
            data_wydania_wyroku.Focus()
            Return False
        End If

        If data_wniesienia_pow.Value = Nothing Then
            txt = "Wartość w polu 'Data wniesienia powództwa' nie może być pusta."
            MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
            data_wniesienia_pow.Focus()
            Return False
        End If

        If data_zaw_mal.Value = Nothing Then
            txt = "Wartość w polu 'Data zawarcia małżeństwa' nie może być pusta."
            MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
            data_zaw_mal.Focus()
            Return False
        End If

        ' This point is reached only after the check above has accepted the marriage date, so the
        ' block's contents run whenever validation gets this far. What it demands depends on which
        ' registry-office option, rd_poprzedni or rd_nowy, is checked.
        If data_zaw_mal.Value <> Nothing Then
            ' With rd_poprzedni checked, four registry-office fields are required: voivodeship,
            ' locality, year and act number.
            If rd_poprzedni.Checked = True Then
                ' Late-bound comparison treats Nothing and an empty string as equal, so a
                ' selection that is Nothing or "" goes to the Else branch. The inner Length test
                ' covers any other value whose string form is empty.
                If woj_usc.SelectedValue <> Nothing Then
                    If woj_usc.SelectedValue.ToString.Length = 0 Then
                        txt = "Wartość w polu 'Urząd Stanu Cywilnego -> Województwo' nie może być pusta."
                        MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        woj_usc.Focus()
                        Return False
                    End If
                Else
                    ' With no usable selection, the field counts as missing only while the control
                    ' is enabled. Example: SelectedValue is Nothing and Enabled is False, so no
                    ' message is shown and the checks continue.
                    If woj_usc.Enabled = True Then
                        txt = "Wartość w polu 'Urząd Stanu Cywilnego -> Województwo' nie może być pusta."
                        MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        woj_usc.Focus()
                        Return False
                    End If
                End If
                ' Same two-branch pattern as the voivodeship check, applied to the locality box.
                If miejsc_usc.SelectedValue <> Nothing Then
                    If miejsc_usc.SelectedValue.ToString.Length = 0 Then
                        txt = "Wartość w polu 'Urząd Stanu Cywilnego -> Miejscowość (symbol siedziby)' nie może być pusta."
                        MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        miejsc_usc.Focus()
                        Return False
                    End If
                Else
                    If miejsc_usc.Enabled = True Then
                        txt = "Wartość w polu 'Urząd Stanu Cywilnego -> Miejscowość (symbol siedziby)' nie może być pusta."
                        MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        miejsc_usc.Focus()
                        Return False
                    End If
                End If
                ' Year and act number are text boxes, so emptiness is judged by Text length alone;
                ' a single space passes.
                If rok_akt_usc.Text.Length = 0 Then
                    txt = "Wartość w polu 'Urząd Stanu Cywilnego -> Rok' nie może być pusta."
                    MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    rok_akt_usc.Focus()
                    Return False
                End If

                If num_akt_usc.Text.Length = 0 Then
                    txt = "Wartość w polu 'Urząd Stanu Cywilnego -> Numer aktu' nie może być pusta."
                    MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    num_akt_usc.Focus()
                    Return False
                End If
            End If
            ' With rd_nowy checked, only its own act-number box is required. The four rd_poprzedni
            ' fields are checked only under that other option, and if neither option is checked,
            ' no registry-office field is demanded.
            If rd_nowy.Checked = True Then
                ' This check shares its message with num_akt_usc, so the user tells the two apart
                ' only by which box receives focus.
                If num_akt_usc_busc.Text.Length = 0 Then
                    txt = "Wartość w polu 'Urząd Stanu Cywilnego -> Numer aktu' nie może być pusta."
                    MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    num_akt_usc_busc.Focus()
                    Return False
                End If
            End If
        End If

        ' The filing party, fault and three cause fields are required only when dzial's selected
        ' value compares equal to "1". For any other selection this whole group is skipped.
        If dzial.SelectedValue = "1" Then
            If pow.SelectedValue.ToString.Length = 0 Then
                txt = "Wartość w polu 'Kto wniósł powództwo' nie może być pusta."
                MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
                pow.Focus()
                Return False
            End If

            ' The fault box uses the plain Length test, so a selection that turns into an empty
            ' string is rejected.
            If wina.SelectedValue.ToString.Length = 0 Then
                txt = "Wartość w polu 'Z czyjej winy orzeczono rozwód' nie może być pusta."
                MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
                wina.Focus()
                Return False
            End If

            ' All three cause boxes must have a value, not just the first. Each is reported on its
            ' own, in the order 1, 2, 3.
            If przy1.SelectedValue.ToString.Length = 0 Then
                txt = "Wartość w polu 'Przyczyny rozkładu pożycia małżeńskiego ustalone w wyroku (1)' nie może być pusta."
                MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
                przy1.Focus()
                Return False
            End If

            ' Second cause box, same rule as the first.
            If przy2.SelectedValue.ToString.Length = 0 Then
                txt = "Wartość w polu 'Przyczyny rozkładu pożycia małżeńskiego ustalone w wyroku (2)' nie może być pusta."
                MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
                przy2.Focus()
                Return False
            End If

            If przy3.SelectedValue.ToString.Length = 0 Then
                txt = "Wartość w polu 'Przyczyny rozkładu pożycia małżeńskiego ustalone w wyroku (3)' nie może być pusta."
                MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
                przy3.Focus()
                Return False
            End If
        End If

        ' A child's birth date is checked only while its control is enabled, so disabled slots are
        ' ignored. Example: with dziecko1 and dziecko2 enabled and dziecko3 to dziecko8 disabled,
        ' only the first two dates are tested. And evaluates both sides, so Value is read even for
        ' disabled controls.
        If dziecko1.Enabled And dziecko1.Value = Nothing Then
            txt = "Wartość w polu 'Data urodzenia 1 dziecka' nie może być pusta."
            MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
            dziecko1.Focus()
            Return False
        End If

        ' Same rule as the first child, repeated for each of the eight slots in ascending order.
        If dziecko2.Enabled And dziecko2.Value = Nothing Then
            txt = "Wartość w polu 'Data urodzenia 2 dziecka' nie może być pusta."
            MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
            dziecko2.Focus()
            Return False
        End If

        If dziecko3.Enabled And dziecko3.Value = Nothing Then
            txt = "Wartość w polu 'Data urodzenia 3 dziecka' nie może być pusta."
            MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
            dziecko3.Focus()
            Return False
        End If

        If dziecko4.Enabled And dziecko4.Value = Nothing Then
            txt = "Wartość w polu 'Data urodzenia 4 dziecka' nie może być pusta."
            MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
            dziecko4.Focus()
            Return False
        End If

        If dziecko5.Enabled And dziecko5.Value = Nothing Then
            txt = "Wartość w polu 'Data urodzenia 5 dziecka' nie może być pusta."
            MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
            dziecko5.Focus()
            Return False
        End If

        If dziecko6.Enabled And dziecko6.Value = Nothing Then
            txt = "Wartość w polu 'Data urodzenia 6 dziecka' nie może być pusta."
            MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
            dziecko6.Focus()
            Return False
        End If

        If dziecko7.Enabled And dziecko7.Value = Nothing Then
            txt = "Wartość w polu 'Data urodzenia 7 dziecka' nie może być pusta."
            MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
            dziecko7.Focus()
            Return False
        End If

        If dziecko8.Enabled And dziecko8.Value = Nothing Then
            txt = "Wartość w polu 'Data urodzenia 8 dziecka' nie może być pusta."
            MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
            dziecko8.Focus()
            Return False
        End If

        ' The three parental-authority boxes are required whatever liczba_dzieci holds, unlike the
        ' two questions that follow them.
        If wladz_rodz1.SelectedValue.ToString.Length = 0 Then
            txt = "Wartość w polu 'Komu powierzono wykonanie władzy rodzicielskiej - względnie w przypadku pozbawienia lub ograniczenia władzy rodzicielskiej - gdzie znajduje się dziecko ?' nie może być pusta."
            MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
            wladz_rodz1.Focus()
            Return False
        End If

        If wladz_rodz2.SelectedValue.ToString.Length = 0 Then
            txt = "Wartość w polu 'Komu powierzono wykonanie władzy rodzicielskiej - względnie w przypadku pozbawienia lub ograniczenia władzy rodzicielskiej - gdzie znajduje się dziecko ?' nie może być pusta."
            MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
            wladz_rodz2.Focus()
            Return False
        End If

        If wladz_rodz3.SelectedValue.ToString.Length = 0 Then
            txt = "Wartość w polu 'Komu powierzono wykonanie władzy rodzicielskiej - względnie w przypadku pozbawienia lub ograniczenia władzy rodzicielskiej - gdzie znajduje się dziecko ?' nie może być pusta."
            MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
            wladz_rodz3.Focus()
            Return False
        End If

        ' Required only when liczba_dzieci is above zero. Example: with a count of 0 and nothing
        ' chosen, the check passes; with a count of 2 and nothing chosen, the message appears and
        ' False is returned.
        If liczba_dzieci.Value > 0 And kto_zlozyl.SelectedValue.ToString.Length = 0 Then
            txt = "Wartość w polu 'Kto złożył wniosek o powierzenie wykonania władzy rodzicielskiej ?' nie może być pusta."
            MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
            kto_zlozyl.Focus()
            Return False
        End If

        ' Same child-count condition as the previous check, applied to porozumienie.
        If liczba_dzieci.Value > 0 And porozumienie.SelectedValue.ToString.Length = 0 Then
            txt = "Wartość w polu 'Czy rodzice przedstawili porozumienie o sposobie wykonywania władzy rodzicielskiej i utrzymywaniu kontaktów z dzieckiem: ?' nie może być pusta."
            MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
            porozumienie.Focus()
            Return False
        End If

        ' lokal_mie is always required, and its value decides whether orzeczenie_mie below must be
        ' filled.
        If lokal_mie.SelectedValue.ToString.Length = 0 Then
            txt = "Wartość w polu 'Czy małżonkowie w momenicie orzekania rozwodu zajmowali wspólny lokal mieszkaniowy ?' nie może być pusta."
            MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
            lokal_mie.Focus()
            Return False
        End If

        ' Only a lokal_mie value that compares equal to "1" makes orzeczenie_mie required; any
        ' other answer leaves it optional.
        If lokal_mie.SelectedValue = "1" And orzeczenie_mie.SelectedValue.ToString.Length = 0 Then
            txt = "Wartość w polu 'Orzeczenie sądu o mieszkaniu. Sąd:' nie może być pusta."
            MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
            orzeczenie_mie.Focus()
            Return False
        End If

        ' From here on, each personal attribute is checked for the man first, then the woman. A
        ' missing value for the woman is reported only once the man's matching field is complete.
        If data_ur_m.Value = Nothing Then
            txt = "Wartość w polu 'Data urodzenia (mężczyzna)' nie może być pusta."
            MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
            data_ur_m.Focus()
            Return False
        End If

        If data_ur_k.Value = Nothing Then
            txt = "Wartość w polu 'Data urodzenia (kobieta)' nie może być pusta."
            MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
            data_ur_k.Focus()
            Return False
        End If

        ' The PESEL text may be empty when pes_niedotyczy_m is checked. Example: empty text with
        ' the box checked passes; empty text with the box clear shows the message.
        If pesel_m.Text.Length = 0 And pes_niedotyczy_m.Checked = False Then
            txt = "Wartość w polu 'PESEL (mężczyzna)' nie może być pusta."
            MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
            pesel_m.Focus()
            Return False
        End If

        ' Same exemption for the woman, through pes_niedotyczy_k.
        If pesel_k.Text.Length = 0 And pes_niedotyczy_k.Checked = False Then
            txt = "Wartość w polu 'PESEL (kobieta)' nie może być pusta."
            MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
            pesel_k.Focus()
            Return False
        End If

        ' Education, labour-market status and source of income use the plain Length test, so they
        ' are required whatever other answers are given.
        If wyksz_m.SelectedValue.ToString.Length = 0 Then
            txt = "Wartość w polu 'Wykształcenie ukończone (mężczyzna)' nie może być pusta."
            MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
            wyksz_m.Focus()
            Return False
        End If

        If wyksz_k.SelectedValue.ToString.Length = 0 Then
            txt = "Wartość w polu 'Wykształcenie ukończone (kobieta)' nie może być pusta."
            MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
            wyksz_k.Focus()
            Return False
        End If

        ' Status is required for both people; the man's box is checked before the woman's.
        If status_m.SelectedValue.ToString.Length = 0 Then
            txt = "Wartość w polu 'Status na rynku pracy (mężczyzna)' nie może być pusta."
            MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
            status_m.Focus()
            Return False
        End If

        If status_k.SelectedValue.ToString.Length = 0 Then
            txt = "Wartość w polu 'Status na rynku pracy (kobieta)' nie może być pusta."
            MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
            status_k.Focus()
            Return False
        End If

        ' Source of income follows the same unconditional rule, man first.
        If zrodlo_m.SelectedValue.ToString.Length = 0 Then
            txt = "Wartość w polu 'Źródło utrzymania (mężczyzna)' nie może być pusta."
            MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
            zrodlo_m.Focus()
            Return False
        End If

        If zrodlo_k.SelectedValue.ToString.Length = 0 Then
            txt = "Wartość w polu 'Źródło utrzymania (kobieta)' nie może być pusta."
            MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
            zrodlo_k.Focus()
            Return False
        End If

        ' Country of residence is always required. The voivodeship, district, commune and locality
        ' boxes after it use the enabled-aware pattern, so they are skipped while disabled and
        ' empty.
        If kraj_m.SelectedValue.ToString.Length = 0 Then
            txt = "Wartość w polu 'Miejsce zamieszkania w momencie wniesienia powództwa - KRAJ (mężczyzna)' nie może być pusta."
            MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
            kraj_m.Focus()
            Return False
        End If

        If kraj_k.SelectedValue.ToString.Length = 0 Then
            txt = "Wartość w polu 'Miejsce zamieszkania w momencie wniesienia powództwa - KRAJ (kobieta)' nie może być pusta."
            MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
            kraj_k.Focus()
            Return False
        End If

        ' Same branching as the registry-office boxes: a selection that is Nothing or "" is an
        ' error only if woj_m is enabled.
        If woj_m.SelectedValue <> Nothing Then
            If woj_m.SelectedValue.ToString.Length = 0 Then
                txt = "Wartość w polu 'Miejsce zamieszkania w momencie wniesienia powództwa - WOJEWÓDZTWO (mężczyzna)' nie może być pusta."
                MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
                woj_m.Focus()
                Return False
            End If
        Else
            ' Example: woj_m enabled with nothing selected shows the message; the same box
            ' disabled with nothing selected passes on to woj_k.
            If woj_m.Enabled = True Then
                txt = "Wartość w polu 'Miejsce zamieszkania w momencie wniesienia powództwa - WOJEWÓDZTWO (mężczyzna)' nie może być pusta."
                MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
                woj_m.Focus()
                Return False
            End If
        End If

        ' The woman's voivodeship, with the same rule.
        If woj_k.SelectedValue <> Nothing Then
            If woj_k.SelectedValue.ToString.Length = 0 Then
                txt = "Wartość w polu 'Miejsce zamieszkania w momencie wniesienia powództwa - WOJEWÓDZTWO (kobieta)' nie może być pusta."
                MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
                woj_k.Focus()
                Return False
            End If
        Else
            If woj_k.Enabled = True Then
                txt = "Wartość w polu 'Miejsce zamieszkania w momencie wniesienia powództwa - WOJEWÓDZTWO (kobieta)' nie może być pusta."
                MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
                woj_k.Focus()
                Return False
            End If
        End If

        ' The district boxes follow the voivodeship pair, each reported only when empty while
        ' enabled.
        If pow_m.SelectedValue <> Nothing Then
            If pow_m.SelectedValue.ToString.Length = 0 Then
                txt = "Wartość w polu 'Miejsce zamieszkania w momencie wniesienia powództwa - POWIAT (mężczyzna)' nie może być pusta."
                MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
                pow_m.Focus()
                Return False
            End If
        Else
            If pow_m.Enabled = True Then
                txt = "Wartość w polu 'Miejsce zamieszkania w momencie wniesienia powództwa - POWIAT (mężczyzna)' nie może być pusta."
                MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
                pow_m.Focus()
                Return False
            End If
        End If

        If pow_k.SelectedValue <> Nothing Then
            If pow_k.SelectedValue.ToString.Length = 0 Then
                txt = "Wartość w polu 'Miejsce zamieszkania w momencie wniesienia powództwa - POWIAT (kobieta)' nie może być pusta."
                MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
                pow_k.Focus()
                Return False
            End If
        Else
            If pow_k.Enabled = True Then
                txt = "Wartość w polu 'Miejsce zamieszkania w momencie wniesienia powództwa - POWIAT (kobieta)' nie może być pusta."
                MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
                pow_k.Focus()
                Return False
            End If
        End If

        ' The commune boxes, same rule, man then woman.
        If gmi_m.SelectedValue <> Nothing Then
            If gmi_m.SelectedValue.ToString.Length = 0 Then
                txt = "Wartość w polu 'Miejsce zamieszkania w momencie wniesienia powództwa - GMINA (mężczyzna)' nie może być pusta."
                MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
                gmi_m.Focus()
                Return False
            End If
        Else
            If gmi_m.Enabled = True Then
                txt = "Wartość w polu 'Miejsce zamieszkania w momencie wniesienia powództwa - GMINA (mężczyzna)' nie może być pusta."
                MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
                gmi_m.Focus()
                Return False
            End If
        End If

        If gmi_k.SelectedValue <> Nothing Then
            If gmi_k.SelectedValue.ToString.Length = 0 Then
                txt = "Wartość w polu 'Miejsce zamieszkania w momencie wniesienia powództwa - GMINA (kobieta)' nie może być pusta."
                MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
                gmi_k.Focus()
                Return False
            End If
        Else
            If gmi_k.Enabled = True Then
                txt = "Wartość w polu 'Miejsce zamieszkania w momencie wniesienia powództwa - GMINA (kobieta)' nie może być pusta."
                MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
                gmi_k.Focus()
                Return False
            End If
        End If

        ' The locality boxes close the residence group with the same enabled-aware test.
        If miejsc_m.SelectedValue <> Nothing Then
            If miejsc_m.SelectedValue.ToString.Length = 0 Then
                txt = "Wartość w polu 'Miejsce zamieszkania w momencie wniesienia powództwa - MIEJSCOWOŚĆ (mężczyzna)' nie może być pusta."
                MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
                miejsc_m.Focus()
                Return False
            End If
        Else
            If miejsc_m.Enabled = True Then
                txt = "Wartość w polu 'Miejsce zamieszkania w momencie wniesienia powództwa - MIEJSCOWOŚĆ (mężczyzna)' nie może być pusta."
                MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
                miejsc_m.Focus()
                Return False
            End If
        End If

        If miejsc_k.SelectedValue <> Nothing Then
            If miejsc_k.SelectedValue.ToString.Length = 0 Then
                txt = "Wartość w polu 'Miejsce zamieszkania w momencie wniesienia powództwa - MIEJSCOWOŚĆ (kobieta)' nie może być pusta."
                MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
                miejsc_k.Focus()
                Return False
            End If
        Else
            If miejsc_k.Enabled = True Then
                txt = "Wartość w polu 'Miejsce zamieszkania w momencie wniesienia powództwa - MIEJSCOWOŚĆ (kobieta)' nie może być pusta."
                MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
                miejsc_k.Focus()
                Return False
            End If
        End If

        ' Citizenship, like country, is required for both people with no conditions.
        If obyw_m.SelectedValue.ToString.Length = 0 Then
            txt = "Wartość w polu 'Obywatelstwo (mężczyzna)' nie może być pusta."
            MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
            obyw_m.Focus()
            Return False
        End If

        If obyw_k.SelectedValue.ToString.Length = 0 Then
            txt = "Wartość w polu 'Obywatelstwo (kobieta)' nie może być pusta."
            MessageBox.Show(txt, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
            obyw_k.Focus()
            Return False
        End If

        ' Reached only when no earlier check returned. Every unconditional field then has a value,
        ' and every conditional one was either filled or exempt under its rule.
        Return True

    End Function

#End Region

End Class
End Namespace
