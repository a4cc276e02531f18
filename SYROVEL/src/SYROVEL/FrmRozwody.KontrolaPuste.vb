' Checks that the required fields of the divorce-record form are filled in, and stops at the first
' empty one. Each failed check shows an error box naming the field, moves focus to that control
' and returns False. It returns True only when every check passes. Some fields are required only
' under conditions: the registry-act fields depend on which of two radio buttons is checked, the
' separation date on the separation answer, the child dates on whether their controls are enabled,
' and the custody and housing follow-ups on the child count and the shared-home answer.
Namespace SYROVEL
Partial Public Class FrmRozwody
    Inherits Form

#Region "Kontrola wartości pustych"
  ''' <summary>
  ''' Declared without a return type, so the function returns an Object holding a boxed Boolean:
  ''' False on the first missing field, True otherwise. The checks run top to bottom, so the first
  ''' failure decides which message appears and which control gets focus. Reordering the blocks
  ''' changes which field the user is sent to when several are empty.
  ''' </summary>
  Public Function kontrola_puste()
    ' blad only carries the message for the current failure. Each failing block overwrites it and
    ' nothing is collected, so at most one message is shown per call.
    Dim blad As String = ""
    ' Date fields are compared with Nothing. For a value-typed Value property, this compares
    ' against the type's default value, so a control still holding that default counts as empty.
    If data_wydania_wyroku.Value = Nothing Then
      blad = "Wartość w polu 'Data wydania wyroku' nie może być pusta."
      MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
      data_wydania_wyroku.Focus()
      Return False
    End If
    If data_uprawo_wyroku.Value = Nothing Then
      blad = "Wartość w polu 'Data uprawomocnienia wyroku' nie może być pusta."
      MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
      data_uprawo_wyroku.Focus()
      Return False
    End If
    If data_wniesienia_pow.Value = Nothing Then
      blad = "Wartość w polu 'Data wniesienia powództwa' nie może być pusta."
      MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
      data_wniesienia_pow.Focus()
      Return False
    End If
    If data_zaw_mal.Value = Nothing Then
      blad = "Wartość w polu 'Data zawarcia małżeństwa' nie może być pusta."
      MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
      data_zaw_mal.Focus()
      Return False
    End If
    If data_zaw_mal.Value <> Nothing Then
      ' When rd_poprzedni is checked, the full registry reference is required: voivodeship,
      ' locality, year and act number. When rd_nowy is checked, only num_akt_usc_busc is required.
      ' If neither button is checked, none of these fields is tested.
      If rd_poprzedni.Checked = True Then
        ' Two-step test for combos that can be switched off. If SelectedValue is set, its text
        ' must be non-empty. If it is Nothing, the field fails only while the combo is enabled, so
        ' a disabled combo with no selection passes. Example: woj_usc enabled with no selection
        ' fails here, while the same combo disabled lets the check move on to miejsc_usc.
        If woj_usc.SelectedValue <> Nothing Then
          If woj_usc.SelectedValue.ToString.Length = 0 Then
            blad = "Wartość w polu 'Urząd Stanu Cywilnego -> Województwo' nie może być pusta."
            MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
            woj_usc.Focus()
            Return False
          End If
        ElseIf woj_usc.Enabled = True Then
          blad = "Wartość w polu 'Urząd Stanu Cywilnego -> Województwo' nie może być pusta."
          MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
          woj_usc.Focus()
          Return False
        End If
        If miejsc_usc.SelectedValue <> Nothing Then
          If miejsc_usc.SelectedValue.ToString.Length = 0 Then
            blad = "Wartość w polu 'Urząd Stanu Cywilnego -> Miejscowość (symbol siedziby)' nie może być pusta."
            MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
            miejsc_usc.Focus()
            Return False
          End If
        ElseIf miejsc_usc.Enabled = True Then
          blad = "Wartość w polu 'Urząd Stanu Cywilnego -> Miejscowość (symbol siedziby)' nie może być pusta."
          MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
          miejsc_usc.Focus()
          Return False
        End If
        ' Year and act number are text boxes, so emptiness is judged by Text length alone. Any
        ' non-empty text passes, including text made only of spaces.
        If rok_akt_usc.Text.Length = 0 Then
          blad = "Wartość w polu 'Urząd Stanu Cywilnego -> Rok' nie może być pusta."
          MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
          rok_akt_usc.Focus()
          Return False
        End If
        If num_akt_usc.Text.Length = 0 Then
          blad = "Wartość w polu 'Urząd Stanu Cywilnego -> Numer aktu' nie może być pusta."
          MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
          num_akt_usc.Focus()
          Return False
        End If
      End If
      If rd_nowy.Checked = True Then
        ' This message is the same as the one for num_akt_usc, so the user can tell the two fields
        ' apart only by which control receives focus.
        If num_akt_usc_busc.Text.Length = 0 Then
          blad = "Wartość w polu 'Urząd Stanu Cywilnego -> Numer aktu' nie może być pusta."
          MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
          num_akt_usc_busc.Focus()
          Return False
        End If

      End If
    End If
    ' These plain combo checks call ToString on SelectedValue without testing for Nothing first,
    ' so these combos must have a SelectedValue whenever this runs. An empty-string value is what
    ' marks the unanswered state.
    If czy_separacja.SelectedValue.ToString.Length = 0 Then
      blad = "Wartość w polu 'Czy małżeństwo pozostało w prawnie orzeczonej separacji ?' nie może być pusta."
      MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
      czy_separacja.Focus()
      Return False
    End If
    ' The separation date is required only when the separation answer equals the number 1. Any
    ' other answer skips data_orz_sep entirely. The housing answer further down is compared with
    ' the string "1" instead, and with late binding both comparisons convert the selected value
    ' before comparing.
    If czy_separacja.SelectedValue = 1 Then
      If data_orz_sep.Value = Nothing Then
        blad = "Wartość w polu 'Data orzeczenia separacji' nie może być pusta."
        MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
        data_orz_sep.Focus()
        Return False
      End If
    End If
    If pow.SelectedValue.ToString.Length = 0 Then
      blad = "Wartość w polu 'Kto wniósł powództwo' nie może być pusta."
      MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
      pow.Focus()
      Return False
    End If
    If wina.SelectedValue.ToString.Length = 0 Then
      blad = "Wartość w polu 'Z czyjej winy orzeczono rozwód' nie może być pusta."
      MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
      wina.Focus()
      Return False
    End If
    If orzecz_pow.SelectedValue.ToString.Length = 0 Then
      blad = "Wartość w polu 'Orzeczenie rozwody nastąpiło z powództwa' nie może być pusta."
      MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
      orzecz_pow.Focus()
      Return False
    End If
    ' All three cause combos are required on every call; none of them is skipped based on the
    ' answers in the others.
    If przy1.SelectedValue.ToString.Length = 0 Then
      blad = "Wartość w polu 'Przyczyny rozkładu pożycia małżeńskiego ustalone w wyroku (1)' nie może być pusta."
      MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
      przy1.Focus()
      Return False
    End If
    If przy2.SelectedValue.ToString.Length = 0 Then
      blad = "Wartość w polu 'Przyczyny rozkładu pożycia małżeńskiego ustalone w wyroku (2)' nie może być pusta."
      MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
      przy2.Focus()
      Return False
    End If
    If przy3.SelectedValue.ToString.Length = 0 Then
      blad = "Wartość w polu 'Przyczyny rozkładu pożycia małżeńskiego ustalone w wyroku (3)' nie może być pusta."
      MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
      przy3.Focus()
      Return False
    End If
    ' A child's birth date is checked only while its picker is enabled, so the number of enabled
    ' pickers sets how many dates are required. Example: with dziecko1 to dziecko3 enabled and
    ' dziecko2 empty, the message for the second child appears and dziecko3 is never reached. And
    ' evaluates both sides, so Value is read even for a disabled picker, but it only affects the
    ' result when Enabled is True.
    If dziecko1.Enabled = True And dziecko1.Value = Nothing Then
      blad = "Wartość w polu 'Data urodzenia 1 dziecka' nie może być pusta."
      MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
      dziecko1.Focus()
      Return False
    End If
    If dziecko2.Enabled = True And dziecko2.Value = Nothing Then
      blad = "Wartość w polu 'Data urodzenia 2 dziecka' nie może być pusta."
      MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
      dziecko2.Focus()
      Return False
    End If
    If dziecko3.Enabled = True And dziecko3.Value = Nothing Then
      blad = "Wartość w polu 'Data urodzenia 3 dziecka' nie może być pusta."
      MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
      dziecko3.Focus()
      Return False
    End If
    If dziecko4.Enabled = True And dziecko4.Value = Nothing Then
      blad = "Wartość w polu 'Data urodzenia 4 dziecka' nie może być pusta."
      MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
      dziecko4.Focus()
      Return False
    End If
    If dziecko5.Enabled = True And dziecko5.Value = Nothing Then
      blad = "Wartość w polu 'Data urodzenia 5 dziecka' nie może być pusta."
      MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
      dziecko5.Focus()
      Return False
    End If
    If dziecko6.Enabled = True And dziecko6.Value = Nothing Then
      blad = "Wartość w polu 'Data urodzenia 6 dziecka' nie może być pusta."
      MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
      dziecko6.Focus()
      Return False
    End If
    If dziecko7.Enabled = True And dziecko7.Value = Nothing Then
      blad = "Wartość w polu 'Data urodzenia 7 dziecka' nie może być pusta."
      MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
      dziecko7.Focus()
      Return False
    End If
    If dziecko8.Enabled = True And dziecko8.Value = Nothing Then
      blad = "Wartość w polu 'Data urodzenia 8 dziecka' nie może być pusta."
      MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
      dziecko8.Focus()
      Return False
    End If
    ' The three custody combos are checked regardless of liczba_dzieci or which child pickers are
    ' enabled, so each needs a non-empty value even when there are no children. All three share
    ' one message and differ only in which control gets focus.
    If wladz_rodz1.SelectedValue.ToString.Length = 0 Then
      blad = "Wartość w polu 'Komu powierzono wykonanie władzy rodzicielskiej - względnie w przypadku pozbawienia lub ograniczenia władzy rodzicielskiej - gdzie znajduje się dziecko ?' nie może być pusta."
      MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
      wladz_rodz1.Focus()
      Return False
    End If
    If wladz_rodz2.SelectedValue.ToString.Length = 0 Then
      blad = "Wartość w polu 'Komu powierzono wykonanie władzy rodzicielskiej - względnie w przypadku pozbawienia lub ograniczenia władzy rodzicielskiej - gdzie znajduje się dziecko ?' nie może być pusta."
      MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
      wladz_rodz2.Focus()
      Return False
    End If
    If wladz_rodz3.SelectedValue.ToString.Length = 0 Then
      blad = "Wartość w polu 'Komu powierzono wykonanie władzy rodzicielskiej - względnie w przypadku pozbawienia lub ograniczenia władzy rodzicielskiej - gdzie znajduje się dziecko ?' nie może być pusta."
      MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
      wladz_rodz3.Focus()
      Return False
    End If
    ' These two questions are required only when liczba_dzieci is above zero. And does not
    ' short-circuit, so ToString still runs on kto_zlozyl and porozumienie when there are no
    ' children, and their SelectedValue must exist even then. Example: with liczba_dzieci at 0 the
    ' left side is False, so an empty combo passes; with liczba_dzieci at 2 and kto_zlozyl empty,
    ' the check fails.
    If liczba_dzieci.Value > 0 And kto_zlozyl.SelectedValue.ToString.Length = 0 Then
      blad = "Wartość w polu 'Kto złożył wniosek o powierzenie wykonania władzy rodzicielskiej ?' nie może być pusta."
      MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
      kto_zlozyl.Focus()
      Return False
    End If
    If liczba_dzieci.Value > 0 And porozumienie.SelectedValue.ToString.Length = 0 Then
      blad = "Wartość w polu 'Czy rodzice przedstawili porozumienie o sposobie wykonywania władzy rodzicielskiej i utrzymywaniu kontaktów z dzieckiem: ?' nie może być pusta."
      MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
      porozumienie.Focus()
      Return False
    End If
    If lokal_mie.SelectedValue.ToString.Length = 0 Then
      blad = "Wartość w polu 'Czy małżonkowie w momenicie orzekania rozwodu zajmowali wspólny lokal mieszkaniowy ?' nie może być pusta."
      MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
      lokal_mie.Focus()
      Return False
    End If
    ' The court ruling on the flat is required only when lokal_mie holds "1"; any other answer,
    ' such as "2", leaves orzeczenie_mie optional. lokal_mie itself was already checked as
    ' non-empty just above, so a value exists to compare.
    If lokal_mie.SelectedValue = "1" And orzeczenie_mie.SelectedValue.ToString.Length = 0 Then
      blad = "Wartość w polu 'Orzeczenie sądu o mieszkaniu. Sąd:' nie może być pusta."
      MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
      orzeczenie_mie.Focus()
      Return False
    End If
    If data_ur_m.Value = Nothing Then
      blad = "Wartość w polu 'Data urodzenia (mężczyzna)' nie może być pusta."
      MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
      data_ur_m.Focus()
      Return False
    End If
    If data_ur_k.Value = Nothing Then
      blad = "Wartość w polu 'Data urodzenia (kobieta)' nie może być pusta."
      MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
      data_ur_k.Focus()
      Return False
    End If
    ' PESEL may stay empty only when the matching not-applicable box is ticked. A typed PESEL
    ' passes whatever the state of the box, and its content is not checked here beyond being
    ' non-empty.
    If pesel_m.Text.Length = 0 And pes_niedotyczy_m.Checked = False Then
      blad = "Wartość w polu 'PESEL (mężczyzna)' nie może być pusta."
      MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
      pesel_m.Focus()
      Return False
    End If
    If pesel_k.Text.Length = 0 And pes_niedotyczy_k.Checked = False Then
      blad = "Wartość w polu 'PESEL (kobieta)' nie może być pusta."
      MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
      pesel_k.Focus()
      Return False
    End If
    ' Education, labour-market status, income source, country and citizenship all use the plain
    ' combo check, alternating man then woman. In each pair the man's field is therefore reported
    ' first when both are empty.
    If wyksz_m.SelectedValue.ToString.Length = 0 Then
      blad = "Wartość w polu 'Wykształcenie ukończone (mężczyzna)' nie może być pusta."
      MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
      wyksz_m.Focus()
      Return False
    End If
    If wyksz_k.SelectedValue.ToString.Length = 0 Then
      blad = "Wartość w polu 'Wykształcenie ukończone (kobieta)' nie może być pusta."
      MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
      wyksz_k.Focus()
      Return False
    End If
    If status_m.SelectedValue.ToString.Length = 0 Then
      blad = "Wartość w polu 'Status na rynku pracy (mężczyzna)' nie może być pusta."
      MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
      status_m.Focus()
      Return False
    End If
    If status_k.SelectedValue.ToString.Length = 0 Then
      blad = "Wartość w polu 'Status na rynku pracy (kobieta)' nie może być pusta."
      MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
      status_k.Focus()
      Return False
    End If
    If zrodlo_m.SelectedValue.ToString.Length = 0 Then
      blad = "Wartość w polu 'Źródło utrzymania (mężczyzna)' nie może być pusta."
      MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
      zrodlo_m.Focus()
      Return False
    End If
    If zrodlo_k.SelectedValue.ToString.Length = 0 Then
      blad = "Wartość w polu 'Źródło utrzymania (kobieta)' nie może być pusta."
      MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
      zrodlo_k.Focus()
      Return False
    End If
    If kraj_m.SelectedValue.ToString.Length = 0 Then
      blad = "Wartość w polu 'Miejsce zamieszkania w momencie wniesienia powództwa - KRAJ (mężczyzna)' nie może być pusta."
      MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
      kraj_m.Focus()
      Return False
    End If
    If kraj_k.SelectedValue.ToString.Length = 0 Then
      blad = "Wartość w polu 'Miejsce zamieszkania w momencie wniesienia powództwa - KRAJ (kobieta)' nie może być pusta."
      MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
      kraj_k.Focus()
      Return False
    End If
    ' The residence fields go from voivodeship through county and commune down to locality, each
    ' using the same set-or-disabled test as the registry combos. A value that is present must be
    ' non-empty, and a missing value fails only while the combo is enabled. At each level the
    ' man's field is checked before the woman's, so an empty voivodeship for the woman is reported
    ' before an empty county for the man.
    If woj_m.SelectedValue <> Nothing Then
      If woj_m.SelectedValue.ToString.Length = 0 Then
        blad = "Wartość w polu 'Miejsce zamieszkania w momencie wniesienia powództwa - WOJEWÓDZTWO (mężczyzna)' nie może być pusta."
        MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
        woj_m.Focus()
        Return False
      End If
    ElseIf woj_m.Enabled = True Then
      blad = "Wartość w polu 'Miejsce zamieszkania w momencie wniesienia powództwa - WOJEWÓDZTWO (mężczyzna)' nie może być pusta."
      MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
      woj_m.Focus()
      Return False
    End If
    If woj_k.SelectedValue <> Nothing Then
      If woj_k.SelectedValue.ToString.Length = 0 Then
        blad = "Wartość w polu 'Miejsce zamieszkania w momencie wniesienia powództwa - WOJEWÓDZTWO (kobieta)' nie może być pusta."
        MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
        woj_k.Focus()
        Return False
      End If
    ElseIf woj_k.Enabled = True Then
      blad = "Wartość w polu 'Miejsce zamieszkania w momencie wniesienia powództwa - WOJEWÓDZTWO (kobieta)' nie może być pusta."
      MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
      woj_k.Focus()
      Return False
    End If
    If pow_m.SelectedValue <> Nothing Then
      If pow_m.SelectedValue.ToString.Length = 0 Then
        blad = "Wartość w polu 'Miejsce zamieszkania w momencie wniesienia powództwa - POWIAT (mężczyzna)' nie może być pusta."
        MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
        pow_m.Focus()
        Return False
      End If
    ElseIf pow_m.Enabled = True Then
      blad = "Wartość w polu 'Miejsce zamieszkania w momencie wniesienia powództwa - POWIAT (mężczyzna)' nie może być pusta."
      MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
      pow_m.Focus()
      Return False
    End If
    If pow_k.SelectedValue <> Nothing Then
      If pow_k.SelectedValue.ToString.Length = 0 Then
        blad = "Wartość w polu 'Miejsce zamieszkania w momencie wniesienia powództwa - POWIAT (kobieta)' nie może być pusta."
        MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
        pow_k.Focus()
        Return False
      End If
    ElseIf pow_k.Enabled = True Then
      blad = "Wartość w polu 'Miejsce zamieszkania w momencie wniesienia powództwa - POWIAT (kobieta)' nie może być pusta."
      MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
      pow_k.Focus()
      Return False
    End If
    If gmi_m.SelectedValue <> Nothing Then
      If gmi_m.SelectedValue.ToString.Length = 0 Then
        blad = "Wartość w polu 'Miejsce zamieszkania w momencie wniesienia powództwa - GMINA (mężczyzna)' nie może być pusta."
        MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
        gmi_m.Focus()
        Return False
      End If
    ElseIf gmi_m.Enabled = True Then
      blad = "Wartość w polu 'Miejsce zamieszkania w momencie wniesienia powództwa - GMINA (mężczyzna)' nie może być pusta."
      MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
      gmi_m.Focus()
      Return False
    End If
    If gmi_k.SelectedValue <> Nothing Then
      If gmi_k.SelectedValue.ToString.Length = 0 Then
        blad = "Wartość w polu 'Miejsce zamieszkania w momencie wniesienia powództwa - GMINA (kobieta)' nie może być pusta."
        MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
        gmi_k.Focus()
        Return False
      End If
    ElseIf gmi_k.Enabled = True Then
      blad = "Wartość w polu 'Miejsce zamieszkania w momencie wniesienia powództwa - GMINA (kobieta)' nie może być pusta."
      MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
      gmi_k.Focus()
      Return False
    End If
    If miejsc_m.SelectedValue <> Nothing Then
      If miejsc_m.SelectedValue.ToString.Length = 0 Then
        blad = "Wartość w polu 'Miejsce zamieszkania w momencie wniesienia powództwa - MIEJSCOWOŚĆ (mężczyzna)' nie może być pusta."
        MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
        miejsc_m.Focus()
        Return False
      End If
    ElseIf miejsc_m.Enabled = True Then
      blad = "Wartość w polu 'Miejsce zamieszkania w momencie wniesienia powództwa - MIEJSCOWOŚĆ (mężczyzna)' nie może być pusta."
      MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
      miejsc_m.Focus()
      Return False
    End If
    If miejsc_k.SelectedValue <> Nothing Then
      If miejsc_k.SelectedValue.ToString.Length = 0 Then
        blad = "Wartość w polu 'Miejsce zamieszkania w momencie wniesienia powództwa - MIEJSCOWOŚĆ (kobieta)' nie może być pusta."
        MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
        miejsc_k.Focus()
        Return False
      End If
    ElseIf miejsc_k.Enabled = True Then
      blad = "Wartość w polu 'Miejsce zamieszkania w momencie wniesienia powództwa - MIEJSCOWOŚĆ (kobieta)' nie może być pusta."
      MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
      miejsc_k.Focus()
      Return False
    End If
    If obyw_m.SelectedValue.ToString.Length = 0 Then
      blad = "Wartość w polu 'Obywatelstwo (mężczyzna)' nie może być pusta."
      MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
      obyw_m.Focus()
      Return False
    End If
    If obyw_k.SelectedValue.ToString.Length = 0 Then
      blad = "Wartość w polu 'Obywatelstwo (kobieta)' nie może być pusta."
      MessageBox.Show(blad, "Kontrola niewypełnionych wartości", MessageBoxButtons.OK, MessageBoxIcon.Error)
      obyw_k.Focus()
      Return False
    End If
    ' Reached only when no block returned early. True therefore means every required field is
    ' filled, along with every conditionally required field whose condition held.
    Return True
  End Function
#End Region

End Class
End Namespace
