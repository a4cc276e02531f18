Imports System.ServiceModel

Namespace SYROVEL
Partial Public Class FrmSeparacje
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Counts whole years from startDate to endDate by comparing only year, month and day, so the
    ''' time of day has no effect. The end date comes first: an end before the start gives a
    ''' negative count, so 2024-05-10 to 2024-05-11 gives -1.
    ''' </summary>
    Public Function YearsBetween(ByVal endDate As Date, ByVal startDate As Date) As Integer
        ' Birthday-style count: 2000-05-10 to 2024-05-09 gives 23.
        Dim tRet As Integer = endDate.Year - startDate.Year
        ' If the end month comes before the start month, this year's anniversary has not been
        ' reached, so one year is taken off the plain year difference.
        If (endDate.Month < startDate.Month) Then
            tRet -= 1
        ElseIf (endDate.Month = startDate.Month) Then
            ' A 29 February start only completes a year on 1 March in non-leap years.
            If (endDate.Day < startDate.Day) Then
                tRet -= 1
            End If
        End If

        ' When the months are equal and the end day is the same as or later than the start day,
        ' the plain year difference stands, so the same date in a later year counts fully.
        Return tRet
    End Function

    Private Sub FrmSeparacje_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Raised on every close; 2 marks the D-S1 card (FrmRozwody passes 1).
        RaiseEvent exitFormStatus(Me, New exitHandler(False, 2))
    End Sub

    ''' <summary>
    ''' As FrmRozwody_Load, for the lists this card has (no czy_separacja, orzecz_pow) plus dzial.
    ''' </summary>
    Private Sub FrmSeparacje_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Saving, adding and the child fields stay disabled until a case reference is set.
        ToolStripButton1.Enabled = False
        ' These are only starting states: sygn at the end of Load sets dopisz and, for a stored
        ' card, ToolStripButton1 again.
        dopisz.Enabled = False
        ' A stored card overwrites this with its ld column in laduj_dokument.
        liczba_dzieci.Value = 0
        ' The eight child birth-date controls and three wladz_rodz lists start disabled, and
        ' laduj_dokument still writes stored values into them.
        For Each c As Control In {dziecko1, dziecko2, dziecko3, dziecko4, dziecko5, dziecko6, dziecko7, dziecko8, wladz_rodz1, wladz_rodz2, wladz_rodz3}
            c.Enabled = False
        Next

        ' The status bar carries the session context used across the form: label 1 is the court
        ' symbol (saved as siedzs), label 2 the department number and label 3 the department
        ' designation.
        nr_wydz_sadu.Text = ToolStripStatusLabel2.Text
        ' skalar returns a single value, here the voivodeship name for the court symbol and
        ' department number taken from the status bar.
        nazwa_wojew.Value = skalar(_connectionString, "select nazwa_woj from vw_sady_wojewodztwa where symbol=@symbol and nr_wydz=@nr_wydz", New SqlClient.SqlParameter("@symbol", ToolStripStatusLabel1.Text), New SqlClient.SqlParameter("@nr_wydz", ToolStripStatusLabel2.Text))
        ' Both years default to the current year, so the check in dopisz_Click that the case year
        ' is not after the reporting year passes until one of them is edited.
        rok_sprawozd.Text = Now.Year.ToString
        rok_sprawy.Text = Now.Year.ToString
        ' An empty case number keeps dopisz disabled in sygn until a number is typed.
        nr_sprawy.Text = ""

        ' The "RC" department may use both designations, and any other department only "-C".
        Dim dst As New Dictionary(Of String, String)
        ' With "RC" the list gets "RC" then "-C"; with any other non-empty text only "-C"; with an
        ' empty label no entry is added, so ozn_wyd_sadu has nothing to select and adds nothing to
        ' the reference.
        If ToolStripStatusLabel3.Text = "RC" Then dst.Add("RC", "RC")
        If ToolStripStatusLabel3.Text.Length > 0 Then dst.Add("-C", "-C")
        ozn_wyd_sadu.DisplayMember = "Key"
        ozn_wyd_sadu.ValueMember = "Value"
        ' Key is shown and Value is stored; both are the same text, so SelectedValue is the
        ' designation itself.
        ozn_wyd_sadu.DataSource = New BindingSource(dst, Nothing)
        ' The quarters are strings so that the kw column read back as text in laduj_dokument
        ' matches a value.
        Dim dkw As New Dictionary(Of String, String) From {{"1", "1"}, {"2", "2"}, {"3", "3"}, {"4", "4"}}
        kwartal_sprawozd.DisplayMember = "Key"
        kwartal_sprawozd.ValueMember = "Value"
        kwartal_sprawozd.DataSource = New BindingSource(dkw, Nothing)

        ' Each code list comes from usc_kody filtered by its grupa, with kod_nume as the stored
        ' value and nazwa as the shown text.
        laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=1", kto_zlozyl)
        laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=3", pow)
        laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=4", wina)
        ' Only the first cause list leaves out the code 'N'; the second and third lists keep it
        ' and are loaded the same way as each other.
        laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=7 and kod_nume<>'N' order by sort", przy1, True)
        laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=7 order by sort", przy2, True)
        laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=7 order by sort", przy3, True)
        przy2.SelectedValue = ""
        przy3.SelectedValue = ""
        ' Loaded after the lists it locks: "" (none chosen yet) and "2" lock and clear them.
        laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=904 order by sort", dzial)
        laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=2", porozumienie)
        laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=2", lokal_mie)
        ' This list offers a single entry, the code 'N'.
        laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=902 and kod_nume='N'", orzeczenie_mie)
        laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=9", wyksz_m)
        laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=9", wyksz_k)
        ' Both status lists offer only the codes A, B, C, D and N.
        laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=903 and kod_nume in ('A','B','C','D','N')", status_m)
        laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=903 and kod_nume in ('A','B','C','D','N')", status_k)
        ' Countries of residence leave out symbol 997 and show each name with its symbol in
        ' parentheses, sorted by sort and then by name.
        laduj_do_combo(_connectionString, "select symbol, nazwa + ' (' + symbol + ')' as nazwa from kraje where symbol<>997 order by sort, nazwa", kraj_m)
        laduj_do_combo(_connectionString, "select symbol, nazwa + ' (' + symbol + ')' as nazwa from kraje where symbol<>997 order by sort, nazwa", kraj_k)
        ' The citizenship lists use nazwapl and only the kraje rows with obyw=1.
        laduj_do_combo(_connectionString, "select symbol, nazwapl + ' (' + symbol + ')' as nazwa from kraje where obyw=1 order by sort, nazwa", obyw_m)
        laduj_do_combo(_connectionString, "select symbol, nazwapl + ' (' + symbol + ')' as nazwa from kraje where obyw=1 order by sort, nazwa", obyw_k)
        laduj_do_combo_terc(_connectionString, SQL_WOJ, woj_usc)

        ' The card is loaded only after every list is filled, so its values find their items.
        If Not _new_record Then laduj_dokument()
        ' Called after laduj_dokument, so it sees whichever act-number radio button the stored
        ' card has checked.
        format_aktu(rd_nowy, rd_poprzedni, panel_nowy, panel_stary)
        ' sygn both builds the reference and applies the enabled states for a new or a stored
        ' card, so it has to run after the card is loaded.
        sygnatura_sprawy.Value = sygn()
    End Sub

    ''' <summary>
    ''' As FrmRozwody.laduj_dokument, from table separacje: the stored card into its controls.
    ''' </summary>
    Sub laduj_dokument()
        ' The connection is closed on the normal path and again in Finally; Close on a connection
        ' that is already closed does not throw.
        Dim cn As New SqlClient.SqlConnection(_connectionString)
        Try
            cn.Open()
            ' The five key columns are the ones ToolStripButton1_Click writes from _siedzs,
            ' _nr_wydz, _ozn_wydz, _nr_spr and _rok_spr, so a saved card is found again by the
            ' same values.
            Dim cmd As New SqlClient.SqlCommand("select * from separacje where siedzs=@siedzs and nr_wydz=@nr_wydz and ozn_wydz=@ozn_wydz and nr_spr=@nr_spr and rok_spr=@rok_spr", cn)
            ' A key field that is Nothing is sent as an empty string.
            cmd.Parameters.AddWithValue("@siedzs", If(_siedzs, ""))
            cmd.Parameters.AddWithValue("@nr_wydz", If(_nr_wydz, ""))
            cmd.Parameters.AddWithValue("@ozn_wydz", If(_ozn_wydz, ""))
            cmd.Parameters.AddWithValue("@nr_spr", If(_nr_spr, ""))
            cmd.Parameters.AddWithValue("@rok_spr", If(_rok_spr, ""))
            Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
            ' Only the first matching row is read; if none matches, the controls keep the defaults
            ' set in Load.
            If dr.Read() Then
                ' The rezerwa columns are not shown in any control; they are kept in these globals
                ' and written back as they are on save.
                global_rezerwa1 = dr.Item("rezerwa1").ToString
                global_rezerwa2 = dr.Item("rezerwa2").ToString
                global_rezerwa3 = dr.Item("rezerwa3").ToString
                nr_wydz_sadu.Value = dr.Item("nr_wydz").ToString
                ozn_wyd_sadu.SelectedValue = dr.Item("ozn_wydz").ToString
                nr_sprawy.Value = dr.Item("nr_spr").ToString
                rok_sprawy.Value = dr.Item("rok_spr").ToString
                rok_sprawozd.Value = dr.Item("rok").ToString
                kwartal_sprawozd.SelectedValue = dr.Item("kw").ToString
                ' The number is padded to four digits, so a case number of 42 becomes "0042".
                s2.Text = nr_sprawy.Value.ToString.PadLeft(4, "0"c)
                ' The last two characters of a four-digit year are taken, so "2024" gives "24".
                s3.Value = rok_sprawy.Value.ToString.Substring(2, 2)
                dzial.SelectedValue = dr.Item("dzial").ToString

                ' A date column's NULL (DBNull) clears its calendar.
                data_wydania_wyroku.Value = dr.Item("dwyr")
                data_wniesienia_pow.Value = dr.Item("dpow")
                data_zaw_mal.Value = dr.Item("dmal")
                ' Each radio button is checked by the presence of its own act-number column;
                ' rd_nowy is set second, so it is the one set last when both columns hold text.
                If dr.Item("idaktm_nr").ToString.Length > 0 Then rd_poprzedni.Checked = True
                If dr.Item("idaktm_busc").ToString.Length > 0 Then rd_nowy.Checked = True
                If dr.Item("idusc").ToString.Length > 0 Then
                    ' The voivodeship of the registry office is looked up by the office code and
                    ' selected before the office itself.
                    woj_usc.SelectedValue = skalar(_connectionString, "select nr_woj from usc_gs_usc where kodusc=@kodusc", New SqlClient.SqlParameter("@kodusc", dr.Item("idusc").ToString))
                    miejsc_usc.SelectedValue = dr.Item("idusc").ToString
                End If
                rok_akt_usc.Value = dr.Item("idaktm_rk").ToString
                num_akt_usc.Value = dr.Item("idaktm_nr").ToString
                ' A 25-character number is split back into the parts it was typed in.
                Dim idaktm_busc As String = dr.Item("idaktm_busc").ToString
                ' Parts 0, 3 and 4 of the slash-separated number go to usc_n1, usc_n3 and usc_n4;
                ' the other parts are not put into separate fields.
                If idaktm_busc.Length = 25 Then
                    usc_n1.Value = idaktm_busc.Split("/"c)(0)
                    usc_n3.Value = idaktm_busc.Split("/"c)(3)
                    usc_n4.Value = idaktm_busc.Split("/"c)(4)
                End If
                ' A stored number of any other length leaves the field empty.
                num_akt_usc_busc.Value = If(idaktm_busc.Length = 25, idaktm_busc, "")

                pow.SelectedValue = dr.Item("pow").ToString
                wina.SelectedValue = dr.Item("win").ToString
                przy1.SelectedValue = dr.Item("przy1").ToString
                przy2.SelectedValue = dr.Item("przy2").ToString
                przy3.SelectedValue = dr.Item("przy3").ToString

                ' The count comes back as text and is put into the numeric Value.
                liczba_dzieci.Value = dr.Item("ld").ToString
                kto_zlozyl.SelectedValue = dr.Item("wniosek").ToString
                ' As with the other dates, the raw column value is passed, so DBNull clears the
                ' control.
                dziecko1.Value = dr.Item("dur1")
                dziecko2.Value = dr.Item("dur2")
                dziecko3.Value = dr.Item("dur3")
                dziecko4.Value = dr.Item("dur4")
                dziecko5.Value = dr.Item("dur5")
                dziecko6.Value = dr.Item("dur6")
                dziecko7.Value = dr.Item("dur7")
                dziecko8.Value = dr.Item("dur8")
                wladz_rodz1.SelectedValue = dr.Item("wl1").ToString
                wladz_rodz2.SelectedValue = dr.Item("wl2").ToString
                wladz_rodz3.SelectedValue = dr.Item("wl3").ToString
                porozumienie.SelectedValue = dr.Item("porozumienie").ToString
                ali.Value = dr.Item("ali").ToString
                lokal_mie.SelectedValue = dr.Item("lok").ToString
                orzeczenie_mie.SelectedValue = dr.Item("orzm").ToString

                data_ur_m.Value = dr.Item("durm")
                pesel_m.Value = dr.Item("pesm").ToString
                wyksz_m.SelectedValue = dr.Item("wym").ToString
                status_m.SelectedValue = dr.Item("statusm").ToString
                zrodlo_m.SelectedValue = dr.Item("zum").ToString
                kraj_m.SelectedValue = dr.Item("zammz").ToString
                ' The commune code holds the voivodeship (2) and district (4) codes.
                Dim zamm As String = dr.Item("zamm").ToString.PadRight(7)
                woj_m.SelectedValue = zamm.Substring(0, 2)
                pow_m.SelectedValue = zamm.Substring(0, 4)
                gmi_m.SelectedValue = zamm
                miejsc_m.SelectedValue = dr.Item("sym_zamm").ToString
                obyw_m.SelectedValue = dr.Item("sobym").ToString

                data_ur_k.Value = dr.Item("durk")
                pesel_k.Value = dr.Item("pesk").ToString
                wyksz_k.SelectedValue = dr.Item("wyk").ToString
                status_k.SelectedValue = dr.Item("statusk").ToString
                zrodlo_k.SelectedValue = dr.Item("zuk").ToString
                kraj_k.SelectedValue = dr.Item("zamkz").ToString
                Dim zamk As String = dr.Item("zamk").ToString.PadRight(7)
                woj_k.SelectedValue = zamk.Substring(0, 2)
                pow_k.SelectedValue = zamk.Substring(0, 4)
                gmi_k.SelectedValue = zamk
                miejsc_k.SelectedValue = dr.Item("sym_zamk").ToString
                obyw_k.SelectedValue = dr.Item("sobyk").ToString
            End If
            dr.Close()
            cmd.Dispose()
            cn.Close()
        Catch ex As Exception
            ' On any error the message is shown and the form stays open with whatever fields were
            ' filled before the failure.
            MessageBox.Show(ex.Message, "Błąd podczas ładowania danych", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Zapisz: the validators in turn (stopping at the first False), then the card into separacje,
    ''' each column from the control laduj_dokument reads it back into. A new card becomes a stored
    ''' one, so the next Zapisz updates it.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        ' The validators run in the order empty fields, errors, warnings; each one returning False
        ' stops the save before anything is written.
        If kontrola_puste() = False Then Exit Sub
        If kontrola_bledy() = False Then Exit Sub
        If kontrola_ostrzezenia() = False Then Exit Sub
        If _new_record Then
            ' The key is taken from the controls only for a new card; a stored card keeps the key
            ' it was loaded with, since its case panel is locked.
            _siedzs = ToolStripStatusLabel1.Text
            _nr_wydz = nr_wydz_sadu.Text
            _ozn_wydz = ozn_wyd_sadu.SelectedValue
            _nr_spr = nr_sprawy.Text
            _rok_spr = rok_sprawy.Text
        End If
        ' Only the act number format chosen by the radio buttons is stored.
        Dim pola As New Dictionary(Of String, Object) From {
            {"siedzs", _siedzs}, {"nr_wydz", _nr_wydz}, {"ozn_wydz", _ozn_wydz}, {"nr_spr", _nr_spr}, {"rok_spr", _rok_spr},
            {"rok", rok_sprawozd.Value}, {"kw", kwartal_sprawozd.SelectedValue}, {"dzial", dzial.SelectedValue},
            {"rezerwa1", global_rezerwa1}, {"rezerwa2", global_rezerwa2}, {"rezerwa3", global_rezerwa3},
            {"dwyr", data_wydania_wyroku.Value}, {"dpow", data_wniesienia_pow.Value}, {"dmal", data_zaw_mal.Value},
            {"idusc", If(rd_poprzedni.Checked, miejsc_usc.SelectedValue, Nothing)},
            {"idaktm_rk", If(rd_poprzedni.Checked, rok_akt_usc.Text, Nothing)},
            {"idaktm_nr", If(rd_poprzedni.Checked, num_akt_usc.Text, Nothing)},
            {"idaktm_busc", If(rd_nowy.Checked, num_akt_usc_busc.Text, Nothing)},
            {"wniosek", kto_zlozyl.SelectedValue}, {"pow", pow.SelectedValue}, {"win", wina.SelectedValue},
            {"przy1", przy1.SelectedValue}, {"przy2", przy2.SelectedValue}, {"przy3", przy3.SelectedValue},
            {"ld", liczba_dzieci.Value},
            {"dur1", dziecko1.Value}, {"dur2", dziecko2.Value}, {"dur3", dziecko3.Value}, {"dur4", dziecko4.Value},
            {"dur5", dziecko5.Value}, {"dur6", dziecko6.Value}, {"dur7", dziecko7.Value}, {"dur8", dziecko8.Value},
            {"wl1", wladz_rodz1.SelectedValue}, {"wl2", wladz_rodz2.SelectedValue}, {"wl3", wladz_rodz3.SelectedValue},
            {"porozumienie", porozumienie.SelectedValue}, {"ali", ali.Value},
            {"lok", lokal_mie.SelectedValue}, {"orzm", orzeczenie_mie.SelectedValue},
            {"durm", data_ur_m.Value}, {"pesm", pesel_m.Text}, {"wym", wyksz_m.SelectedValue}, {"statusm", status_m.SelectedValue}, {"zum", zrodlo_m.SelectedValue},
            {"zammz", kraj_m.SelectedValue}, {"zamm", gmi_m.SelectedValue}, {"sym_zamm", miejsc_m.SelectedValue}, {"sobym", obyw_m.SelectedValue},
            {"durk", data_ur_k.Value}, {"pesk", pesel_k.Text}, {"wyk", wyksz_k.SelectedValue}, {"statusk", status_k.SelectedValue}, {"zuk", zrodlo_k.SelectedValue},
            {"zamkz", kraj_k.SelectedValue}, {"zamk", gmi_k.SelectedValue}, {"sym_zamk", miejsc_k.SelectedValue}, {"sobyk", obyw_k.SelectedValue}}
        ' If zapisz_karte returns False the card stays new, so the next Zapisz reads the key from
        ' the controls again and again writes a new card.
        If zapisz_karte(_connectionString, "separacje", _new_record, pola) Then _new_record = False
    End Sub

    ''' <summary>
    ''' As FrmRozwody.sygn: the case reference (department, designation, 4-digit number, 2-digit
    ''' year); a new card can be added once number and year are given, a stored one opens with its
    ''' case data locked and the rest editable.
    ''' </summary>
    Public Function sygn()
        ' Stays empty if building the reference throws, and the empty text is what is returned.
        Dim sygnatura As String = ""
        Try
            ' For department "3", designation "RC", number "42" and year "2024" this gives
            ' "3RC004224". A year shorter than two characters makes Substring throw, and the
            ' reference stays empty.
            sygnatura = nr_wydz_sadu.Text & ozn_wyd_sadu.SelectedValue & nr_sprawy.Text.PadLeft(4, "0"c) & rok_sprawy.Text.Substring(rok_sprawy.Text.Length - 2, 2)
        Catch ex As Exception
        End Try
        If _new_record Then
            ' dopisz needs both a case number and a case year; either field empty disables it.
            dopisz.Enabled = nr_sprawy.Text.Length > 0 And rok_sprawy.Text.Length > 0
        Else
            ' A stored card cannot be added again: its case data panel is locked and only saving
            ' and the other panels stay open.
            dopisz.Enabled = False
            ToolStripButton1.Enabled = True
            Panel_DaneSprawy.Enabled = False
            Panel_InformacjaORozwodzie.Enabled = True
            Panel_InformacjaOOsobach.Enabled = True
            Panel_InformacjaODzieciach.Enabled = True
            ' Without a marriage date the registry-office panel stays disabled.
            If data_zaw_mal.Value = Nothing Then panel_usc.Enabled = False
        End If
        Return sygnatura
    End Function
    Private Sub ozn_wyd_sadu_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ozn_wyd_sadu.SelectedIndexChanged
        ' sygn1 holds department number plus designation, the first part of what dopisz_Click
        ' compares against sygnatura_sprawy.
        sygn1.Value = nr_wydz_sadu.Text & ozn_wyd_sadu.SelectedValue
        sygnatura_sprawy.Text = sygn()
    End Sub
    ''' <summary>
    ''' One handler serves both the case number and case year fields, so editing either rebuilds the
    ''' reference.
    ''' </summary>
    Private Sub nr_sprawy_TextChanged(sender As Object, e As EventArgs) Handles nr_sprawy.TextChanged, rok_sprawy.TextChanged
        sygnatura_sprawy.Text = sygn()
    End Sub

    ''' <summary>
    ''' As FrmRozwody.dopisz_Click: the typed reference must match the case number and year and not
    ''' be stored in separacje yet; then the card is unlocked for entry.
    ''' </summary>
    Private Sub dopisz_Click(sender As Object, e As EventArgs) Handles dopisz.Click
        ' sygn1, s2 and s3 joined must give exactly the text built by sygn; for "3RC", "0042" and
        ' "24" the reference has to read "3RC004224". An empty s3 fails at once.
        If s3.Value = Nothing OrElse (sygn1.Text & s2.Text & s3.Value.ToString) <> sygnatura_sprawy.Text Then
            MessageBox.Show("Sygnatura sprawy jest niezgodna z numerem sprawy i rokiem sprawy", "Nowy dokument", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' check_document is given the court symbol, the other four key parts and the table name;
        ' True stops the add.
        If check_document(_connectionString, ToolStripStatusLabel1.Text, nr_wydz_sadu.Value, ozn_wyd_sadu.SelectedValue, nr_sprawy.Value, rok_sprawy.Value, "separacje") = True Then
            MessageBox.Show("Akt o takim numerze istnieje już w bazie", "Nowy dokument", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' The case year may equal the reporting year but may not be after it.
        If rok_sprawy.Value > rok_sprawozd.Value Then
            MessageBox.Show("rok sprawozdawczy nie może być wcześniejszy niż rok sprawy.", "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
            rok_sprawy.Focus()
            Exit Sub
        End If
        ' The same enabling as sygn applies to a stored card, so a card added here can be filled
        ' in and saved.
        ToolStripButton1.Enabled = True
        Panel_DaneSprawy.Enabled = False
        Panel_InformacjaORozwodzie.Enabled = True
        Panel_InformacjaOOsobach.Enabled = True
        Panel_InformacjaODzieciach.Enabled = True
        If data_zaw_mal.Value = Nothing Then panel_usc.Enabled = False
    End Sub
    Private Sub liczba_dzieci_Leave(sender As Object, e As EventArgs) Handles liczba_dzieci.Leave
        ' Leaving the field empty resets the number of children to 0.
        If liczba_dzieci.Text.Length = 0 Then liczba_dzieci.Value = 0
    End Sub

End Class

End Namespace
