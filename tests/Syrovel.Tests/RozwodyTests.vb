''' <summary>
''' The D-R1 divorce card (FrmRozwody) as the catalogue opens it, against table rozwody:
''' Dopisz, the lists, Zapisz with its validators, load back.
''' </summary>
Public Class RozwodyTests
    Implements IDisposable

    Private ReadOnly _dialogs As New Dialogs
    ''' <summary>
    ''' Case numbers used by the test. Dispose deletes their rows from rozwody. Each number is added
    ''' before its card opens, so cleanup also covers a failing test.
    ''' </summary>
    Private ReadOnly _numery As New List(Of String)

    ''' <summary>
    ''' A new card from the catalogue with a fresh case number added (Dopisz) and a valid entry in
    ''' every field: the shared fields of both cards plus those of the D-R1 card.
    ''' </summary>
    Private Function Nowa(katalog As Form) As Global.SYROVEL.FrmRozwody
        ' NowyNumer checks both rozwody and separacje for the current year, so Dopisz starts from
        ' a number stored in neither table.
        Dim nr = Karty.NowyNumer()
        _numery.Add(nr)
        Dim karta = Karty.Otworz(Of Global.SYROVEL.FrmRozwody)(katalog)
        Karty.Dopisz(karta, nr)
        Karty.Wypelnij(karta)
        ' These are the D-R1 fields beyond the shared ones. The final-ruling date of 40 days ago
        ' falls 30 days after the ruling date Wypelnij enters (70 days back).
        Karty.Wpisz(karta, "data_uprawo_wyroku", Today.AddDays(-40))
        Karty.Wybierz(karta, "czy_separacja", "2")
        Karty.Wybierz(karta, "orzecz_pow", "1")
        Return karta
    End Function

    ''' <summary>
    ''' The field list used to compare an entry before and after saving: Karty.Pola plus the three
    ''' D-R1 fields Nowa fills.
    ''' </summary>
    Private Shared ReadOnly PolaRozwodu As String() = Karty.Pola.Concat({"data_uprawo_wyroku", "czy_separacja", "orzecz_pow"}).ToArray()

    <Fact>
    Public Sub NewCard_AddedFilledAndSaved_ReopensFromCatalogueWithSameValues()
        Dim katalog = Karty.Katalog(0)
        Dim karta = Nowa(katalog)
        Dim nr = _numery(0)
        ' After Dopisz the case panel is locked and saving is on.
        ' Dopisz_StoredCaseReference_IsRefused checks the opposite state.
        Assert.False(Ui.Part(Of Panel)(karta, "Panel_DaneSprawy").Enabled)
        Assert.True(Ui.Part(Of ToolStripButton)(karta, "ToolStripButton1").Enabled)
        ' The values read here, before saving, are compared field by field with the reopened card.
        Dim wpisane = Karty.Wartosci(karta, PolaRozwodu)

        Karty.Zapisz(karta)

        Assert.Empty(_dialogs.Texts)
        Dim row = Assert.Single(Karty.Wiersze("rozwody", nr))
        ' Every expected value is one Wypelnij typed: 2010 and 123 for the act, 1418032 for the
        ' registry locality and the husband's commune, 0016510, 1465011 and 0918123 for the other
        ' address parts, the husband's PESEL, and one child.
        Assert.Equal({"2010", "123", "1418032", "1418032", "0016510", "1465011", "0918123", "80031412359", "1"},
                     {row("idaktm_rk"), row("idaktm_nr"), row("idusc"), row("zamm"), row("sym_zamm"), row("zamk"), row("sym_zamk"), row("pesm"), row("ld")}.Select(Function(v) v.ToString()))
        ' Once the card is closed, the catalogue must list the new case.
        karta.Close()
        Application.DoEvents()
        Assert.Contains(nr, Karty.Lista(katalog))

        Dim ponownie = Karty.Otworz(Of Global.SYROVEL.FrmRozwody)(katalog, nr)
        Assert.Equal(wpisane, Karty.Wartosci(ponownie, PolaRozwodu))
        Assert.False(Ui.Part(Of Panel)(ponownie, "Panel_DaneSprawy").Enabled)
        Assert.Empty(_dialogs.Texts)
    End Sub

    <Fact>
    Public Sub Dopisz_StoredCaseReference_IsRefused()
        Dim nr = Karty.NowyNumer()
        _numery.Add(nr)
        ' A row holding only the keys is enough for Dopisz to find the reference already taken.
        Karty.Wstaw("rozwody", nr)
        Dim karta = Karty.Otworz(Of Global.SYROVEL.FrmRozwody)(Karty.Katalog(0))

        Karty.Dopisz(karta, nr)

        Assert.Equal({"Akt o takim numerze istnieje już w bazie"}, _dialogs.Texts)
        ' After the refusal, the case panel stays open for another number and saving stays off.
        Assert.True(Ui.Part(Of Panel)(karta, "Panel_DaneSprawy").Enabled)
        Assert.False(Ui.Part(Of ToolStripButton)(karta, "ToolStripButton1").Enabled)
    End Sub

    <Fact>
    Public Sub StoredCard_EditedAndSavedAgain_IsUpdatedNotDuplicated()
        Dim katalog = Karty.Katalog(0)
        Dim karta = Nowa(katalog)
        Dim nr = _numery(0)
        Karty.Zapisz(karta)
        karta.Close()
        ' The card is reopened from the catalogue, so the second save works on a stored card.
        Dim zapisana = Karty.Otworz(Of Global.SYROVEL.FrmRozwody)(katalog, nr)

        Karty.Wybierz(zapisana, "wyksz_m", "2")
        Karty.Wpisz(zapisana, "ali", 800)
        Karty.Zapisz(zapisana)

        Assert.Empty(_dialogs.Texts)
        Dim row = Assert.Single(Karty.Wiersze("rozwody", nr, "wym, ali, pesk"))
        Assert.Equal({"2", "800", "82072112348"}, {row("wym"), row("ali"), row("pesk")}.Select(Function(v) v.ToString()))
        ' The catalogue lists the case only once, which shows the second save updated the row
        ' instead of adding one.
        Assert.Single(Karty.Lista(katalog), nr)
    End Sub

    <Fact>
    Public Sub NoActNumberFormatChosen_IsSavedWithoutTheNumber_AndReopensWithBothGroupsShut()
        Dim katalog = Karty.Katalog(0)
        Dim karta = Nowa(katalog)
        ' Unchecking the former-format option leaves no act-number format chosen. The act fields
        ' are then saved blank.
        Ui.Part(Of RadioButton)(karta, "rd_poprzedni").Checked = False

        Karty.Zapisz(karta)

        Assert.Empty(_dialogs.Texts)
        Dim row = Assert.Single(Karty.Wiersze("rozwody", _numery(0), "idusc, idaktm_rk, idaktm_nr, idaktm_busc"))
        ' Convert.ToString gives "" for both DBNull and an empty string, so either kind of blank
        ' passes.
        Assert.All(row.Values, Sub(v) Assert.Equal("", Convert.ToString(v)))
        karta.Close()
        Dim ponownie = Karty.Otworz(Of Global.SYROVEL.FrmRozwody)(katalog, _numery(0))
        Assert.False(Ui.Part(Of Panel)(ponownie, "panel_stary").Enabled)
        Assert.False(Ui.Part(Of Panel)(ponownie, "panel_nowy").Enabled)
    End Sub

    ''' <summary>
    ''' Zapisz on a card changed from the valid entry: the one message box it shows, and no row.
    ''' </summary>
    Private Function ZapiszZmieniona(zmiana As Action(Of Form)) As String
        ' Nowa's entry saves with no message (see the first test), so the single message here
        ' comes from the one change.
        Dim karta = Nowa(Karty.Katalog(0))
        zmiana(karta)
        Karty.Zapisz(karta)
        Assert.Empty(Karty.Wiersze("rozwody", _numery(0)))
        Return Assert.Single(_dialogs.Texts)
    End Function

    <Fact>
    Public Sub EmptyRequiredField_StopsTheSave()
        ' Clearing the wife's birth date, a required field, is the one change.
        Dim text = ZapiszZmieniona(Sub(k) Karty.Wpisz(k, "data_ur_k", Nothing))

        Assert.Equal("Wartość w polu 'Data urodzenia (kobieta)' nie może być pusta.", text)
    End Sub

    <Fact>
    Public Sub PeselNotFittingBirthDate_StopsTheSave()
        ' A valid PESEL (check digit, sex) of a man born on 15 March 1980, not 14 March.
        Dim text = ZapiszZmieniona(Sub(k) Karty.Wpisz(k, "pesel_m", "80031512356"))

        Assert.Equal("Błędny numer PESEL mężczyzny 80031512356 (niezgodny z datą urodzenia)", text)
        Assert.Equal({"Błąd w numerze PESEL mężczyzny"}, _dialogs.Captions)
    End Sub

    <Fact>
    Public Sub PeselOfElevenCharactersWithASign_IsRefusedAsNotElevenDigits()
        ' Typing lets only digits in, but a pasted number keeps its sign.
        Dim text = ZapiszZmieniona(Sub(k) Karty.Wpisz(k, "pesel_m", "+8003141235"))

        Assert.Equal("Błąd w numerze PESEL mężczyzny. Numer PESEL +8003141235 nie jest ciągiem 11 cyfr", text)
    End Sub

    <Fact>
    Public Sub AlimonyOf5Zl_ShowsTheWarningList_AndStopsTheSave()
        Dim text = ZapiszZmieniona(Sub(k) Karty.Wpisz(k, "ali", 5))

        ' The warning list numbers its entries, with a leading space and a line break after each.
        ' 5 zł lies between 0 and 10, so it is the only entry.
        Assert.Equal(" 1 wysokość alimentów powinna być równa 0 lub zawierać się w przedziale 10-3000 zł." & Environment.NewLine, text)
        Assert.Equal({"Wykaz błędów uznaniowych"}, _dialogs.Captions)
    End Sub

    <Fact>
    Public Sub GimnazjumEducationOfAManBornIn1980_ShowsTheWarningList_AndStopsTheSave()
        ' Code 5 is refused for a man born 14 March 1980. Code 1 from Wypelnij and code 2 in the
        ' update test save without a warning.
        Dim text = ZapiszZmieniona(Sub(k) Karty.Wybierz(k, "wyksz_m", "5"))

        Assert.Equal(" 1 wykształcenie nie pasuje do daty urodzenia." & Environment.NewLine, text)
    End Sub

    <Fact>
    Public Sub TwoChildren_FirstCustodyChoiceClearedAgain_HoldsTheSecondAtZero()
        Dim karta = Nowa(Karty.Katalog(0))

        ' With two children, the second custody list is enabled once the first has a value.
        Karty.Wpisz(karta, "liczba_dzieci", 2)
        Karty.Wybierz(karta, "wladz_rodz1", "1")
        Assert.True(Ui.Part(Of ComboBox)(karta, "wladz_rodz2").Enabled)

        Karty.Wybierz(karta, "wladz_rodz1", "")

        ' Clearing the first choice empties it, sets the second to 0 and disables it, all without
        ' a message.
        Assert.Equal({"wladz_rodz1=", "wladz_rodz2=0"}, Karty.Wartosci(karta, {"wladz_rodz1", "wladz_rodz2"}))
        Assert.False(Ui.Part(Of ComboBox)(karta, "wladz_rodz2").Enabled)
        Assert.Empty(_dialogs.Texts)
    End Sub

    ''' <summary>
    ''' The cards are closed first. Usun then deletes each case by its full key for this court,
    ''' department and year.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        _dialogs.Dispose()
        Ui.CloseAll()
        For Each nr In _numery
            Karty.Usun("rozwody", nr)
        Next
    End Sub
End Class
