' Provides a data-entry form for one case card kept in the rozwody table, covering court, case,
' act number, children and two persons. Load fills every lookup list from usc_kody and kraje,
' then, for a stored card, laduj_dokument reads its row by the five-part key into the controls.
' For a new card, every change to the division designation, case number or year rebuilds the
' signature through sygn, and dopisz checks that signature, duplicates and years before unlocking
' the detail panels. The save button runs the validators and writes all columns through
' zapisz_karte. _new_record, the key fields _siedzs to _rok_spr and global_rezerwa1-3 are shared
' between loading and saving.
Imports System.Data.SqlClient
Namespace SYROVEL
Partial Public Class FrmRozwody
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets the form to its locked starting state and fills every lookup list before laduj_dokument
    ''' runs, because loading picks entries through SelectedValue, which only selects values already
    ''' present in a bound list.
    ''' </summary>
    Private Sub FrmRozwody_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Saving stays off until dopisz accepts a new card's key, or until sygn sees a stored
        ' card.
        ToolStripButton1.Enabled = False

        ' Cleared so a new card saves empty reserve values; for a stored card laduj_dokument
        ' overwrites them and Zapisz writes them back unchanged.
        global_rezerwa1 = ""
        global_rezerwa2 = ""
        global_rezerwa3 = ""

        dopisz.Enabled = False
        ' A new card starts with zero children and all eight child date pickers and three
        ' wladz_rodz lists disabled.
        liczba_dzieci.Value = 0
        dziecko1.Enabled = False
        dziecko2.Enabled = False
        dziecko3.Enabled = False
        dziecko4.Enabled = False
        dziecko5.Enabled = False
        dziecko6.Enabled = False
        dziecko7.Enabled = False
        dziecko8.Enabled = False

        wladz_rodz1.Enabled = False
        wladz_rodz2.Enabled = False
        wladz_rodz3.Enabled = False

        Dim dst As New Dictionary(Of String, String)
        Dim dkw As Dictionary(Of String, String)
        Dim wydzial As String

        nr_wydz_sadu.Text = ToolStripStatusLabel2.Text

        ' Looked up with parameters from the court symbol and division number in the status bar;
        ' if the query fails, skalar shows the error and returns "".
        nazwa_wojew.Value = skalar(_connectionString, "select nazwa_woj from vw_sady_wojewodztwa where symbol=@symbol and nr_wydz=@nr_wydz", New SqlParameter("@symbol", ToolStripStatusLabel1.Text), New SqlParameter("@nr_wydz", ToolStripStatusLabel2.Text))

        ' Both years default to the current year, so a new card starts with case year equal to
        ' reporting year and passes dopisz's year check.
        rok_sprawozd.Text = Now.Year.ToString
        rok_sprawy.Text = Now.Year.ToString
        nr_sprawy.Text = ""

        wydzial = ToolStripStatusLabel3.Text
        ' Division "RC" offers both "RC" and "-C". Any other non-empty division offers only "-C".
        ' An empty division leaves the list empty, so sygn has no designation to add.
        If wydzial.Length > 0 Then
            Select Case wydzial
                Case "RC" : dst.Add("RC", "RC") : dst.Add("-C", "-C")
                Case Else : dst.Add("-C", "-C")
            End Select
        End If
        ' A BindingSource over a dictionary exposes each pair's Key and Value; here both hold the
        ' same string, so the shown text is also the stored value.
        With ozn_wyd_sadu
            .DisplayMember = "Key"
            .ValueMember = "Value"
            .DataSource = New BindingSource(dst, Nothing)
        End With

        dkw = New Dictionary(Of String, String)
        ' The quarters 1 to 4, with key equal to value.
        dkw.Add("1", "1") : dkw.Add("2", "2") : dkw.Add("3", "3") : dkw.Add("4", "4")

        With kwartal_sprawozd
            .DisplayMember = "Key"
            .ValueMember = "Value"
            .DataSource = New BindingSource(dkw, Nothing)
        End With

        laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=1", kto_zlozyl)
        laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=2", czy_separacja)
        laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=3", pow)
        laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=4", wina)
        laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=6", orzecz_pow)
        ' przy1 leaves out code 'N', while przy2 and przy3 keep it and are then set to "", so they
        ' start with no choice.
        laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=7 and kod_nume<>'N' order by sort", przy1, True)
        laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=7 order by sort", przy2, True)
        laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=7 order by sort", przy3, True)
        przy2.SelectedValue = ""
        przy3.SelectedValue = ""
        laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=2", porozumienie)
        laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=2", lokal_mie)
        ' orzeczenie_mie is offered only code 'N' from group 902.
        laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=902 and kod_nume='N'", orzeczenie_mie)
        laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=9", wyksz_m)
        laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=9", wyksz_k)

        ' Both status lists are limited to the same five codes of group 903.
        laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=903 and kod_nume in ('A','B','C','D','N')", status_m)
        laduj_do_combo(_connectionString, "select kod_nume, nazwa from usc_kody where grupa=903 and kod_nume in ('A','B','C','D','N')", status_k)

        ' Each country shows as its name followed by its symbol in brackets, e.g. name "Abc" with
        ' symbol "123" appears as "Abc (123)".
        laduj_do_combo(_connectionString, "select symbol, nazwa + ' (' + symbol + ')' as nazwa from kraje where symbol<>997 order by sort, nazwa", kraj_m)
        laduj_do_combo(_connectionString, "select symbol, nazwa + ' (' + symbol + ')' as nazwa from kraje where symbol<>997 order by sort, nazwa", kraj_k)

        ' Citizenship lists take only rows flagged obyw=1 and use the nazwapl column for the name.
        laduj_do_combo(_connectionString, "select symbol, nazwapl + ' (' + symbol + ')' as nazwa from kraje where obyw=1 order by sort, nazwa", obyw_m)
        laduj_do_combo(_connectionString, "select symbol, nazwapl + ' (' + symbol + ')' as nazwa from kraje where obyw=1 order by sort, nazwa", obyw_k)
        laduj_do_combo_terc(_connectionString, SQL_WOJ, woj_usc)

        ' A stored card is loaded before format_aktu and sygn, so both see its values and the
        ' stored-record branch of sygn unlocks its panels.
        If Not _new_record Then
            Call laduj_dokument()
        End If
        ' Only the chosen act-number format's fields open, new card or stored.
        format_aktu(rd_nowy, rd_poprzedni, panel_nowy, panel_stary)
        ' sygn also sets which buttons and panels are enabled, so this call is what opens a stored
        ' card for editing.
        sygnatura_sprawy.Value = sygn()
    End Sub
    ''' <summary>
    ''' Reads the single rozwody row matching the five key fields set before the form opened. If no
    ''' row matches, the controls keep their defaults. Any exception shows a message box and leaves
    ''' the remaining controls unfilled.
    ''' </summary>
    Sub laduj_dokument()
        Dim sql As String
        Dim cn As New SqlConnection(_connectionString)
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader

        Dim usc As String
        Dim zamm As String
        Dim idaktm_busc As String
        Dim str() As String
        Dim lista As List(Of String)

        sql = "select * from rozwody where siedzs=@siedzs and nr_wydz=@nr_wydz and ozn_wydz=@ozn_wydz and nr_spr=@nr_spr and rok_spr=@rok_spr"
        Try
            cn.Open()
            cmd = New SqlCommand(sql, cn)
            ' A key field that is Nothing is sent as "", so the query matches nothing instead of
            ' failing on a null parameter.
            cmd.Parameters.AddWithValue("@siedzs", If(_siedzs, ""))
            cmd.Parameters.AddWithValue("@nr_wydz", If(_nr_wydz, ""))
            cmd.Parameters.AddWithValue("@ozn_wydz", If(_ozn_wydz, ""))
            cmd.Parameters.AddWithValue("@nr_spr", If(_nr_spr, ""))
            cmd.Parameters.AddWithValue("@rok_spr", If(_rok_spr, ""))
            dr = cmd.ExecuteReader
            ' Only the first row is read, since the key is expected to identify one card.
            If dr.HasRows Then
                dr.Read()

                global_rezerwa1 = dr.Item("rezerwa1").ToString
                global_rezerwa2 = dr.Item("rezerwa2").ToString
                global_rezerwa3 = dr.Item("rezerwa3").ToString

                nr_wydz_sadu.Value = dr.Item("nr_wydz").ToString
                ozn_wyd_sadu.SelectedValue = dr.Item("ozn_wydz").ToString
                nr_sprawy.Value = dr.Item("nr_spr").ToString
                rok_sprawy.Value = dr.Item("rok_spr").ToString

                rok_sprawozd.Value = dr.Item("rok").ToString
                kwartal_sprawozd.SelectedValue = dr.Item("kw").ToString

                ' s2 and s3 hold the parts dopisz compares against, e.g. number 17 and year 2023
                ' give "0017" and "23". A year shorter than four characters makes Substring throw
                ' and ends loading through Catch.
                s2.Text = nr_sprawy.Value.ToString.PadLeft(4, "0"c)
                s3.Value = rok_sprawy.Value.ToString.Substring(2, 2)

                ' DBNull.ToString gives "", so a null or empty date column clears the picker
                ' instead of reaching CDate.
                If dr.Item("dwyr").ToString = "" Then
                    data_wydania_wyroku.Value = Nothing
                Else
                    data_wydania_wyroku.Value = CDate(dr.Item("dwyr"))
                End If

                If dr.Item("dupr").ToString = "" Then
                    data_uprawo_wyroku.Value = Nothing
                Else
                    data_uprawo_wyroku.Value = CDate(dr.Item("dupr"))
                End If

                If dr.Item("dpow").ToString = "" Then
                    data_wniesienia_pow.Value = Nothing
                Else
                    data_wniesienia_pow.Value = CDate(dr.Item("dpow"))
                End If

                If dr.Item("dmal").ToString = "" Then
                    data_zaw_mal.Value = Nothing
                Else
                    data_zaw_mal.Value = CDate(dr.Item("dmal"))
                End If

                ' The radio button follows whichever act-number column is filled; if both are
                ' filled, rd_nowy is set last.
                If dr.Item("idaktm_nr").ToString.Length > 0 Then
                    rd_poprzedni.Checked = True
                End If
                If dr.Item("idaktm_busc").ToString.Length > 0 Then
                    rd_nowy.Checked = True
                End If

                ' The province is looked up in usc_gs_usc by the office code, and only then is the
                ' office itself selected.
                usc = dr.Item("idusc").ToString
                If usc.Length > 0 Then
                    woj_usc.SelectedValue = skalar(_connectionString, "select nr_woj from usc_gs_usc where kodusc=@kodusc", New SqlParameter("@kodusc", usc))
                    miejsc_usc.SelectedValue = usc
                End If

                rok_akt_usc.Value = dr.Item("idaktm_rk").ToString
                num_akt_usc.Value = dr.Item("idaktm_nr").ToString

                idaktm_busc = dr.Item("idaktm_busc").ToString
                ' Only a 25-character value is split on '/'. Parts 0, 3 and 4 go to usc_n1, usc_n3
                ' and usc_n4, so it needs at least five parts or Item throws. Any other length
                ' blanks the field.
                If idaktm_busc.Length = 25 Then
                    str = idaktm_busc.Split("/"c)
                    lista = New List(Of String)(str)
                    usc_n1.Value = lista.Item(0)
                    usc_n3.Value = lista.Item(3)
                    usc_n4.Value = lista.Item(4)

                    num_akt_usc_busc.Value = idaktm_busc
                Else
                    num_akt_usc_busc.Value = ""
                End If

                'Panel wniosek
                kto_zlozyl.SelectedValue = dr.Item("wniosek").ToString

                'Panel separacja pref
                czy_separacja.SelectedValue = dr.Item("sep").ToString
                If dr.Item("dsep").ToString = "" Then
                    data_orz_sep.Value = Nothing
                Else
                    data_orz_sep.Value = CDate(dr.Item("dsep"))
                End If

                'Panel rozwod
                pow.SelectedValue = dr.Item("pow").ToString
                wina.SelectedValue = dr.Item("win").ToString
                orzecz_pow.SelectedValue = dr.Item("orzr").ToString

                ' The three przy codes are restored independently; a null column gives "" and
                ' leaves that list empty.
                przy1.SelectedValue = dr.Item("przy1").ToString
                przy2.SelectedValue = dr.Item("przy2").ToString
                przy3.SelectedValue = dr.Item("przy3").ToString

                'Panel dzieci
                liczba_dzieci.Value = dr.Item("ld").ToString

                If dr.Item("dur1").ToString = "" Then
                    dziecko1.Value = Nothing
                Else
                    dziecko1.Value = CDate(dr.Item("dur1"))
                End If
                If dr.Item("dur2").ToString = "" Then
                    dziecko2.Value = Nothing
                Else
                    dziecko2.Value = CDate(dr.Item("dur2"))
                End If
                If dr.Item("dur3").ToString = "" Then
                    dziecko3.Value = Nothing
                Else
                    dziecko3.Value = CDate(dr.Item("dur3"))
                End If
                If dr.Item("dur4").ToString = "" Then
                    dziecko4.Value = Nothing
                Else
                    dziecko4.Value = CDate(dr.Item("dur4"))
                End If
                If dr.Item("dur5").ToString = "" Then
                    dziecko5.Value = Nothing
                Else
                    dziecko5.Value = CDate(dr.Item("dur5"))
                End If
                If dr.Item("dur6").ToString = "" Then
                    dziecko6.Value = Nothing
                Else
                    dziecko6.Value = CDate(dr.Item("dur6"))
                End If
                If dr.Item("dur7").ToString = "" Then
                    dziecko7.Value = Nothing
                Else
                    dziecko7.Value = CDate(dr.Item("dur7"))
                End If
                If dr.Item("dur8").ToString = "" Then
                    dziecko8.Value = Nothing
                Else
                    dziecko8.Value = CDate(dr.Item("dur8"))
                End If

                ' The parental-authority lists are selected by stored code even though Load leaves
                ' them disabled.
                wladz_rodz1.SelectedValue = dr.Item("wl1").ToString
                wladz_rodz2.SelectedValue = dr.Item("wl2").ToString
                wladz_rodz3.SelectedValue = dr.Item("wl3").ToString

                porozumienie.SelectedValue = dr.Item("porozumienie").ToString
                ali.Value = dr.Item("ali").ToString


                lokal_mie.SelectedValue = dr.Item("lok").ToString
                orzeczenie_mie.SelectedValue = dr.Item("orzm").ToString

                If dr.Item("durm").ToString = "" Then
                    data_ur_m.Value = Nothing
                Else
                    data_ur_m.Value = CDate(dr.Item("durm"))
                End If

                pesel_m.Value = dr.Item("pesm").ToString

                wyksz_m.SelectedValue = dr.Item("wym").ToString
                status_m.SelectedValue = dr.Item("statusm").ToString
                zrodlo_m.SelectedValue = dr.Item("zum").ToString

                kraj_m.SelectedValue = dr.Item("zammz").ToString
                ' Seven spaces let both Substring calls work on an empty code. For example,
                ' "1234567" gives "12" to woj_m, "1234" to pow_m and the whole code to gmi_m. A
                ' non-empty code shorter than four characters throws.
                zamm = dr.Item("zamm").ToString
                If zamm.Length = 0 Then zamm = "       "

                woj_m.SelectedValue = zamm.Substring(0, 2)
                pow_m.SelectedValue = zamm.Substring(0, 4)
                gmi_m.SelectedValue = zamm


                miejsc_m.SelectedValue = dr.Item("sym_zamm").ToString
                obyw_m.SelectedValue = dr.Item("sobym").ToString

                If dr.Item("durk").ToString = "" Then
                    data_ur_k.Value = Nothing
                Else
                    data_ur_k.Value = CDate(dr.Item("durk"))
                End If

                pesel_k.Value = dr.Item("pesk").ToString
                wyksz_k.SelectedValue = dr.Item("wyk").ToString
                status_k.SelectedValue = dr.Item("statusk").ToString
                zrodlo_k.SelectedValue = dr.Item("zuk").ToString

                kraj_k.SelectedValue = dr.Item("zamkz").ToString

                ' The same prefix split as for zamm, padded the same way when empty.
                Dim zamk As String = dr.Item("zamk").ToString
                If zamk.Length = 0 Then zamk = "       "

                woj_k.SelectedValue = zamk.Substring(0, 2)
                pow_k.SelectedValue = zamk.Substring(0, 4)
                gmi_k.SelectedValue = zamk

                miejsc_k.SelectedValue = dr.Item("sym_zamk").ToString
                obyw_k.SelectedValue = dr.Item("sobyk").ToString

            End If

            ' Closes on the normal path; Finally closes again, which does nothing on an already
            ' closed SqlConnection.
            dr.Close()
            cmd.Dispose()
            cn.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Błąd podczas ładowania danych", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            cn.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Zapisz: the validators in turn, then the card into rozwody, each column from the control
    ''' laduj_dokument reads it back into. A new card becomes a stored one, so the next Zapisz
    ''' updates it.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        ' Any validator returning False stops the save before anything is written; the order is
        ' empty fields, then errors, then warnings.
        If kontrola_puste() = False Then Exit Sub
        If kontrola_bledy() = False Then Exit Sub
        If kontrola_ostrzezenia() = False Then Exit Sub
        ' Only a new card takes its key from the controls. A stored card keeps the key it was
        ' loaded by, so the update targets that same row.
        If _new_record Then
            _siedzs = ToolStripStatusLabel1.Text
            _nr_wydz = nr_wydz_sadu.Text
            _ozn_wydz = ozn_wyd_sadu.SelectedValue
            _nr_spr = nr_sprawy.Text
            _rok_spr = rok_sprawy.Text
        End If
        ' Only the act number format chosen by the radio buttons is stored.
        Dim pola As New Dictionary(Of String, Object) From {
            {"siedzs", _siedzs}, {"nr_wydz", _nr_wydz}, {"ozn_wydz", _ozn_wydz}, {"nr_spr", _nr_spr}, {"rok_spr", _rok_spr},
            {"rok", rok_sprawozd.Value}, {"kw", kwartal_sprawozd.SelectedValue},
            {"rezerwa1", global_rezerwa1}, {"rezerwa2", global_rezerwa2}, {"rezerwa3", global_rezerwa3},
            {"dwyr", data_wydania_wyroku.Value}, {"dupr", data_uprawo_wyroku.Value}, {"dpow", data_wniesienia_pow.Value}, {"dmal", data_zaw_mal.Value},
            {"idusc", If(rd_poprzedni.Checked, miejsc_usc.SelectedValue, Nothing)},
            {"idaktm_rk", If(rd_poprzedni.Checked, rok_akt_usc.Text, Nothing)},
            {"idaktm_nr", If(rd_poprzedni.Checked, num_akt_usc.Text, Nothing)},
            {"idaktm_busc", If(rd_nowy.Checked, num_akt_usc_busc.Text, Nothing)},
            {"wniosek", kto_zlozyl.SelectedValue}, {"sep", czy_separacja.SelectedValue}, {"dsep", data_orz_sep.Value},
            {"pow", pow.SelectedValue}, {"win", wina.SelectedValue}, {"orzr", orzecz_pow.SelectedValue},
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
        ' After a successful insert the card counts as stored, so the next click updates it. A
        ' failure leaves _new_record True, so the next click tries the insert again.
        If zapisz_karte(_connectionString, "rozwody", _new_record, pola) Then _new_record = False
    End Sub
    ''' <summary>
    ''' Runs the SQL without parameters and returns the scalar result through a String variable. On
    ''' error it shows a MsgBox and returns whatever x holds, "" if the query never returned. With
    ''' no As clause, the return type is Object.
    ''' </summary>
    Public Function skalar(connetionString As String, sql As String)
        Dim x As String = ""
        Dim cn As New SqlConnection(connetionString)
        Try
            Dim cmd As SqlCommand
            cn.Open()
            cmd = New SqlCommand(sql, cn)
            x = cmd.ExecuteScalar
            cmd.Dispose()
            cn.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            cn.Close()
        End Try
        Return x
    End Function

    ''' <summary>
    ''' A parameterised overload used by Load and laduj_dokument; AddRange attaches the given
    ''' SqlParameter objects to this command. Errors are handled as in the overload above.
    ''' </summary>
    Private Function skalar(connetionString As String, sql As String, ParamArray parametry() As SqlParameter) As Object
        Dim x As String = ""
        Dim cn As New SqlConnection(connetionString)
        Try
            Dim cmd As SqlCommand
            cn.Open()
            cmd = New SqlCommand(sql, cn)
            cmd.Parameters.AddRange(parametry)
            x = cmd.ExecuteScalar
            cmd.Dispose()
            cn.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            cn.Close()
        End Try
        Return x
    End Function

    ''' <summary>
    ''' Builds the case signature and, as a side effect, sets the enabled state of dopisz, the save
    ''' button and the panels.
    ''' </summary>
    Public Function sygn()
        Dim sygnatura As String = ""
        Dim nr As String
        Dim rok As String
        Try
            nr = nr_sprawy.Text.PadLeft(4, "0"c)
            rok = myRight(rok_sprawy.Text, 2)
            ' For example, division "3", designation "RC", number "17" and year "2023" give
            ' "3RC001723". If myRight throws on a one-character year, Catch leaves the signature
            ' as "".
            sygnatura = nr_wydz_sadu.Text & ozn_wyd_sadu.SelectedValue & nr & rok
        Catch ex As Exception

        End Try
        ' A new card can only be added once both number and year are non-empty. A stored card gets
        ' the same panel unlocking as dopisz gives, with the case-data panel locked so its key
        ' cannot change.
        If _new_record Then
            If nr_sprawy.Text.Length > 0 And rok_sprawy.Text.Length > 0 Then
                dopisz.Enabled = True
            Else
                dopisz.Enabled = False
            End If
        Else
            dopisz.Enabled = False
            ToolStripButton1.Enabled = True
            Panel_DaneSprawy.Enabled = False
            Panel_InformacjaORozwodzie.Enabled = True
            Panel_InformacjaOOsobach.Enabled = True
            Panel_InformacjaODzieciach.Enabled = True


            ' With no marriage date, the registry-office panel stays closed.
            If data_zaw_mal.Value = Nothing Then
                panel_usc.Enabled = False
            End If
        End If

        Return sygnatura
    End Function
    ''' <summary>
    ''' Math.Min keeps Substring in range, e.g. myLeft("AB", 4) returns "AB".
    ''' </summary>
    Function myLeft(ByVal str As String, ByVal length As Integer) As String
        Return str.Substring(0, Math.Min(str.Length, length))
    End Function
    ''' <summary>
    ''' Unlike myLeft this has no guard: myRight("2023", 2) returns "23", but a string shorter than
    ''' length throws, which sygn catches.
    ''' </summary>
    Function myRight(ByVal str As String, ByVal length As Integer) As String
        Return str.Substring(str.Length - length, length)
    End Function
    ''' <summary>
    ''' sygn1 keeps division plus designation, the prefix dopisz uses to rebuild the signature from
    ''' s2 and s3.
    ''' </summary>
    Private Sub ozn_wyd_sadu_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ozn_wyd_sadu.SelectedIndexChanged
        sygn1.Value = nr_wydz_sadu.Text & ozn_wyd_sadu.SelectedValue
        sygnatura_sprawy.Text = sygn()
    End Sub
    Private Sub nr_sprawy_TextChanged(sender As Object, e As EventArgs) Handles nr_sprawy.TextChanged
        sygnatura_sprawy.Text = sygn()
    End Sub
    Private Sub rok_sprawy_TextChanged(sender As Object, e As EventArgs) Handles rok_sprawy.TextChanged
        sygnatura_sprawy.Text = sygn()
    End Sub
    ''' <summary>
    ''' Accepts a new card's key only if the signature, uniqueness and year checks all pass, then
    ''' unlocks the detail panels the same way sygn does for a stored card.
    ''' </summary>
    Private Sub dopisz_Click(sender As Object, e As EventArgs) Handles dopisz.Click

        Dim bt As String = ""
        ' The signature rebuilt from sygn1, s2 and s3 must equal the displayed one. An empty s3
        ' gets the same warning, since the signature cannot be checked.
        If s3.Value <> Nothing Then
            If (sygn1.Text & s2.Text & s3.Value.ToString) <> sygnatura_sprawy.Text Then
                MessageBox.Show("Sygnatura sprawy jest niezgodna z numerem sprawy i rokiem sprawy", "Nowy dokument", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        Else
            MessageBox.Show("Sygnatura sprawy jest niezgodna z numerem sprawy i rokiem sprawy", "Nowy dokument", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' check_document is given the same five key parts Zapisz will store, so a card already
        ' present is refused before any data is entered.
        If check_document(_connectionString, ToolStripStatusLabel1.Text, nr_wydz_sadu.Value, ozn_wyd_sadu.SelectedValue, nr_sprawy.Value, rok_sprawy.Value) = True Then
            MessageBox.Show("Akt o takim numerze istnieje już w bazie", "Nowy dokument", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' A case year later than the reporting year is refused, and focus returns to the case year
        ' for correction.
        If rok_sprawy.Value > rok_sprawozd.Value Then
            bt = "rok sprawozdawczy nie może być wcześniejszy niż rok sprawy."
            MessageBox.Show(bt, "Kontrola błędów", MessageBoxButtons.OK, MessageBoxIcon.Error)
            rok_sprawy.Focus()
            Exit Sub
        End If
        ToolStripButton1.Enabled = True

        Panel_DaneSprawy.Enabled = False
        Panel_InformacjaORozwodzie.Enabled = True
        Panel_InformacjaOOsobach.Enabled = True
        Panel_InformacjaODzieciach.Enabled = True

        If data_zaw_mal.Value = Nothing Then
            panel_usc.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' An emptied count is put back to 0 when focus leaves, so Zapisz does not write an empty child
    ''' count.
    ''' </summary>
    Private Sub liczba_dzieci_Leave(sender As Object, e As EventArgs) Handles liczba_dzieci.Leave
        If liczba_dzieci.Text.Length = 0 Then liczba_dzieci.Value = 0
    End Sub
End Class
End Namespace
