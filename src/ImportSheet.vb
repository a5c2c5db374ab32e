''' <summary>
''' Lets the user pick an order file, then parses its fixed-width fields into the shared SheetInfo
''' object and takes turn and tech from the form's controls. On load the Countries table is filled
''' before the file is read, because the country code in the file is looked up in that table;
''' cancelling the file dialog closes the form. CheckCasing maps a name to the casing used by
''' Helper's lookup lists.
''' </summary>
Public Class ImportSheet
    Private SheetInfo As ImportOrderSheetInfo

    Public Sub New(ByRef SheetInfo As ImportOrderSheetInfo)
        Me.SheetInfo = SheetInfo
        InitializeComponent()
    End Sub

    Private Sub butCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCancel.Click

    End Sub

    Private Sub Import_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CountriesTableAdapter.Fill(VOEPDataSet.Countries)
        Dim dlgReturn As DialogResult = dlgFileImport.ShowDialog(Me)
        If dlgReturn = Windows.Forms.DialogResult.OK Then
            Me.SheetInfo.ImportString = System.IO.File.ReadAllText(dlgFileImport.FileName)
            ' Mid is 1-based: characters 1-8 hold the account, so "00001234" becomes 1234, and
            ' "00000" 0.
            SheetInfo.Account = Val(Mid(SheetInfo.ImportString, 1, 8))
            ' Characters 9-16 hold the game number; Val gives 0 for text with no leading digits.
            SheetInfo.Game = Val(Mid(SheetInfo.ImportString, 9, 8))
            ' The file is counted in 576-character records, so 1152 characters give 2.
            SheetInfo.Length = SheetInfo.ImportString.Length / 576
            ' Characters 21-26 hold the country code; doubling single quotes keeps the Select
            ' filter a valid string literal.
            Dim strFilter As String = "Code = '" & Mid(SheetInfo.ImportString, 21, 6).Trim.Replace("'", "''") & "'"
            Dim Nation As Array = VOEPDataSet.Countries.Select(strFilter)
            If Nation.Length > 0 Then
                ' Takes the first column of the first matching row; with no match Country keeps
                ' its previous value.
                SheetInfo.Country = Nation(0)(0)
            End If
        Else
            Me.Close()
        End If
    End Sub
    Private Sub butOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOK.Click
        ' Convert.ToInt16 throws if the shown value falls outside -32768 to 32767.
        SheetInfo.Turn = Convert.ToInt16(ShownNumber(updTurn))
        SheetInfo.Tech = cboTech.SelectedItem
    End Sub

    Private Function CheckCasing(ByVal strValue As String) As String
        Dim strOut As String
        strOut = strValue.ToUpper
        ' Numbers and empty strings are returned upper-cased; otherwise the lists are tried in
        ' this order, so a name found in several lists takes the casing of the first one.
        If IsNumeric(strValue) Or strValue = "" Then
        ElseIf Helper.CityAutoCompleteList.Contains(Helper.CorrectCasing("CIT", strValue)) Then
            strOut = Helper.CorrectCasing("CIT", strValue)
        ElseIf Helper.ProvAutoCompleteList.Contains(Helper.CorrectCasing("PRO", strValue)) Then
            strOut = Helper.CorrectCasing("PRO", strValue)
        ElseIf Helper.SeaZoneAutoCompleteList.Contains(Helper.CorrectCasing("SZO", strValue)) Then
            strOut = Helper.CorrectCasing("SZO", strValue)
        ElseIf Helper.CountryAutoCompleteList.Contains(Helper.CorrectCasing("NAT", strValue)) Then
            strOut = Helper.CorrectCasing("NAT", strValue)
        ElseIf Helper.DivisionAutoCompleteList.Contains(Helper.CorrectCasing("DIT", strValue)) Then
            strOut = Helper.CorrectCasing("DIT", strValue)
        ElseIf Helper.AirGroupAutoCompleteList.Contains(Helper.CorrectCasing("AGT", strValue)) Then
            strOut = Helper.CorrectCasing("AGT", strValue)
        ElseIf Helper.ShipAutoCompleteList.Contains(Helper.CorrectCasing("SHT", strValue)) Then
            strOut = Helper.CorrectCasing("SHT", strValue)
        End If
        ' A name found in no list is returned upper-cased.
        Return strOut
    End Function
End Class
