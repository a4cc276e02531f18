''' <summary>
''' The D-S1 separation card (FrmSeparacje) as the catalogue opens it, against table
''' separacje: Dopisz, dzial and the lists it locks, Zapisz with its validators, load back.
''' </summary>
Public Class SeparacjeTests
    Implements IDisposable

    ''' <summary>
    ''' Holds the text of each message box the card shows. Most tests require it to stay empty;
    ''' ZapiszZmieniona reads the single validation message from it.
    ''' </summary>
    Private ReadOnly _dialogs As New Dialogs
    ''' <summary>
    ''' Holds the case numbers this test instance created. Dispose deletes their separacje rows,
    ''' including rows inserted directly with Karty.Wstaw.
    ''' </summary>
    Private ReadOnly _numery As New List(Of String)

    ''' <summary>
    ''' A new card from the D-S1 catalogue with a fresh case number added (Dopisz), dzial "1"
    ''' (orzeczenie separacji) and a valid entry in every field.
    ''' </summary>
    Private Function Nowa(katalog As Form) As Global.SYROVEL.FrmSeparacje
        Dim nr = Karty.NowyNumer()
        ' The number is recorded before the card opens, so cleanup still covers it if a later step
        ' throws.
        _numery.Add(nr)
        Dim karta = Karty.Otworz(Of Global.SYROVEL.FrmSeparacje)(katalog)
        Karty.Dopisz(karta, nr)
        ' Set before the fields are filled. Switching dzial to "2" afterwards disables and clears
        ' the lists in ListyDzialu1.
        Karty.Wybierz(karta, "dzial", "1")
        Karty.Wypelnij(karta)
        Return karta
    End Function

    ''' <summary>
    ''' The shared field list plus dzial, so a reopened card is also compared on the separation's
    ''' own field.
    ''' </summary>
    Private Shared ReadOnly PolaSeparacji As String() = Karty.Pola.Concat({"dzial"}).ToArray()
    ''' <summary>
    ''' These are the lists that dzial "2" disables and empties; the Dzial2 test checks each one.
    ''' </summary>
    Private Shared ReadOnly ListyDzialu1 As String() = {"pow", "wina", "przy1", "przy2", "przy3"}

    <Fact>
    Public Sub NewCard_SavedAndReopenedFromCatalogue_WithSameValues()
        Dim katalog = Karty.Katalog(1)
        Dim karta = Nowa(katalog)
        ' Nowa appended exactly one number, so index 0 belongs to this card.
        Dim nr = _numery(0)
        ' Captured before saving, so the reloaded card is compared with what was entered on the
        ' form.
        Dim wpisane = Karty.Wartosci(karta, PolaSeparacji)

        Karty.Zapisz(karta)

        Assert.Empty(_dialogs.Texts)
        Dim row = Assert.Single(Karty.Wiersze("separacje", nr))
        ' The columns do not all share the form's names. The edit test below sets wina and reads
        ' back win, and sets obyw_k and reads back sobyk.
        Assert.Equal({"1", "1", "4", "1418032", "0016510", "82072112348"},
                     {row("dzial"), row("pow"), row("win"), row("zamm"), row("sym_zamm"), row("pesk")}.Select(Function(v) v.ToString()))
        karta.Close()
        ' Pumps pending messages so the catalogue has handled the card's close before Lista reads
        ' it.
        Application.DoEvents()
        Assert.Contains(nr, Karty.Lista(katalog))

        Dim ponownie = Karty.Otworz(Of Global.SYROVEL.FrmSeparacje)(katalog, nr)
        ' A reopened card must show the same name=value pairs that were entered before the save.
        Assert.Equal(wpisane, Karty.Wartosci(ponownie, PolaSeparacji))
        Assert.Empty(_dialogs.Texts)
    End Sub

    <Fact>
    Public Sub NoActNumberFormatChosen_IsSavedWithoutTheNumber()
        Dim karta = Nowa(Karty.Katalog(1))
        ' With this radio button unchecked, no act number format is chosen.
        Ui.Part(Of RadioButton)(karta, "rd_poprzedni").Checked = False

        Karty.Zapisz(karta)

        Assert.Empty(_dialogs.Texts)
        Dim row = Assert.Single(Karty.Wiersze("separacje", _numery(0), "idusc, idaktm_rk, idaktm_nr, idaktm_busc"))
        ' Convert.ToString turns DBNull into "", so each of the four act-number columns passes
        ' whether it is NULL or an empty string.
        Assert.All(row.Values, Sub(v) Assert.Equal("", Convert.ToString(v)))
    End Sub

    <Fact>
    Public Sub StoredCard_EditedAndSavedAgain_IsUpdatedNotDuplicated()
        Dim katalog = Karty.Katalog(1)
        Dim karta = Nowa(katalog)
        Dim nr = _numery(0)
        Karty.Zapisz(karta)
        karta.Close()
        Dim zapisana = Karty.Otworz(Of Global.SYROVEL.FrmSeparacje)(katalog, nr)

        Karty.Wybierz(zapisana, "wina", "2")
        Karty.Wybierz(zapisana, "obyw_k", "804")
        Karty.Zapisz(zapisana)

        Assert.Empty(_dialogs.Texts)
        ' Exactly one row means the second save updated the stored card instead of inserting a new
        ' one.
        Dim row = Assert.Single(Karty.Wiersze("separacje", nr, "win, sobyk, pesm"))
        Assert.Equal({"2", "804", "80031412359"}, {row("win"), row("sobyk"), row("pesm")}.Select(Function(v) v.ToString()))
        ' The catalogue must list the number once, so the update did not add a duplicate entry.
        Assert.Single(Karty.Lista(katalog), nr)
    End Sub

    <Fact>
    Public Sub Dopisz_StoredCaseReference_IsRefused()
        Dim nr = Karty.NowyNumer()
        _numery.Add(nr)
        ' The row goes into the table directly, so Dopisz meets a number that already exists.
        Karty.Wstaw("separacje", nr)
        Dim karta = Karty.Otworz(Of Global.SYROVEL.FrmSeparacje)(Karty.Katalog(1))

        Karty.Dopisz(karta, nr)

        Assert.Equal({"Akt o takim numerze istnieje już w bazie"}, _dialogs.Texts)
        ' After the refusal, the case data panel is enabled for another number and
        ' ToolStripButton1 is disabled.
        Assert.True(Ui.Part(Of Panel)(karta, "Panel_DaneSprawy").Enabled)
        Assert.False(Ui.Part(Of ToolStripButton)(karta, "ToolStripButton1").Enabled)
    End Sub

    <Fact>
    Public Sub Dzial2_LocksAndClearsClaimantFaultAndCauses_AndTheSaveNeedsNone()
        Dim karta = Nowa(Karty.Katalog(1))

        Karty.Wybierz(karta, "dzial", "2")

        ' The second argument puts the failing list's name into the assertion message.
        Assert.All(ListyDzialu1, Sub(n) Assert.False(Ui.Part(Of ComboBox)(karta, n).Enabled, n))
        ' Wartosci yields name=value pairs, so "pow=" means the list was cleared, not merely
        ' locked.
        Assert.Equal(ListyDzialu1.Select(Function(n) n & "="), Karty.Wartosci(karta, ListyDzialu1))
        Karty.Zapisz(karta)
        Assert.Empty(_dialogs.Texts)
        Dim row = Assert.Single(Karty.Wiersze("separacje", _numery(0), "dzial, pow, win, przy1, przy2, przy3"))
        ' While dzial is "2", the locked lists are stored blank.
        Assert.Equal({"2", "", "", "", "", ""}, row.Values.Select(Function(v) v.ToString()))
    End Sub

    ''' <summary>
    ''' Zapisz on a card changed from the valid entry: the one message box it shows, and no row.
    ''' </summary>
    Private Function ZapiszZmieniona(zmiana As Action(Of Form)) As String
        ' The change is applied after a valid fill, so the message comes from what zmiana altered.
        Dim karta = Nowa(Karty.Katalog(1))
        zmiana(karta)
        Karty.Zapisz(karta)
        ' A failed validation must stop the save completely: no row may exist for the number.
        Assert.Empty(Karty.Wiersze("separacje", _numery(0)))
        ' Assert.Single fails if the card showed no message or more than one.
        Return Assert.Single(_dialogs.Texts)
    End Function

    <Fact>
    Public Sub Dzial1_RequiresTheClaimant()
        ' Back from "2" the lists are unlocked but stay empty.
        Dim text = ZapiszZmieniona(Sub(k)
                                       ' Going to "2" and back to "1" leaves pow unlocked but
                                       ' empty, so the claimant validator fires.
                                       Karty.Wybierz(k, "dzial", "2")
                                       Karty.Wybierz(k, "dzial", "1")
                                       Assert.True(Ui.Part(Of ComboBox)(k, "pow").Enabled)
                                   End Sub)

        Assert.Equal("Wartość w polu 'Kto wniósł powództwo' nie może być pusta.", text)
    End Sub

    <Fact>
    Public Sub EmptyRequiredField_StopsTheSave()
        ' Empties one required list; the message quotes that field's label.
        Dim text = ZapiszZmieniona(Sub(k) Karty.Wybierz(k, "miejsc_m", ""))

        Assert.Equal("Wartość w polu 'Miejsce zamieszkania w momencie wniesienia powództwa - MIEJSCOWOŚĆ (mężczyzna)' nie może być pusta.", text)
    End Sub

    <Fact>
    Public Sub PeselNotFittingSex_StopsTheSave()
        ' A valid PESEL (check digit, birth date) whose tenth digit is odd: a man's.
        Dim text = ZapiszZmieniona(Sub(k) Karty.Wpisz(k, "pesel_k", "82072112355"))

        Assert.Equal("Błędny numer PESEL kobiety 82072112355 (niezgodny z płcią)", text)
    End Sub

    <Fact>
    Public Sub GimnazjumEducationOfAManBornIn1980_ShowsTheWarningList_AndStopsTheSave()
        ' Education "5" conflicts with the man's birth date in the filled entry. The message is a
        ' one-item warning list ending in a newline.
        Dim text = ZapiszZmieniona(Sub(k) Karty.Wybierz(k, "wyksz_m", "5"))

        Assert.Equal(" 1 wykształcenie nie pasuje do daty urodzenia." & Environment.NewLine, text)
    End Sub

    <Fact>
    Public Sub TwoChildren_FirstCustodyChoiceClearedAgain_HoldsTheSecondAtZero()
        Dim karta = Nowa(Karty.Katalog(1))

        ' Two children enable the second custody list once the first has a value.
        Karty.Wpisz(karta, "liczba_dzieci", 2)
        Karty.Wybierz(karta, "wladz_rodz1", "1")
        Assert.True(Ui.Part(Of ComboBox)(karta, "wladz_rodz2").Enabled)

        ' Clearing the first choice sets the second to "0" and disables it; no message box is
        ' shown.
        Karty.Wybierz(karta, "wladz_rodz1", "")

        Assert.Equal({"wladz_rodz1=", "wladz_rodz2=0"}, Karty.Wartosci(karta, {"wladz_rodz1", "wladz_rodz2"}))
        Assert.False(Ui.Part(Of ComboBox)(karta, "wladz_rodz2").Enabled)
        Assert.Empty(_dialogs.Texts)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _dialogs.Dispose()
        Ui.CloseAll()
        ' Runs after CloseAll, so no card is still open while its rows are removed.
        For Each nr In _numery
            Karty.Usun("separacje", nr)
        Next
    End Sub
End Class
