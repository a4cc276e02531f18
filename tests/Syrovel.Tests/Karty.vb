''' <summary>
''' The D-R1 and D-S1 cards (FrmRozwody, FrmSeparacje) as the catalogue FrmKatalogAktow opens them
''' for court SOWA, department 3 RC: a case number free in the test database, the card typed in up
''' to Dopisz, the fields both cards share filled with a valid entry, and their values read back.
''' </summary>
Friend Module Karty
    Public Const Sad As String = "SOWA"
    Public Const Wydzial As String = "3"
    Public Const Oznaczenie As String = "RC"
    ' The card proposes the current year for the case and the report.
    Public ReadOnly Rok As String = CStr(Now.Year)
    Private _numer As Integer = CInt(Date.Now.Ticks \ TimeSpan.TicksPerSecond Mod 9000)

    ''' <summary>
    ''' A 4-digit case number (as s2 takes it) from the clock, stored in neither table.
    ''' </summary>
    Public Function NowyNumer() As String
        For i = 1 To 9000
            _numer = (_numer + 1) Mod 9000
            Dim nr = CStr(1000 + _numer)
            If Db.Row("SELECT nr_spr FROM rozwody WHERE nr_spr=@p0 AND rok_spr=@p1", nr, Rok) Is Nothing AndAlso
               Db.Row("SELECT nr_spr FROM separacje WHERE nr_spr=@p0 AND rok_spr=@p1", nr, Rok) Is Nothing Then Return nr
        Next
        Throw New InvalidOperationException("no free case number in " & Rok)
    End Function

    ''' <summary>
    ''' The rows of the case in the table (rozwody or separacje), with the columns named.
    ''' </summary>
    Public Function Wiersze(tabela As String, nr As String, Optional kolumny As String = "*") As List(Of Dictionary(Of String, Object))
        Return Db.Rows("SELECT " & kolumny & " FROM " & tabela & " WHERE siedzs=@p0 AND nr_wydz=@p1 AND ozn_wydz=@p2 AND nr_spr=@p3 AND rok_spr=@p4",
                       Sad, Wydzial, Oznaczenie, nr, Rok)
    End Function

    ''' <summary>
    ''' A stored case with only its keys, as a reference Dopisz must find.
    ''' </summary>
    Public Sub Wstaw(tabela As String, nr As String)
        Db.Execute("INSERT INTO " & tabela & " (siedzs, nr_wydz, ozn_wydz, nr_spr, rok_spr) VALUES (@p0, @p1, @p2, @p3, @p4)", Sad, Wydzial, Oznaczenie, nr, Rok)
    End Sub

    Public Sub Usun(tabela As String, nr As String)
        Db.Execute("DELETE FROM " & tabela & " WHERE siedzs=@p0 AND nr_wydz=@p1 AND ozn_wydz=@p2 AND nr_spr=@p3 AND rok_spr=@p4", Sad, Wydzial, Oznaczenie, nr, Rok)
    End Sub

    ''' <summary>
    ''' The catalogue in a main MDI window, with the court in its status labels, listing the D-R1
    ''' (rodzaj 0) or D-S1 (rodzaj 1) cards.
    ''' </summary>
    Public Function Katalog(rodzaj As Integer) As Global.SYROVEL.FrmKatalogAktow
        Dim main As New Form With {.IsMdiContainer = True, .Width = 1200, .Height = 1000}
        main.Show()
        Dim k As New Global.SYROVEL.FrmKatalogAktow With {.ConnectionString = Db.ConnectionString, .FormMain = main}
        Ui.Part(Of ToolStripStatusLabel)(k, "ToolStripStatusLabel1").Text = Sad
        Ui.Part(Of ToolStripStatusLabel)(k, "ToolStripStatusLabel2").Text = Wydzial
        Ui.Part(Of ToolStripStatusLabel)(k, "ToolStripStatusLabel3").Text = Oznaczenie
        Ui.ShowAndWait(k, Sub() k.run(0, 0))
        Ui.Part(Of ComboBox)(k, "rodzaj").SelectedIndex = rodzaj
        Return k
    End Function

    ''' <summary>
    ''' The case numbers the catalogue lists.
    ''' </summary>
    Public Function Lista(katalog As Form) As List(Of String)
        Return Ui.Part(Of DataGridView)(katalog, "DataGridView1").Rows.Cast(Of DataGridViewRow)().
            Select(Function(r) CStr(r.Cells("k_nr_spr").Value)).ToList()
    End Function

    ''' <summary>
    ''' Clicks NowyAkt, or selects the case in the list and clicks OtworzAkt; returns the card the
    ''' catalogue opened in the main window.
    ''' </summary>
    Public Function Otworz(Of T As Form)(katalog As Form, Optional nr As String = Nothing) As T
        Dim przed = katalog.MdiParent.MdiChildren.OfType(Of T)().ToList()
        If nr Is Nothing Then
            Ui.Part(Of ToolStripButton)(katalog, "NowyAkt").PerformClick()
        Else
            Ui.SelectRow(Ui.Part(Of DataGridView)(katalog, "DataGridView1"), "k_nr_spr", nr)
            Ui.Part(Of ToolStripButton)(katalog, "OtworzAkt").PerformClick()
        End If
        Dim karta = katalog.MdiParent.MdiChildren.OfType(Of T)().Except(przed).Single()
        Assert.True(Ui.PumpUntil(Function() karta.Visible), "the card was not shown")
        Application.DoEvents()
        Return karta
    End Function

    ''' <summary>
    ''' Types the case number and the reference parts (s2, s3) the clerk copies, then clicks Dopisz.
    ''' </summary>
    Public Sub Dopisz(karta As Form, nr As String)
        Ui.Part(Of Object)(karta, "nr_sprawy").Text = nr
        Ui.Part(Of Object)(karta, "s2").Text = nr
        Ui.Part(Of Object)(karta, "s3").Value = Rok.Substring(2)
        Ui.Part(Of Button)(karta, "dopisz").PerformClick()
    End Sub

    Public Sub Wybierz(karta As Form, nazwa As String, wartosc As String)
        Ui.Part(Of ComboBox)(karta, nazwa).SelectedValue = wartosc
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' A DataCalendar, DataNumTextBox or DataTextBox of DALNORIO.Libs.EvbeRia takes its value through Value.
    ''' </summary>
    Public Sub Wpisz(karta As Form, nazwa As String, wartosc As Object)
        Ui.Part(Of Object)(karta, nazwa).Value = wartosc
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' A valid entry of the fields both cards have, in the order the lists follow each other:
    ''' dates (filing, ruling 30 days later, marriage in 2010), the marriage act in the former
    ''' format, one child, the causes, the dwelling, and each spouse with a PESEL that fits the birth
    ''' date and sex and a Polish address chosen voivodeship → district → commune → locality.
    ''' </summary>
    Public Sub Wypelnij(karta As Form)
        Wpisz(karta, "data_wniesienia_pow", Today.AddDays(-100))
        Wpisz(karta, "data_wydania_wyroku", Today.AddDays(-70))
        Wpisz(karta, "data_zaw_mal", #6/12/2010#)
        Ui.Part(Of RadioButton)(karta, "rd_poprzedni").Checked = True
        Wybierz(karta, "woj_usc", "14")
        Wybierz(karta, "miejsc_usc", "1418032")
        Wpisz(karta, "rok_akt_usc", 2010)
        Wpisz(karta, "num_akt_usc", "123")

        Wpisz(karta, "liczba_dzieci", 1)
        Wpisz(karta, "dziecko1", Today.AddYears(-10))
        Wybierz(karta, "wladz_rodz1", "1")
        Wybierz(karta, "kto_zlozyl", "3")
        Wybierz(karta, "porozumienie", "1")
        Wpisz(karta, "ali", 500)

        Wybierz(karta, "pow", "1")
        Wybierz(karta, "wina", "4")
        Wybierz(karta, "przy1", "1")
        Wybierz(karta, "przy2", "2")
        Wybierz(karta, "przy3", "N")
        Wybierz(karta, "lokal_mie", "1")
        Wybierz(karta, "orzeczenie_mie", "3")

        Wpisz(karta, "data_ur_m", #3/14/1980#)
        Wpisz(karta, "pesel_m", "80031412359")
        Wybierz(karta, "wyksz_m", "1")
        Wybierz(karta, "status_m", "A")
        Wybierz(karta, "zrodlo_m", "1")
        Wybierz(karta, "kraj_m", "616")
        Wybierz(karta, "woj_m", "14")
        Wybierz(karta, "pow_m", "1418")
        Wybierz(karta, "gmi_m", "1418032")
        Wybierz(karta, "miejsc_m", "0016510")
        Wybierz(karta, "obyw_m", "616")

        Wpisz(karta, "data_ur_k", #7/21/1982#)
        Wpisz(karta, "pesel_k", "82072112348")
        Wybierz(karta, "wyksz_k", "3")
        Wybierz(karta, "status_k", "C")
        Wybierz(karta, "zrodlo_k", "5")
        Wybierz(karta, "kraj_k", "616")
        Wybierz(karta, "woj_k", "14")
        Wybierz(karta, "pow_k", "1465")
        Wybierz(karta, "gmi_k", "1465011")
        Wybierz(karta, "miejsc_k", "0918123")
        Wybierz(karta, "obyw_k", "616")
    End Sub

    ''' <summary>
    ''' The fields Wypelnij fills, plus the case reference.
    ''' </summary>
    Public ReadOnly Pola As String() = {
        "nr_sprawy", "rok_sprawy", "ozn_wyd_sadu", "rok_sprawozd", "kwartal_sprawozd",
        "data_wniesienia_pow", "data_wydania_wyroku", "data_zaw_mal", "rd_poprzedni", "woj_usc", "miejsc_usc", "rok_akt_usc", "num_akt_usc",
        "liczba_dzieci", "dziecko1", "wladz_rodz1", "wladz_rodz2", "wladz_rodz3", "kto_zlozyl", "porozumienie", "ali",
        "pow", "wina", "przy1", "przy2", "przy3", "lokal_mie", "orzeczenie_mie",
        "data_ur_m", "pesel_m", "wyksz_m", "status_m", "zrodlo_m", "kraj_m", "woj_m", "pow_m", "gmi_m", "miejsc_m", "obyw_m",
        "data_ur_k", "pesel_k", "wyksz_k", "status_k", "zrodlo_k", "kraj_k", "woj_k", "pow_k", "gmi_k", "miejsc_k", "obyw_k"}

    ''' <summary>
    ''' name=value of each field: a list's SelectedValue, a radio button's Checked, else Value.
    ''' </summary>
    Public Function Wartosci(karta As Form, nazwy As IEnumerable(Of String)) As List(Of String)
        Return nazwy.Select(Function(n)
                                Dim c As Object = Ui.Part(Of Object)(karta, n)
                                Dim v As Object = If(TypeOf c Is ComboBox, c.SelectedValue, If(TypeOf c Is RadioButton, c.Checked, c.Value))
                                Return n & "=" & Convert.ToString(v)
                            End Function).ToList()
    End Function

    Public Sub Zapisz(karta As Form)
        Ui.Part(Of ToolStripButton)(karta, "ToolStripButton1").PerformClick()
        Application.DoEvents()
    End Sub
End Module
