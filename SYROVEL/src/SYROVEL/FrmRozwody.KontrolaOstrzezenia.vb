' Adds warning checks, input rules and an XML export to a form that records a court case about a
' marriage. kontrola_ostrzezenia reads many of the form's controls and runs a fixed series of
' cross-field checks. If any check fires, it shows them as one numbered list and returns False.
' The event handlers keep dependent controls enabled or cleared together, and limit some text
' boxes to digits. saveFormData_Click collects tagged controls from four panels into two
' index-aligned lists, and generuj_xml turns them into an XML document saved under a random file
' name drawn through GetRandom.
Imports DALNORIO.Sady
Imports DALNORIO.Libs.EvbeRia.DataControls
Imports System.Xml
Imports System.IO
Namespace SYROVEL
Partial Public Class FrmRozwody
    Inherits System.Windows.Forms.Form

#Region "Nested Types"

    ''' <summary>
    ''' Signature taking a sender and an exitHandler argument, following the usual event-handler
    ''' shape.
    ''' </summary>
    Public Delegate Sub konf_exitHandler(ByVal sender As Object, ByVal e As exitHandler)

#End Region

#Region "Public Methods"

    ''' <summary>
    ''' Declared without a return type, so the Boolean it returns comes back boxed as Object; True
    ''' means no warning fired.
    ''' </summary>
    Public Function kontrola_ostrzezenia()
        Dim rowCounter As Integer
        Dim errString As String = ""
        Dim lat_przed_zawarciem_m As Integer = 0
        rowCounter = 0
        Dim warnString As String = ""

        ' The case year warns only when it is more than six below the reporting year: seven below
        ' warns, exactly six does not.
        If rok_sprawy.Value < (rok_sprawozd.Value - 6) Then
            rowCounter = rowCounter + 1
            errString = "rok sprawy jest wcześniejszy niż rok sprawozdawczy o więcej niż 6 lat."
            ' Each fired check adds one line numbered from rowCounter and padded to width two, so
            ' the third warning begins " 3 ".
            warnString += rowCounter.ToString.PadLeft(2, " ") & " " & errString & Environment.NewLine
        End If
        If data_zaw_mal.Value <> Nothing And CDate(data_zaw_mal.Value).Year = rok_sprawozd.Value Then
            rowCounter = rowCounter + 1
            errString = "rok zawarcia małżeństwa jest równy rokowi sprawozdawczemu."
            warnString += rowCounter.ToString.PadLeft(2, " ") & " " & errString & Environment.NewLine
        End If
        ' A value of 0 or less skips the range test entirely; 5 or 3001 warn, while 10 and 3000
        ' pass.
        If ali.Value > 0 Then
            If ali.Value < 10 Or ali.Value > 3000 Then
                rowCounter = rowCounter + 1
                errString = "wysokość alimentów powinna być równa 0 lub zawierać się w przedziale 10-3000 zł."
                warnString += rowCounter.ToString.PadLeft(2, " ") & " " & errString & Environment.NewLine
            End If
        End If

        If data_zaw_mal.Value <> Nothing And data_ur_m.Value <> Nothing And data_ur_k.Value <> Nothing Then
            ' The value for data_ur_m is kept in lat_przed_zawarciem_m and compared with the one for
            ' data_ur_k below; both are computed only when all three dates are set.
            lat_przed_zawarciem_m = YearsBetween(data_zaw_mal.Value, data_ur_m.Value)
            Dim lat_przed_zawarciem_k As Integer = YearsBetween(data_zaw_mal.Value, data_ur_k.Value)
            ' Three independent triggers: values 18 and 40 fire the first clause, 15 and 60 the
            ' second, and 25 and 65 the third because their gap is exactly 40.
            If (lat_przed_zawarciem_m < 20 And lat_przed_zawarciem_k > 34) Or (lat_przed_zawarciem_k < 20 And lat_przed_zawarciem_m > 55) Or Math.Abs(lat_przed_zawarciem_m - lat_przed_zawarciem_k) >= 40 Then
                rowCounter = rowCounter + 1
                errString = "duża różnica wiekowa pomiędzy małżonkami."
                warnString += rowCounter.ToString.PadLeft(2, " ") & " " & errString & Environment.NewLine
            End If
        End If

        ' Code "5" combined with a birth year from 1980 through 1985 inclusive warns; the same
        ' test is repeated for the other spouse below.
        If data_ur_m.Value <> Nothing And wyksz_m.SelectedValue = "5" And CDate(data_ur_m.Value).Year >= 1980 And CDate(data_ur_m.Value).Year < 1986 Then
            rowCounter = rowCounter + 1
            errString = "wykształcenie nie pasuje do daty urodzenia."
            warnString += rowCounter.ToString.PadLeft(2, " ") & " " & errString & Environment.NewLine
        End If

        If data_ur_k.Value <> Nothing And wyksz_k.SelectedValue = "5" And CDate(data_ur_k.Value).Year >= 1980 And CDate(data_ur_k.Value).Year < 1986 Then
            rowCounter = rowCounter + 1
            errString = "wykształcenie nie pasuje do daty urodzenia."
            warnString += rowCounter.ToString.PadLeft(2, " ") & " " & errString & Environment.NewLine
        End If
        ' Throughout these checks pow "1" is paired with the _m controls and "2" with the _k
        ' controls.
        If (pow.SelectedValue = "1" And obyw_m.SelectedValue = "999") Or (pow.SelectedValue = "2" And obyw_k.SelectedValue = "999") Then
            rowCounter = rowCounter + 1
            errString = "osoba będąca powodem nie może mieć nieustalonego obywatelstwa"
            warnString += rowCounter.ToString.PadLeft(2, " ") & " " & errString & Environment.NewLine
        End If

        If pow.SelectedValue = "1" And wyksz_m.SelectedValue = "N" Then
            rowCounter = rowCounter + 1
            errString = "jeśli osobą wnoszącą powództwo jest mężczyzna, wykształcenie mężczyzny nie może być nieustalone."
            warnString += rowCounter.ToString.PadLeft(2, " ") & " " & errString & Environment.NewLine
        End If
        If pow.SelectedValue = "2" And wyksz_k.SelectedValue = "N" Then
            rowCounter = rowCounter + 1
            errString = "jeśli osobą wnoszącą powództwo jest kobieta, wykształcenie kobiety nie może być nieustalone."
            warnString += rowCounter.ToString.PadLeft(2, " ") & " " & errString & Environment.NewLine
        End If
        If pow.SelectedValue = "1" And status_m.SelectedValue = "N" Then
            rowCounter = rowCounter + 1
            errString = "jeśli osobą wnoszącą powództwo jest mężczyzna, status na rynku pracy mężczyzny nie może być nieustalony."
            warnString += rowCounter.ToString.PadLeft(2, " ") & " " & errString & Environment.NewLine
        End If
        If pow.SelectedValue = "2" And status_k.SelectedValue = "N" Then
            rowCounter = rowCounter + 1
            errString = "jeśli osobą wnoszącą powództwo jest kobieta, status na rynku pracy kobiety nie może być nieustalony."
            warnString += rowCounter.ToString.PadLeft(2, " ") & " " & errString & Environment.NewLine
        End If
        If data_wydania_wyroku.Value <> Nothing And data_wniesienia_pow.Value <> Nothing Then
            ' TotalDays keeps fractions and can be negative, so a judgment dated before the filing
            ' also warns; 20 days warns and 21 does not.
            Dim ts As TimeSpan = CDate(data_wydania_wyroku.Value).Subtract(CDate(data_wniesienia_pow.Value))
            If (ts.TotalDays < 21) Then
                rowCounter = rowCounter + 1
                errString = "różnica pomiędzy datą wydania prawomocnego wyroku a datą wniesienia powództwa powinna wynosić nie mniej niż 21 dni."
                warnString += rowCounter.ToString.PadLeft(2, " ") & " " & errString & Environment.NewLine
            End If
        End If
        If data_wydania_wyroku.Value <> Nothing And data_uprawo_wyroku.Value <> Nothing Then
            ' The subtraction order is reversed relative to the check above: here the later date
            ' is the uprawomocnienie date and the earlier one is the judgment date.
            Dim ts As TimeSpan = CDate(data_uprawo_wyroku.Value).Subtract(CDate(data_wydania_wyroku.Value))
            If (ts.TotalDays < 21) Then
                rowCounter = rowCounter + 1
                errString = "różnica pomiędzy datą uprawomocnienia wyroku a datą wydania prawomocnego wyroku powinna wynosić nie mniej niż 21 dni."
                warnString += rowCounter.ToString.PadLeft(2, " ") & " " & errString & Environment.NewLine
            End If
        End If
        ' Any warning blocks the True result, so a caller that stops on False proceeds only after
        ' a run in which no check fired.
        If rowCounter > 0 Then
            MessageBox.Show(warnString, "Wykaz błędów uznaniowych", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If
        Return True
    End Function

    Private Sub przy2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles przy2.SelectedIndexChanged
        ' "N" or an empty value is copied into przy3 and locks it, so przy3 can never hold a
        ' different answer while przy2 is "N" or empty.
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

    Private Sub przy1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles przy1.SelectedIndexChanged
        ' Clearing przy1 clears and disables both later fields, but choosing a value only
        ' re-enables przy2. przy3 stays disabled until przy2 itself gets a value.
        If przy1.SelectedValue = "" Then
            przy2.SelectedValue = ""
            przy3.SelectedValue = ""
            przy2.Enabled = False
            przy3.Enabled = False
        Else
            przy2.Enabled = True
        End If
    End Sub

    Private Sub pesel_m_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles pesel_m.KeyPress
        ' Code 8 is backspace, which is let through. Char.IsNumber accepts any Unicode numeric
        ' character, not only 0-9 as the usc_nx filter does.
        If AscW(e.KeyChar) <> 8 Then
            If Char.IsNumber(e.KeyChar) <> True Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub pesel_k_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles pesel_k.KeyPress
        If AscW(e.KeyChar) <> 8 Then
            If Char.IsNumber(e.KeyChar) <> True Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub pes_niedotyczy_m_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pes_niedotyczy_m.CheckedChanged
        ' Checking the box wipes the PESEL value; unchecking only re-enables the field and does
        ' not restore the old text.
        If pes_niedotyczy_m.Checked Then
            pesel_m.Enabled = False
            pesel_m.Value = ""
        Else
            pesel_m.Enabled = True
        End If
    End Sub

    Private Sub pes_niedotyczy_k_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pes_niedotyczy_k.CheckedChanged
        If pes_niedotyczy_k.Checked Then
            pesel_k.Enabled = False
            pesel_k.Value = ""
        Else
            pesel_k.Enabled = True
        End If
    End Sub

    Private Sub usc_nx_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles usc_n1.KeyPress, usc_n4.KeyPress, usc_n3.KeyPress
        ' One handler serves three boxes. 48 to 57 are the ASCII codes for 0 to 9, and Keys.Back
        ' equals the backspace code 8.
        If Asc(e.KeyChar) <> Keys.Back Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub usc_nx_leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles usc_n1.Leave, usc_n4.Leave, usc_n3.Leave
        Dim resT As DataTextBox = CType(sender, DataTextBox)
        ' Only usc_n4 is zero-padded, to six digits, so "42" becomes "000042" before the length
        ' checks run.
        If resT.Name = "usc_n4" Then usc_n4.Value = usc_n4.Value.ToString.PadLeft(6, "0")
        ' Leaving any of the three boxes rebuilds the combined number from all four parts. It is
        ' built only when usc_n1 has 7 characters, usc_n3 has 4 and usc_n4 is not empty, and is
        ' otherwise cleared. usc_n2 is joined in unchecked.
        If usc_n1.Value.ToString.Length = 7 And usc_n3.Value.ToString.Length = 4 And usc_n4.Value.ToString.Length > 0 Then
            num_akt_usc_busc.Value = usc_n1.Value & "/" & usc_n2.Value & "/" & usc_n3.Value & "/" & usc_n4.Value
        Else
            num_akt_usc_busc.Value = ""
        End If
    End Sub

    Private Sub s2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles s2.KeyPress
        ' Same digit-and-backspace filter as usc_nx_KeyPress.
        If Asc(e.KeyChar) <> Keys.Back Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub s2_Leave(sender As Object, e As EventArgs) Handles s2.Leave
        ' Pads to four digits on leaving, so "7" becomes "0007" and an empty box becomes "0000".
        s2.Text = s2.Text.PadLeft(4, "0")
    End Sub

    Private Sub saveFormData_Click(sender As Object, e As EventArgs) Handles saveFormData.Click
        ' eName and eValue are filled in step, so index i in both lists describes the same
        ' control; generuj_xml relies on that pairing.
        Dim eName As New ArrayList
        Dim eValue As New ArrayList
        ' Only direct children of each panel are scanned. A control inside a nested container is
        ' not exported, even if it has a tag.
        For Each field As Control In Panel_DaneSprawy.Controls
            If field.Tag <> Nothing Then
                If field.Tag.ToString().Length > 0 Then
                    eName.Add("Panel_DaneSprawy." & field.Tag)
                    eValue.Add(field.Text)
                End If
            End If
        Next
        For Each field As Control In Panel_InformacjaORozwodzie.Controls
            If field.Tag <> Nothing Then
                If field.Tag.ToString().Length > 0 Then
                    eName.Add("Panel_InformacjaORozwodzie." & field.Tag)
                    eValue.Add(field.Text)
                End If
            End If
        Next
        For Each field As Control In Panel_InformacjaODzieciach.Controls
            If field.Tag <> Nothing Then
                If field.Tag.ToString().Length > 0 Then
                    eName.Add("Panel_InformacjaODzieciach." & field.Tag)
                    eValue.Add(field.Text)
                End If
            End If
        Next
        For Each field As Control In Panel_InformacjaOOsobach.Controls
            If field.Tag <> Nothing Then
                If field.Tag.ToString().Length > 0 Then
                    eName.Add("Panel_InformacjaOOsobach." & field.Tag)
                    eValue.Add(field.Text)
                End If
            End If
        Next
        ' The returned XML string is discarded here; this call matters only for the file it saves.
        generuj_xml("Controls", eName, eValue)
    End Sub

    Public Function generuj_xml(ByVal rootElementName As String, ByVal elementName As ArrayList, ByVal elementValue As ArrayList) As String
        Dim xmlOut As String = ""
        Dim rowCounter As Integer
        Dim value As String
        ' An empty name list produces no file and returns an empty string.
        If elementName.Count > 0 Then
            Dim xmlDoc As New XmlDocument
            Dim xmlDeclaration As XmlDeclaration = xmlDoc.CreateXmlDeclaration("1.0", "UTF-8", Nothing)
            Dim root As XmlElement = xmlDoc.CreateElement(rootElementName)
            Dim zapis As XmlElement = xmlDoc.CreateElement("zapis")
            xmlDoc.AppendChild(xmlDeclaration)
            xmlDoc.AppendChild(root)
            root.AppendChild(zapis)
            value = "'"

            ' Controls with empty text get no element, so the output lists only filled fields
            ' under root/zapis.
            For rowCounter = 0 To (elementName.Count - 1)
                value = elementValue.Item(rowCounter).ToString
                If value.Length > 0 Then
                    ' CreateElement throws if a tag is not a valid XML name. That happens outside
                    ' the Try below, so the exception reaches the caller rather than the message
                    ' box.
                    Dim element As XmlElement = xmlDoc.CreateElement(CType(elementName.Item(rowCounter), String))
                    value = elementValue.Item(rowCounter).ToString
                    element.InnerText = value
                    zapis.AppendChild(element)
                End If
            Next
            ' The string is taken before saving, so the returned XML does not depend on whether
            ' the file write succeeds.
            xmlOut = xmlDoc.OuterXml
            ' A failure to create the folder or save is shown in a message box, and the XML string
            ' is still returned.
            Try
                If Not (Directory.Exists(Application.StartupPath & "\XMLFiles")) Then Directory.CreateDirectory(Application.StartupPath & "\XMLFiles")
                ' The number is 1 to 99999 padded to six digits, for example 42 gives
                ' form_000042.xml; a number whose file already exists is drawn again.
                Dim plik As String
                Do
                    plik = Application.StartupPath & "\XMLFiles\form_" & GetRandom(1, 100000).ToString.PadLeft(6, "0") & ".xml"
                Loop While File.Exists(plik)
                ' Save writes the declaration created above, so the file is marked as UTF-8.
                xmlDoc.Save(plik)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

            xmlDoc = Nothing
        End If
        Return xmlOut
    End Function

#End Region

    ''' <summary>
    ''' Returns a value from Min up to Max minus one, because Random.Next excludes its upper bound;
    ''' a Min greater than Max throws ArgumentOutOfRangeException.
    ''' </summary>
    Public Function GetRandom(ByVal Min As Integer, ByVal Max As Integer) As Integer
        Dim Generator As System.Random = New System.Random()
        Return Generator.Next(Min, Max)
    End Function

End Class
End Namespace
