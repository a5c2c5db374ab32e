Module Helper
    Public Const RegistryKey = "HKEY_CURRENT_USER\Software\EvsaBex\VOEP"

    Public BordersTable As New VOEPDataSet.BordersDataTable
    Public ControlOptionsTable As New VOEPDataSet.ControlOptionsDataTable
    Public CountriesTable As New VOEPDataSet.CountriesDataTable
    Public FerriesTable As New VOEPDataSet.FerryDataTable
    Public LabelsTable As New VOEPDataSet.LabelsDataTable
    Public OrdersTable As New VOEPDataSet.OrdersDataTable
    Public PortsTable As New VOEPDataSet.PortsDataTable
    Public TechTable As New VOEPDataSet.TechDataTable

    Public ValidationError As Boolean
    Public Dragging As Boolean
    ' The order whose drag is under way. Under Mono the first click on a number after a drag drops
    ' that earlier drag's order again, on the row clicked; such a drop is not taken.
    Public DraggedOrder As Order

    Public ShiftPressed As Boolean
    ' True while a Tab (or an Enter turned into one) is handled: only then does a field's Validated
    ' handler move the focus on.
    Public TabPressed As Boolean

    Public DefaultOutputDir As String

    Public SelectedOrders As New ArrayList
    Public Clipboard As New ArrayList

    Public IndexTable As New SheetsDataSet.IndexTableDataTable

    Public SeaZoneAutoCompleteList As New AutoCompleteStringCollection
    Public NonCityAutoCompleteList As New AutoCompleteStringCollection
    Public LocationAutoCompleteList As New AutoCompleteStringCollection
    Public PortSeaZoneAutoCompleteList As New AutoCompleteStringCollection

    Public PortCityAutoCompleteList As New AutoCompleteStringCollection
    Public PPSZAutoCompleteList As New AutoCompleteStringCollection
    Public ProvAutoCompleteList As New AutoCompleteStringCollection
    Public ProvPortAutoCompleteList As New AutoCompleteStringCollection
    Public CityAutoCompleteList As New AutoCompleteStringCollection
    Public LandLocAutoCompleteList As New AutoCompleteStringCollection

    Public DivisionAutoCompleteList As New AutoCompleteStringCollection
    Public AirGroupAutoCompleteList As New AutoCompleteStringCollection
    Public ShipAutoCompleteList As New AutoCompleteStringCollection
    Public OrderAutoCompleteList As New AutoCompleteStringCollection
    Public CountryAutoCompleteList As New AutoCompleteStringCollection

    Public Sub InitOptions()
        DefaultOutputDir = My.Settings.DefaultOutputDir
    End Sub

    ''' <summary>
    ''' Call this only after the reference tables are filled. Lists are only ever appended to and
    ''' never cleared, so a second call duplicates every entry. The Int16 counters limit each table
    ''' to 32767 matching rows.
    ''' </summary>
    Public Sub BuildAutoCompleteLists()
        Dim MatchingRecords As System.Array
        Dim strCriteria As String
        Dim i As Int16
        Dim j As Int16

        'Build SeaZone and NonCity lists
        strCriteria = "LocType = 'Sea'"

        ' Sea zones must be listed first, because the land pass below checks each province's
        ' neighbours against SeaZoneAutoCompleteList.
        MatchingRecords = BordersTable.Select(strCriteria)
        For i = 0 To UBound(MatchingRecords)
            SeaZoneAutoCompleteList.Add(MatchingRecords(i)(0))
            NonCityAutoCompleteList.Add(MatchingRecords(i)(0))
            LocationAutoCompleteList.Add(MatchingRecords(i)(0))
            PortSeaZoneAutoCompleteList.Add(MatchingRecords(i)(0))
            PPSZAutoCompleteList.Add(MatchingRecords(i)(0))
        Next

        'Build province, city and land location lists
        strCriteria = "LocType = 'Land'"
        MatchingRecords = BordersTable.Select(strCriteria)
        Dim AdjacentLocations As System.Array
        For i = 0 To UBound(MatchingRecords)
            ProvAutoCompleteList.Add(MatchingRecords(i)(0))
            NonCityAutoCompleteList.Add(MatchingRecords(i)(0))
            ' City forms are the name with an "x" prefix; LandLoc and Location hold both forms.
            CityAutoCompleteList.Add("x" & MatchingRecords(i)(0).ToString)
            LandLocAutoCompleteList.Add("x" & MatchingRecords(i)(0).ToString)

            LandLocAutoCompleteList.Add(MatchingRecords(i)(0))
            LocationAutoCompleteList.Add("x" & MatchingRecords(i)(0).ToString)
            LocationAutoCompleteList.Add(MatchingRecords(i)(0))

            ' Column 1 holds comma-separated neighbours that are not trimmed, so a space after a
            ' comma stops the match.
            AdjacentLocations = Split(MatchingRecords(i)(1), ",")
            For j = 0 To UBound(AdjacentLocations)
                If SeaZoneAutoCompleteList.Contains(AdjacentLocations(j)) Then
                    ProvPortAutoCompleteList.Add(MatchingRecords(i)(0))
                    PPSZAutoCompleteList.Add(MatchingRecords(i)(0))
                    ' One sea neighbour is enough, and leaving here adds the province only once.
                    Exit For
                End If
            Next
        Next

        'Build division, aircraft and ship lists
        strCriteria = "Type = 'Arm'"
        MatchingRecords = TechTable.Select(strCriteria)
        For i = 0 To UBound(MatchingRecords)
            ' Column 3 holds the unit name for all three unit types.
            DivisionAutoCompleteList.Add(MatchingRecords(i)(3))
        Next

        strCriteria = "Type = 'Air'"
        MatchingRecords = TechTable.Select(strCriteria)
        For i = 0 To UBound(MatchingRecords)
            AirGroupAutoCompleteList.Add(MatchingRecords(i)(3))
        Next

        strCriteria = "Type = 'Nav'"
        MatchingRecords = TechTable.Select(strCriteria)
        For i = 0 To UBound(MatchingRecords)
            ShipAutoCompleteList.Add(MatchingRecords(i)(3))
        Next

        'Build order list
        MatchingRecords = OrdersTable.Select()
        For i = 0 To UBound(MatchingRecords)
            OrderAutoCompleteList.Add(MatchingRecords(i)(1))
        Next

        'Build country list
        MatchingRecords = CountriesTable.Select()
        For i = 0 To UBound(MatchingRecords)
            CountryAutoCompleteList.Add(MatchingRecords(i)(0))
        Next

        'Build port location list
        MatchingRecords = PortsTable.Select()
        For i = 0 To UBound(MatchingRecords)
            ' Ports already listed as sea zones are skipped; the rest are added with the city "x"
            ' prefix.
            If Not SeaZoneAutoCompleteList.Contains(MatchingRecords(i)(0)) Then
                PortCityAutoCompleteList.Add("x" & MatchingRecords(i)(0).ToString)
                ProvPortAutoCompleteList.Add("x" & MatchingRecords(i)(0).ToString)
                PortSeaZoneAutoCompleteList.Add("x" & MatchingRecords(i)(0).ToString)
                PPSZAutoCompleteList.Add("x" & MatchingRecords(i)(0).ToString)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Checks run in this order and the first match wins, so a name found in several lists takes
    ''' the earlier list's casing. Contains is case-sensitive, which is why each candidate is cased
    ''' before the test.
    ''' </summary>
    Public Function CheckCasing(ByVal strValue As String) As String
        'Sets a value such as it corresponds to the correct casing in the databases
        If IsNumeric(strValue) Or strValue = "" Then Return strValue
        'First we check if the value matches a city. If it does we correct the casing and return its value
        If CityAutoCompleteList.Contains(CorrectCasing("CIT", strValue)) Then Return CorrectCasing("CIT", strValue)

        'Doesn't match a city, we check if it matches a province. If it does we correct the casing and return the value
        If ProvAutoCompleteList.Contains(CorrectCasing("PRO", strValue)) Then Return CorrectCasing("PRO", strValue)

        'Doesn't match a province, we check if it matches a sea zone. If it does we correct the casing and return the value
        If SeaZoneAutoCompleteList.Contains(CorrectCasing("SZO", strValue)) Then Return CorrectCasing("SZO", strValue)

        'Doesn't match a sea zone, we check if it matches a country/nation. If it does we correct the casing and return the value
        If CountryAutoCompleteList.Contains(CorrectCasing("NAT", strValue)) Then
            ' The long name is itself in the country list, yet the short form is returned.
            If strValue.ToLower = "united arab emirates" Then Return "UAE"
            Return CorrectCasing("NAT", strValue)
        End If

        'Doesn't match a country, we check if it matches a division. If it does we correct the casing and return the value
        If DivisionAutoCompleteList.Contains(CorrectCasing("DIT", strValue)) Then Return CorrectCasing("DIT", strValue)

        'Doesn't match a division, we check if it matches an air group. If it does we correct the casing and return the value
        If AirGroupAutoCompleteList.Contains(CorrectCasing("AGT", strValue)) Then Return CorrectCasing("AGT", strValue)

        'Doesn't match an air group, we check if it matches a ship. If it does we correct the casing and return the value
        If ShipAutoCompleteList.Contains(CorrectCasing("SHT", strValue)) Then Return CorrectCasing("SHT", strValue)

        'Doesn't match any of our criterias, consider it an acronym, return it in UPPERCASE
        Return strValue.ToUpper

    End Function

    ''' <summary>
    ''' strType picks the rule: CIT, PRO, NAT, DIT, SHT or AGT; any other code gives upper case.
    ''' Numbers, empty strings and Nothing, which VB compares equal to "", come back unchanged.
    ''' </summary>
    Public Function CorrectCasing(ByVal strType As String, ByVal strValue As String) As String
        'Returns the specified text in the proper casing
        'If text not being corrected, return text in UPPERCASE
        If IsNumeric(strValue) Or strValue = "" Then Return strValue
        Dim i As Int16
        Select Case strType
            Case "CIT"
                'Cities start with a lowercase prefix letter, then each word starts with an uppercase letter
                Dim lowercase() As Char
                lowercase = strValue.ToCharArray
                ' Example: "XNEW YORK" becomes "xNew York". Only a space starts a new word, so
                ' letters after a hyphen are lowered.
                For i = 0 To UBound(lowercase)
                    If i = 0 Then
                        lowercase(i) = Char.ToLower(lowercase(i))
                    ElseIf i = 1 Then
                        lowercase(i) = Char.ToUpper(lowercase(i))
                    Else
                        If lowercase(i - 1) = " " Then
                            lowercase(i) = Char.ToUpper(lowercase(i))
                        Else
                            lowercase(i) = Char.ToLower(lowercase(i))
                        End If
                    End If
                Next
                Return New String(lowercase)

            Case "PRO", "NAT"
                'Provinces and nations use title casing
                Dim titlecase() As Char
                titlecase = strValue.ToCharArray
                ' Example: "nEW yORK" becomes "New York".
                For i = 0 To UBound(titlecase)
                    If i = 0 Then
                        titlecase(i) = Char.ToUpper(titlecase(i))
                    Else
                        If titlecase(i - 1) = " " Then
                            titlecase(i) = Char.ToUpper(titlecase(i))
                        Else
                            titlecase(i) = Char.ToLower(titlecase(i))
                        End If
                    End If
                Next
                Return New String(titlecase)

            Case "DIT"
                'Divisions use full titlecase
                For i = 0 To DivisionAutoCompleteList.Count - 1
                    ' This case-insensitive lookup returns the stored spelling, so it finds
                    ' nothing until the lists are built.
                    If strValue.ToLower = DivisionAutoCompleteList(i).ToLower Then
                        Return DivisionAutoCompleteList(i)
                    End If
                Next

            Case "SHT"
                'Ships use full titlecase
                For i = 0 To ShipAutoCompleteList.Count - 1
                    If strValue.ToLower = ShipAutoCompleteList(i).ToLower Then
                        Return ShipAutoCompleteList(i)
                    End If
                Next

            Case "AGT"
                'Air Groups use full titlecase
                For i = 0 To AirGroupAutoCompleteList.Count - 1
                    If strValue.ToLower = AirGroupAutoCompleteList(i).ToLower Then
                        Return AirGroupAutoCompleteList(i)
                    End If
                Next

            Case Else
                Return strValue.ToUpper
        End Select

        ' Reached only when DIT, SHT or AGT finds no match, and the value is then returned as
        ' typed, not upper-cased.
        Return strValue
    End Function

    ''' <summary>
    ''' True when IndexTable holds a row with this TableName.
    ''' </summary>
    Public Function CheckIfTableExist(ByVal strTableName As String) As Boolean
        ' Single quotes are doubled for the filter expression, so a'b becomes 'a''b'.
        Dim strCriteria As String = "TableName = '" & Replace(strTableName, "'", "''") & "'"
        Dim MatchingRecords As System.Array = IndexTable.Select(strCriteria)

        If MatchingRecords.Length > 0 Then
            Return True
        Else : Return False
        End If
    End Function

    ''' <summary>
    ''' Shows the message of an editor's refused value, unless a refusal already stands (Main_KeyUp
    ''' ends it when a key is released). It stands before the message shows: under Mono the message's
    ''' own loop can check the field again (a close checks the position box too, and its move the
    ''' block).
    ''' </summary>
    Public Sub Refuse(ByVal Text As String)
        If ValidationError Then Exit Sub
        ValidationError = True
        MessageBox.Show(Text, "Error!", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    ''' <summary>
    ''' The number that a number box shows, within its Minimum and Maximum. Under Mono, once the box
    ''' has written the text it already showed, the next one-character edit is not taken as the
    ''' user's, and Value keeps the old number.
    ''' </summary>
    Public Function ShownNumber(ByVal Box As NumericUpDown) As Decimal
        Return Math.Min(Box.Maximum, Math.Max(Box.Minimum, CDec(Val(Box.Text))))
    End Function

End Module
