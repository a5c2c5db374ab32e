' Holds one order of an order sheet: a code with its long name, a number, and 34 text arguments,
' each with a format naming the kind of value it takes, all shown in two list-block controls.
' Assigning the code or name looks the order up in Helper.OrdersTable, loads per-argument
' templates through SetRawFormats and resolves them against the current arguments in
' UpdateFormats, clearing arguments whose template is empty. IsArgValid checks one value against a
' format type, and Validate and UpdateControl build on it. GetSQLStatement and GetOutputText write
' the order in the layouts that the row and string constructors read back.
Option Explicit On
Imports System.Windows.Forms

''' <summary>
''' Implements IDisposable because each order creates and owns its two list blocks, and Dispose
''' releases them.
''' </summary>
Public Class Order
    Implements IDisposable

    ''' <summary>
    ''' Owning sheet. It is used for Renumber when DoubleOrder changes, for TableName in
    ''' GetSQLStatement, and for Tech and Turn in the tech-type queries. Every constructor assigns
    ''' it before anything else.
    ''' </summary>
    Public ParentSheet As OrderSheet
    ''' <summary>
    ''' Display blocks owned by this order. Every constructor creates them before OrderNumber is
    ''' assigned, because that setter writes into them. Clone replaces them and Dispose releases
    ''' them. The single block has labels for arguments 1 to 17 only, while the double block has
    ''' labels for all 34.
    ''' </summary>
    Public MyListBlockSingle As ListBlockSingle
    Public MyListBlockDouble As ListBlockDouble

    ''' <summary>
    ''' Disposes the two blocks the order owns. Clone disposes the blocks of a freshly built order
    ''' in the same way before giving it new ones.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        MyListBlockSingle.Dispose()
        MyListBlockDouble.Dispose()
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' Builds an empty order with every argument set to an empty string. OrderCode and OrderName
    ''' are not assigned, so no raw formats are loaded and the help topic stays unset. Clone starts
    ''' from this constructor and copies the rest in afterwards.
    ''' </summary>
    Sub New(ByVal ParentSheet As OrderSheet, ByVal x As Short)
        Try
            Me.ParentSheet = ParentSheet
            ' The blocks must exist before OrderNumber is assigned, because its setter calls
            ' UpdateBlocks(-1), which writes the number into the lblNumber label of each block.
            MyListBlockSingle = New ListBlockSingle(Me)
            MyListBlockDouble = New ListBlockDouble(Me)
            OrderNumber = x

            ' Empty strings rather than Nothing let GetOutputText call ToLower and PadRight on
            ' every argument of an order that was never filled.
            For intNum As Short = 1 To 34
                pvtArguments(intNum) = ""
            Next
        Catch ex As Exception
            MessageBox.Show("An error occured while executing: Order.New(ParentSheet, x)" & vbCrLf & "Type: " & ex.GetType.ToString & vbCrLf & "Message: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Loads an order from a row laid out as GetSQLStatement writes it. Index 0 holds the number,
    ''' which is taken from x instead, index 1 holds the code, and indices 2 to 35 hold arguments 1
    ''' to 34. For example, argument 18 comes from drRow(19).
    ''' </summary>
    Sub New(ByVal ParentSheet As OrderSheet, ByVal x As Short, ByVal drRow As Array)
        Try
            Me.ParentSheet = ParentSheet
            MyListBlockSingle = New ListBlockSingle(Me)
            MyListBlockDouble = New ListBlockDouble(Me)
            OrderNumber = x
            ' Setting the code also sets the name, which loads the raw formats and resolves them
            ' while every argument is still empty. The UpdateFormats call at the end therefore
            ' runs them again once the arguments are in.
            OrderCode = drRow(1).ToString

            Dim intNum As Short
            For intNum = 1 To 34
                ' Each argument is pushed to the blocks as it is read, so both blocks show the
                ' loaded text straight away.
                pvtArguments(intNum) = drRow(intNum + 1).ToString
                UpdateBlocks(intNum)
            Next
            ' The field is set directly rather than through DoubleOrder, whose setter would call
            ' Renumber and wipe arguments 18 to 34, which were just loaded. An order counts as
            ' double as soon as argument 18 holds text.
            If pvtArguments(18) <> "" Then pvtDoubleOrder = True

            ' Resolving from argument 1 re-evaluates every conditional template against the loaded
            ' arguments. Any argument whose raw format is empty is cleared along the way, so
            ' loaded text survives only where the order's templates allow it.
            UpdateFormats(1)
        Catch ex As Exception
            MessageBox.Show("An error occured while executing: Order.New(ParentSheet, x, drRow)" & vbCrLf & "Type: " & ex.GetType.ToString & vbCrLf & "Message: " & ex.Message & vbCrLf & "Additional information: " & vbCrLf & vbTab & "drRow.Length: " & drRow.Length, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Reads one fixed-width line in the layout GetOutputText produces: a 32-character header with
    ''' the order code in its last six columns, followed by 34 fields of 16 characters each.
    ''' Argument n starts at zero-based offset 32 + (n-1)*16, so argument 1 spans offsets 32 to 47
    ''' and argument 34 spans offsets 560 to 575. A line shorter than 576 characters makes Substring
    ''' throw, and the message then reports the line's length.
    ''' </summary>
    Sub New(ByVal ParentSheet As OrderSheet, ByVal x As Short, ByVal ImportString As String)
        Try
            Me.ParentSheet = ParentSheet
            MyListBlockSingle = New ListBlockSingle(Me)
            MyListBlockDouble = New ListBlockDouble(Me)
            OrderNumber = x
            ' Mid is one-based, so position 27 is zero-based offset 26. That is just past the
            ' 8-character account, 8-character game, four null characters and 6-character country
            ' code that GetOutputText writes.
            OrderCode = Mid(ImportString, 27, 6).Trim

            For intNum As Short = 1 To 34
                ' Each field is trimmed of the padding GetOutputText adds and passed through
                ' Helper.CheckCasing before it is stored.
                pvtArguments(intNum) = Helper.CheckCasing(ImportString.Substring(32 + ((intNum - 1) * 16), 16).Trim)
                UpdateBlocks(intNum)
            Next
            ' As in the row constructor, the field is set directly so that the imported second
            ' half of the arguments survives.
            If pvtArguments(18) <> "" Then pvtDoubleOrder = True

            UpdateFormats(1)
        Catch ex As Exception
            MessageBox.Show("An error occured while executing: Order.New(ParentSheet, x, ImportString)" & vbCrLf & "Type: " & ex.GetType.ToString & vbCrLf & "Message: " & ex.Message & vbCrLf & "Additional information: " & vbCrLf & vbTab & "ImportString.Length: " & ImportString.Length, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private pvtOrderNumber As Short
    ''' <summary>
    ''' Assigning the number refreshes the number label in both blocks through UpdateBlocks(-1), so
    ''' both blocks must already exist.
    ''' </summary>
    Public Property OrderNumber() As Short
        Get
            Return pvtOrderNumber
        End Get
        Set(ByVal Value As Short)
            pvtOrderNumber = Value
            UpdateBlocks(-1)
        End Set
    End Property

    Private pvtOrderName As String = ""
    ''' <summary>
    ''' The long name and OrderCode keep each other in step through Helper.OrdersTable. This setter
    ''' finds the row whose LongName matches and passes its ShortName to OrderCode, and OrderCode's
    ''' setter does the reverse. Every assignment, even of the same name, reloads the raw formats
    ''' and resolves all 34 formats.
    ''' </summary>
    Public Property OrderName() As String
        Get
            Return pvtOrderName
        End Get
        Set(ByVal Value As String)
            pvtOrderName = Value

            ' An empty name and the "-- Empty --" placeholder both clear the code. SetRawFormats
            ' then empties every raw format, and UpdateFormats empties every argument and its
            ' labels.
            If pvtOrderName <> "" And pvtOrderName <> "-- Empty --" Then
                Dim colResults As Array = Helper.OrdersTable.Select("LongName = '" & Value & "'")
                ' The code is assigned only when it differs. When OrderCode's own setter triggered
                ' this one, the codes already match, so the two setters stop after one round trip.
                If Not pvtOrderCode = colResults(0)("ShortName").ToString Then
                    OrderCode = colResults(0)("ShortName").ToString
                End If
            Else
                OrderCode = ""
            End If

            ' Formats are reloaded and resolved from argument 1 after every name change. Arguments
            ' that the new order has no template for are cleared at this point.
            SetRawFormats()
            UpdateFormats(1)
        End Set
    End Property

    Private pvtOrderCode As String = ""
    ''' <summary>
    ''' A non-empty code copies the matching row's LongName into OrderName when it differs, which
    ''' loads the formats, and then sets the case flags for arguments 1 and 2. An empty code skips
    ''' the lookup and leaves the case flags as they were. In every case the code labels are
    ''' refreshed afterwards.
    ''' </summary>
    Public Property OrderCode() As String
        Get
            Return pvtOrderCode
        End Get
        Set(ByVal Value As String)
            pvtOrderCode = Value
            If pvtOrderCode <> "" Then
                Dim colResults As Array = Helper.OrdersTable.Select("ShortName = '" & Value & "'")
                ' When OrderName set this code, the names already match, so OrderName is not
                ' assigned again and the formats are not reloaded a second time.
                If pvtOrderName <> colResults(0)("LongName") Then
                    OrderName = colResults(0)("LongName").ToString
                End If
                ' Arguments 1 and 2 are the only ones given case flags anywhere in this class. For
                ' BAU, BGU and BNU, argument 2 keeps its casing in GetOutputText. For UAU and UGU,
                ' argument 1 keeps its casing. Every other argument is always written in lower
                ' case.
                Select Case pvtOrderCode
                    Case "BAU", "BGU", "BNU"
                        pvtCaseSensitive(1) = False
                        pvtCaseSensitive(2) = True
                    Case "UAU", "UGU"
                        pvtCaseSensitive(1) = True
                        pvtCaseSensitive(2) = False
                    Case Else
                        pvtCaseSensitive(1) = False
                        pvtCaseSensitive(2) = False
                End Select
            End If
            ' Runs for empty and non-empty codes alike, so the code labels in both blocks always
            ' show pvtOrderCode.
            UpdateBlocks(0)
        End Set
    End Property

    ''' <summary>
    ''' Thirty-five slots, indices 0 to 34. Index 0 never holds an argument, and every loop runs
    ''' from 1 to 34.
    ''' </summary>
    Private pvtArguments(34) As String
    ''' <summary>
    ''' The getter hands out the backing array itself, so a caller that writes into it changes this
    ''' order without any block or format refresh. The setter replaces the whole array, which is how
    ''' Clone installs its copy.
    ''' </summary>
    Public Property Arguments() As String()
        Get
            Return pvtArguments
        End Get
        Set(ByVal Value() As String)
            pvtArguments = Value
        End Set
    End Property

    ''' <summary>
    ''' Raised by the DoubleOrder setter after the second half of the arguments has been cleared and
    ''' redrawn.
    ''' </summary>
    Public Event DoubleOrderChanged()
    Private pvtDoubleOrder As Boolean
    ''' <summary>
    ''' Any assignment, true or false, first asks the sheet to renumber and then empties arguments
    ''' 18 to 34, the part that only the double block shows. The constructors set the field directly
    ''' to avoid this.
    ''' </summary>
    Public Property DoubleOrder() As Boolean
        Get
            Return pvtDoubleOrder
        End Get
        Set(ByVal Value As Boolean)
            pvtDoubleOrder = Value

            ParentSheet.Renumber()

            ' UpdateFormats(intNum) resolves every format from intNum up to 34 and raises
            ' FormatUpdated for each one. Over the 17 passes, index 34 is therefore resolved 17
            ' times. The format cleared on the line before is recomputed at once from its raw
            ' format.
            For intNum As Short = 18 To 34
                pvtArguments(intNum) = String.Empty
                pvtFormats(intNum) = String.Empty
                UpdateFormats(intNum)
                UpdateBlocks(intNum)
            Next

            RaiseEvent DoubleOrderChanged()
        End Set
    End Property

    Private pvtHelpTopic As String
    ''' <summary>
    ''' Filled by SetRawFormats from the Help column of the order's row, and copied across by Clone.
    ''' </summary>
    Public Property HelpTopic() As String
        Get
            Return pvtHelpTopic
        End Get
        Set(ByVal Value As String)
            pvtHelpTopic = Value
        End Set
    End Property

    ''' <summary>
    ''' Per-argument flag read by GetOutputText: true writes the argument with its casing kept,
    ''' false writes it in lower case. Only indices 1 and 2 are ever set, by the OrderCode setter.
    ''' </summary>
    Private pvtCaseSensitive(34) As Boolean
    ''' <summary>
    ''' Templates taken from the order's Arg1Format to Arg34Format columns, with any "#" repeat
    ''' patterns already expanded by SetRawFormats. UpdateFormat turns each one into the effective
    ''' entry in pvtFormats.
    ''' </summary>
    Private pvtRawFormats(34) As String
    ''' <summary>
    ''' Effective format per argument: a type code, optionally preceded by "?" or "+", that
    ''' IsArgValid and Validate check against. A leading "?" lets Validate accept an empty argument.
    ''' An empty entry means the argument takes no value.
    ''' </summary>
    Private pvtFormats(34) As String
    Public Property Formats() As String()
        Get
            Return pvtFormats
        End Get
        Set(ByVal Value() As String)
            pvtFormats = Value
        End Set
    End Property

    Private pvtActive As Boolean
    ''' <summary>
    ''' Paints both block tables aqua while active and back to the default colour otherwise, without
    ''' looking at the selection state. The Selected setter is the one that combines the two states.
    ''' </summary>
    Public Property Active() As Boolean
        Get
            Return pvtActive
        End Get
        Set(ByVal Value As Boolean)
            pvtActive = Value
            If pvtActive Then
                MyListBlockSingle.tblListBlockSingle.BackColor = Color.Aqua
                MyListBlockDouble.tblListBlockDouble.BackColor = Color.Aqua
                MyListBlockSingle.tblListBlockSingle.ForeColor = Color.Black
                MyListBlockDouble.tblListBlockDouble.ForeColor = Color.Black
            Else
                MyListBlockSingle.tblListBlockSingle.BackColor = Color.Empty
                MyListBlockDouble.tblListBlockDouble.BackColor = Color.Empty
                MyListBlockSingle.tblListBlockSingle.ForeColor = Color.Black
                MyListBlockDouble.tblListBlockDouble.ForeColor = Color.Black
            End If
        End Set
    End Property


    Private pvtSelected As Boolean
    ''' <summary>
    ''' Selection takes priority over activity. A selected order is navy with white text. Otherwise
    ''' an active order is aqua and an inactive one uses the default back colour, both with black
    ''' text.
    ''' </summary>
    Public Property Selected() As Boolean
        Get
            Return pvtSelected
        End Get
        Set(ByVal Value As Boolean)
            pvtSelected = Value
            If pvtSelected Then
                MyListBlockSingle.tblListBlockSingle.BackColor = Color.Navy
                MyListBlockDouble.tblListBlockDouble.BackColor = Color.Navy
                MyListBlockSingle.tblListBlockSingle.ForeColor = Color.White
                MyListBlockDouble.tblListBlockDouble.ForeColor = Color.White
            ElseIf pvtActive Then
                MyListBlockSingle.tblListBlockSingle.BackColor = Color.Aqua
                MyListBlockDouble.tblListBlockDouble.BackColor = Color.Aqua
                MyListBlockSingle.tblListBlockSingle.ForeColor = Color.Black
                MyListBlockDouble.tblListBlockDouble.ForeColor = Color.Black
            Else
                MyListBlockSingle.tblListBlockSingle.BackColor = Color.Empty
                MyListBlockDouble.tblListBlockDouble.BackColor = Color.Empty
                MyListBlockSingle.tblListBlockSingle.ForeColor = Color.Black
                MyListBlockDouble.tblListBlockDouble.ForeColor = Color.Black
            End If
        End Set
    End Property

    ''' <summary>
    ''' Builds a new order on the same sheet with the same number and copies state through the
    ''' public setters, in an order that matters. DoubleOrder goes first because its setter wipes
    ''' arguments 18 to 34. Then the argument and format arrays are copied, then fresh blocks are
    ''' built. OrderCode and Selected come last because they write into the blocks. If any step
    ''' throws, it shows a message and returns Nothing.
    ''' </summary>
    Public Function Clone() As Order
        Try
            Dim newOrder As New Order(Me.ParentSheet, Me.OrderNumber)
            With newOrder
                ' Through the setter, this calls ParentSheet.Renumber and raises
                ' DoubleOrderChanged on the new order. Only its still-empty arguments are cleared,
                ' which is why the copied arrays are installed after this line.
                .DoubleOrder = Me.pvtDoubleOrder
                .Active = Me.pvtActive
                ' The copy gets arrays of its own, so changing it leaves the original as it was.
                .Arguments = Me.pvtArguments.Clone
                .Formats = Me.pvtFormats.Clone
                .HelpTopic = Me.pvtHelpTopic
                ' The blocks the constructor built are disposed before new ones, which show the
                ' copied arguments, take their place.
                .MyListBlockDouble.Dispose()
                .MyListBlockSingle.Dispose()
                ' Like the constructors, each new block is built with newOrder as its owner.
                .MyListBlockDouble = New ListBlockDouble(newOrder)
                .MyListBlockSingle = New ListBlockSingle(newOrder)
                ' The new order has no name yet, so a non-empty code also sets OrderName. That
                ' reloads the raw formats and help topic and resolves every format over the copied
                ' arguments, clearing any argument whose raw format is empty.
                .OrderCode = Me.pvtOrderCode
                ' Assigned last so that its setter paints the new blocks using the active state
                ' copied above.
                .Selected = Me.pvtSelected
            End With
            Return newOrder
        Catch ex As Exception
            MessageBox.Show("An error occured while executing: Order.Clone()" & vbCrLf & "Type: " & ex.GetType.ToString & vbCrLf & "Message: " & ex.Message & vbCrLf & "Additional information: " & vbCrLf & vbTab & "Me.OrderCode: " & Me.OrderCode, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Produces one 576-character fixed-width line. The account and game numbers are each
    ''' zero-padded to 5 digits and space-padded to 8, followed by four null characters and by the
    ''' country code and order code, each padded to 6. Then comes every argument, padded or cut to
    ''' exactly 16 characters. For example, account 42 becomes "00042" followed by three spaces. On
    ''' error it shows a message and returns an empty string.
    ''' </summary>
    Public Function GetOutputText(ByVal intAccount As Short, ByVal intGame As Short, ByVal strCountryCode As String) As String
        Try
            Dim strOutput As String = ""
            strOutput &= intAccount.ToString.ToLower.PadLeft(5, "0"c).PadRight(8)
            strOutput &= intGame.ToString.ToLower.PadLeft(5, "0"c).PadRight(8)
            ' These fill header columns 17 to 20. The country code then occupies columns 21 to 26
            ' and the order code columns 27 to 32, where the string constructor reads it.
            strOutput &= vbNullChar & vbNullChar & vbNullChar & vbNullChar
            strOutput &= strCountryCode.ToLower.PadRight(6)
            strOutput &= pvtOrderCode.ToLower.PadRight(6)

            For intNum As Short = 1 To 34
                ' Left(..., 16) after PadRight(16) yields exactly 16 characters: short values gain
                ' trailing spaces and long ones lose their tail. Only arguments whose case flag is
                ' set keep their casing.
                If pvtCaseSensitive(intNum) Then
                    strOutput &= Left(pvtArguments(intNum).PadRight(16), 16)
                Else
                    strOutput &= Left(pvtArguments(intNum).ToLower.PadRight(16), 16)
                End If
            Next
            Return strOutput
        Catch ex As Exception
            MessageBox.Show("An error occured while executing: Order.GetOutputText(intAccount, " & intGame & ", " & strCountryCode & ")" & vbCrLf & "Type: " & ex.GetType.ToString & vbCrLf & "Message: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return ""
        End Try
    End Function


    ''' <summary>
    ''' Doubles each single quote so the value stays inside its quoted SQL literal; for example,
    ''' it's becomes it''s.
    ''' </summary>
    Private Function SqlText(ByVal strValue As String) As String
        Return Replace(strValue, "'", "''")
    End Function

    ''' <summary>
    ''' Builds an INSERT with no column list into the sheet's table, so the table's columns must run
    ''' in this order: order number, order code, then arguments 1 to 34, 36 values in all. The row
    ''' constructor reads them back in the same order. The number is written bare, and every other
    ''' value is quoted after SqlText.
    ''' </summary>
    Public Function GetSQLStatement() As String
        Try
            Return "INSERT INTO " & ParentSheet.TableName & " VALUES (" & pvtOrderNumber & ",'" & SqlText(pvtOrderCode) & "','" & SqlText(pvtArguments(1)) & "','" & SqlText(pvtArguments(2)) & "','" & SqlText(pvtArguments(3)) & "','" & SqlText(pvtArguments(4)) & "','" & SqlText(pvtArguments(5)) & "','" & SqlText(pvtArguments(6)) & "','" & SqlText(pvtArguments(7)) & "','" & SqlText(pvtArguments(8)) & "','" & SqlText(pvtArguments(9)) & "','" & SqlText(pvtArguments(10)) & "','" & SqlText(pvtArguments(11)) & "','" & SqlText(pvtArguments(12)) & "','" & SqlText(pvtArguments(13)) & "','" & SqlText(pvtArguments(14)) & "','" & SqlText(pvtArguments(15)) & "','" & SqlText(pvtArguments(16)) & "','" & SqlText(pvtArguments(17)) & "','" & SqlText(pvtArguments(18)) & "','" & SqlText(pvtArguments(19)) & "','" & SqlText(pvtArguments(20)) & "','" & SqlText(pvtArguments(21)) & "','" & SqlText(pvtArguments(22)) & "','" & SqlText(pvtArguments(23)) & "','" & SqlText(pvtArguments(24)) & "','" & SqlText(pvtArguments(25)) & "','" & SqlText(pvtArguments(26)) & "','" & SqlText(pvtArguments(27)) & "','" & SqlText(pvtArguments(28)) & "','" & SqlText(pvtArguments(29)) & "','" & SqlText(pvtArguments(30)) & "','" & SqlText(pvtArguments(31)) & "','" & SqlText(pvtArguments(32)) & "','" & SqlText(pvtArguments(33)) & "','" & SqlText(pvtArguments(34)) & "')"
        Catch ex As Exception
            MessageBox.Show("An error occured while executing: Order.GetSQLStatement()" & vbCrLf & "Type: " & ex.GetType.ToString & vbCrLf & "Message: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return ""
        End Try
    End Function


    ''' <summary>
    ''' Decides whether strValue fits the format type strType for argument intIndex. An empty value
    ''' returns blnAcceptEmpty whatever the type. A non-empty value with no type, or with a type no
    ''' case handles, returns false. Adjacency types compare against an earlier argument of this
    ''' order, and combined types call this function again with simpler types. An exception shows a
    ''' message, and the result stays false.
    ''' </summary>
    Public Function IsArgValid(ByVal intIndex As Short, ByVal strValue As String, ByVal strType As String, ByVal blnAcceptEmpty As Boolean) As Boolean
        Try
            If strType Is Nothing Then
                strType = String.Empty
            ElseIf strType <> String.Empty AndAlso (strType.Substring(0, 1) = "?" Or strType.Substring(0, 1) = "+") Then
                strType = strType.Substring(1, 3)
            End If

            IsArgValid = False

            If strValue = String.Empty Then
                IsArgValid = blnAcceptEmpty
                Exit Function
            End If

            If strType = String.Empty Then
                IsArgValid = False
                Exit Function
            End If

            Select Case strType
                ' For these types, the allowed words are a comma-separated list in column 1 of the
                ' type's ControlOptionsTable row. The match ignores case, so "abc" passes against
                ' an option "ABC".
                Case "ACT", "ALT", "AMI", "CAF", "CAR", "DLT", "DON", "DTA", "ESM", "FDT", "FTY", "INT", "MAL", "NMI", "NTA", "OOO", "RMI", "ROR", "RPT", "SIM", "SUP", "TAC", "TAR", "TPR", "YON"
                    Dim query As String = "ControlType = '" & strType & "'"
                    Dim results As Array = Helper.ControlOptionsTable.Select(query)
                    Dim options() As String = Split(results(0)(1).ToString, ",")

                    For intNum As Integer = 0 To UBound(options)
                        If strValue.ToLower = options(intNum).ToLower Then
                            IsArgValid = True
                            strValue = options(intNum)
                            Exit Function
                        End If
                    Next

                ' The tech types select names from column 3 of TechTable. The filter uses the
                ' sheet's Tech nationality, the Air, Arm or Nav group for AGT, DIT or SHT, and a
                ' TechPeriod no later than the sheet's Turn. The value must match a name exactly,
                ' including case.
                Case "AGT", "DIT", "SHT"
                    Dim strTechSwitch As String = ""
                    Dim colTechs(100) As String
                    Select Case strType
                        Case "AGT"
                            strTechSwitch = "Air"
                        Case "DIT"
                            strTechSwitch = "Arm"
                        Case "SHT"
                            strTechSwitch = "Nav"
                    End Select
                    Dim strQuery As String = "Nationality = '" & ParentSheet.Tech & "' AND Type='" & strTechSwitch & "' AND TechPeriod <= " & ParentSheet.Turn
                    Dim arrResults As Array = Helper.TechTable.Select(strQuery)
                    For intNum As Integer = 0 To UBound(arrResults)
                        colTechs(intNum) = CType(arrResults(intNum)(3), String)
                    Next
                    If Array.IndexOf(colTechs, strValue) > -1 Then
                        IsArgValid = True
                        Exit Function
                    End If

                ' Passes only when Helper.CorrectCasing("ALL", value) returns "ALL".
                Case "ALL"
                    If Helper.CorrectCasing("ALL", strValue) = "ALL" Then
                        IsArgValid = True
                        strValue = Helper.CorrectCasing(strValue, "ALL")
                    End If
                    Exit Function

                ' Place types normalise the value with Helper.CorrectCasing for the kind of place
                ' and look it up in the matching autocomplete list. PCT and PSZ look city names up
                ' in the port lists.
                Case "CIT"
                    If Helper.CityAutoCompleteList.Contains(Helper.CorrectCasing("CIT", strValue)) Then
                        IsArgValid = True
                        strValue = Helper.CorrectCasing("CIT", strValue)
                    End If
                    Exit Function

                Case "PCT"
                    If Helper.PortCityAutoCompleteList.Contains(Helper.CorrectCasing("CIT", strValue)) Then
                        IsArgValid = True
                        strValue = Helper.CorrectCasing("CIT", strValue)
                    End If
                    Exit Function

                Case "PSZ"
                    If Helper.PortSeaZoneAutoCompleteList.Contains(Helper.CorrectCasing("CIT", strValue)) Then
                        IsArgValid = True
                        strValue = Helper.CorrectCasing("CIT", strValue)
                    ElseIf Helper.PortSeaZoneAutoCompleteList.Contains(Helper.CorrectCasing("SZO", strValue)) Then
                        IsArgValid = True
                        strValue = Helper.CorrectCasing("SZO", strValue)
                    End If
                    Exit Function

                ' PSA accepts a listed port city or sea zone that also borders the place in the
                ' previous argument. A leading x is stripped from both before the Borders lookup.
                ' For example, with argument 3 "xA" and value "B" for argument 4, the row for
                ' location A must list B among its comma-separated Adjacent entries.
                Case "PSA"
                    If Helper.PortSeaZoneAutoCompleteList.Contains(Helper.CorrectCasing("CIT", strValue)) Or Helper.PortSeaZoneAutoCompleteList.Contains(Helper.CorrectCasing("SZO", strValue)) Then

                        If Helper.PortSeaZoneAutoCompleteList.Contains(Helper.CorrectCasing("CIT", strValue)) Then
                            strValue = Helper.CorrectCasing("CIT", strValue)
                        Else
                            strValue = Helper.CorrectCasing("SZO", strValue)
                        End If

                        Dim intArgNum As Short = intIndex - 1
                        Dim strPar As String = pvtArguments(intArgNum)

                        If strPar = "" Then Exit Function

                        ' The Borders table is keyed on bare names, so the x prefix is removed
                        ' before the lookup.
                        If strPar.Substring(0, 1) = "x" Then strPar = strPar.Substring(1)

                        Dim strArg As String
                        If strValue.Substring(0, 1) = "x" Then
                            strArg = strValue.Substring(1)
                        Else
                            strArg = strValue
                        End If

                        Dim arrResults As Array = Helper.BordersTable.Select("Location='" & strPar & "'")
                        ' A previous place with no Borders row makes the value invalid.
                        If arrResults.Length = 0 Then Exit Function
                        Dim arrAdjacent() As String = Split(CType(arrResults(0)("Adjacent"), String), ",")

                        For intNum As Integer = 0 To UBound(arrAdjacent)
                            If strArg = arrAdjacent(intNum) Then
                                IsArgValid = True
                            End If
                        Next
                    End If

                    Exit Function

                ' PPA runs the same adjacency check as PSA, but the value may be a city, sea zone
                ' or province from the PPSZ list.
                Case "PPA"
                    If Helper.PPSZAutoCompleteList.Contains(Helper.CorrectCasing("CIT", strValue)) Or Helper.PPSZAutoCompleteList.Contains(Helper.CorrectCasing("SZO", strValue)) Or Helper.PPSZAutoCompleteList.Contains(Helper.CorrectCasing("PRO", strValue)) Then

                        If Helper.PPSZAutoCompleteList.Contains(Helper.CorrectCasing("CIT", strValue)) Then
                            strValue = Helper.CorrectCasing("CIT", strValue)
                        ElseIf Helper.PPSZAutoCompleteList.Contains(Helper.CorrectCasing("SZO", strValue)) Then
                            strValue = Helper.CorrectCasing("SZO", strValue)
                        Else
                            strValue = Helper.CorrectCasing("PRO", strValue)
                        End If

                        Dim intArgNum As Short = intIndex - 1
                        Dim strPar As String = pvtArguments(intArgNum)

                        If strPar = "" Then Exit Function

                        If Microsoft.VisualBasic.Left(strPar, 1) = "x" Then strPar = Microsoft.VisualBasic.Right(strPar, Len(strPar) - 1)

                        Dim strArg As String
                        If Microsoft.VisualBasic.Left(strValue, 1) = "x" Then
                            strArg = Microsoft.VisualBasic.Right(strValue, Len(strValue) - 1)
                        Else
                            strArg = strValue
                        End If

                        Dim arrResults As Array = Helper.BordersTable.Select("Location='" & strPar & "'")
                        If arrResults.Length = 0 Then Exit Function
                        Dim arrAdjacent() As String = Split(CType(arrResults(0)("Adjacent"), String), ",")

                        For intNum As Integer = 0 To UBound(arrAdjacent)
                            If strArg = arrAdjacent(intNum) Then
                                IsArgValid = True
                            End If
                        Next
                    End If

                    Exit Function

                ' PPC accepts a port city or any province, and PPS further down also accepts any
                ' sea zone.
                Case "PPC"
                    If Helper.PortCityAutoCompleteList.Contains(Helper.CorrectCasing("CIT", strValue)) Then
                        IsArgValid = True
                        strValue = Helper.CorrectCasing("CIT", strValue)
                    ElseIf Helper.ProvAutoCompleteList.Contains(Helper.CorrectCasing("PRO", strValue)) Then
                        IsArgValid = True
                        strValue = Helper.CorrectCasing("PRO", strValue)
                    End If
                    Exit Function

                Case "PPS"
                    If Helper.PortCityAutoCompleteList.Contains(Helper.CorrectCasing("CIT", strValue)) Then
                        IsArgValid = True
                        strValue = Helper.CorrectCasing("CIT", strValue)
                    ElseIf Helper.ProvAutoCompleteList.Contains(Helper.CorrectCasing("PRO", strValue)) Then
                        IsArgValid = True
                        strValue = Helper.CorrectCasing("PRO", strValue)
                    ElseIf Helper.SeaZoneAutoCompleteList.Contains(Helper.CorrectCasing("SZO", strValue)) Then
                        IsArgValid = True
                        strValue = Helper.CorrectCasing("SZO", strValue)
                    End If
                    Exit Function

                Case "LLO"
                    If Helper.LandLocAutoCompleteList.Contains(Helper.CorrectCasing("CIT", strValue)) Then
                        IsArgValid = True
                        strValue = Helper.CorrectCasing("CIT", strValue)
                    ElseIf Helper.LandLocAutoCompleteList.Contains(Helper.CorrectCasing("PRO", strValue)) Then
                        IsArgValid = True
                        strValue = Helper.CorrectCasing("PRO", strValue)
                    End If
                    Exit Function

                Case "LOC"
                    If Helper.LocationAutoCompleteList.Contains(Helper.CorrectCasing("CIT", strValue)) Then
                        IsArgValid = True
                        strValue = Helper.CorrectCasing("CIT", strValue)
                    ElseIf Helper.LocationAutoCompleteList.Contains(Helper.CorrectCasing("PRO", strValue)) Then
                        IsArgValid = True
                        strValue = Helper.CorrectCasing("PRO", strValue)
                    ElseIf Helper.LocationAutoCompleteList.Contains(Helper.CorrectCasing("SZO", strValue)) Then
                        IsArgValid = True
                        strValue = Helper.CorrectCasing("SZO", strValue)
                    End If
                    Exit Function

                Case "PRO"
                    If Helper.ProvAutoCompleteList.Contains(Helper.CorrectCasing("PRO", strValue)) Then
                        IsArgValid = True
                        strValue = Helper.CorrectCasing("PRO", strValue)
                    End If
                    Exit Function

                Case "SZO"
                    If Helper.SeaZoneAutoCompleteList.Contains(Helper.CorrectCasing("SZO", strValue)) Then
                        IsArgValid = True
                        strValue = Helper.CorrectCasing("SZO", strValue)
                    End If
                    Exit Function

                ' CIA checks against the argument one place back and CAP against the one two
                ' places back. The first character of the value is dropped before the adjacency
                ' compare, which matches the x-prefixed city options UpdateControl offers for
                ' these types.
                Case "CIA", "CAP"
                    If Helper.CityAutoCompleteList.Contains(Helper.CorrectCasing("CIT", strValue)) Then
                        strValue = Helper.CorrectCasing("CIT", strValue)

                        Dim intArgNum As Short
                        Select Case strType
                            Case "CIA"
                                intArgNum = intIndex - 1
                            Case "CAP"
                                intArgNum = intIndex - 2
                        End Select

                        Dim strPar As String = pvtArguments(intArgNum)
                        Dim strArg As String

                        If strPar = "" Then Exit Function

                        If Microsoft.VisualBasic.Left(strPar, 1) = "x" Then strPar = Microsoft.VisualBasic.Right(strPar, Len(strPar) - 1)
                        strArg = Microsoft.VisualBasic.Right(strValue, Len(strValue) - 1)

                        Dim strQuery As String = "Location='" & strPar & "'"

                        Dim arrResults As Array = Helper.BordersTable.Select(strQuery)

                        If arrResults.Length = 0 Then Exit Function

                        Dim arrAdjacent() As String = Split(CType(arrResults(0)("Adjacent"), String), ",")
                        For intNum As Integer = 0 To UBound(arrAdjacent)
                            If strArg = arrAdjacent(intNum) Then
                                IsArgValid = True
                            End If
                        Next
                    End If
                    Exit Function

                ' CFA is the CIA check with a second list. If the previous city's Borders row does
                ' not list the value, the FerriesTable row keyed by City supplies another Adjacent
                ' list. A previous place with no Borders row returns false before ferries are
                ' tried.
                Case "CFA"
                    If Helper.CityAutoCompleteList.Contains(Helper.CorrectCasing("CIT", strValue)) Then
                        Dim intArgNum As Short = intIndex - 1
                        strValue = Helper.CorrectCasing("CIT", strValue)
                        Dim strPar, strArg As String

                        strPar = pvtArguments(intArgNum)

                        If strPar = "" Then Exit Function

                        If Microsoft.VisualBasic.Left(strPar, 1) = "x" Then strPar = Microsoft.VisualBasic.Right(strPar, Len(strPar) - 1)
                        strArg = Microsoft.VisualBasic.Right(strValue, Len(strValue) - 1)

                        Dim strQuery As String = "Location='" & strPar & "'"

                        Dim arrResults As Array = Helper.BordersTable.Select(strQuery)

                        If arrResults.Length = 0 Then Exit Function

                        Dim arrAdjacent() As String = Split(CType(arrResults(0)("Adjacent"), String), ",")
                        For intNum As Integer = 0 To UBound(arrAdjacent)
                            If strArg = arrAdjacent(intNum) Then
                                IsArgValid = True
                                Exit Function
                            End If
                        Next

                        strQuery = "City='" & strPar & "'"
                        arrResults = Helper.FerriesTable.Select(strQuery)
                        If arrResults.Length = 0 Then Exit Function
                        arrAdjacent = Split(CType(arrResults(0)("Adjacent"), String), ",")
                        For intNum As Integer = 0 To UBound(arrAdjacent)
                            If strArg = arrAdjacent(intNum) Then
                                IsArgValid = True
                            End If
                        Next
                    End If
                    Exit Function

                ' NCL and NCA call this function again for the same index, with PRO or SZO and
                ' with their adjacency forms PRA or SZA respectively.
                Case "NCL"
                    If IsArgValid(intIndex, strValue, "PRO", False) = True Or IsArgValid(intIndex, strValue, "SZO", False) = True Then
                        IsArgValid = True
                    End If
                    Exit Function

                Case "NCA"
                    If IsArgValid(intIndex, strValue, "PRA", False) = True Or IsArgValid(intIndex, strValue, "SZA", False) = True Then
                        IsArgValid = True
                    End If
                    Exit Function

                ' LLA, LLP and LPP compare against the argument one, two or three places back. The
                ' value passes at once when it names the same place as that argument but exactly
                ' one of the two carries the x prefix, as with "xA" after "A". Otherwise the bare
                ' value must appear in the Adjacent list of the bare previous place.
                Case "LLA", "LLP", "LPP"

                    Dim blnDifTypes As Boolean = False

                    If Helper.LandLocAutoCompleteList.Contains(Helper.CorrectCasing("CIT", strValue)) Then
                        strValue = Helper.CorrectCasing("CIT", strValue)
                    ElseIf Helper.LandLocAutoCompleteList.Contains(Helper.CorrectCasing("PRO", strValue)) Then
                        strValue = Helper.CorrectCasing("PRO", strValue)
                    Else
                        Exit Function
                    End If

                    Dim intArgNum As Short
                    Select Case strType
                        Case "LLA"
                            intArgNum = intIndex - 1
                        Case "LLP"
                            intArgNum = intIndex - 2
                        Case "LPP"
                            intArgNum = intIndex - 3
                    End Select
                    Dim strPar As String = pvtArguments(intArgNum)
                    Dim strArg As String

                    If strPar = "" Then Exit Function

                    ' The prefixes are compared before they are stripped below, because afterwards
                    ' the plain and x forms can no longer be told apart.
                    If (Microsoft.VisualBasic.Left(strPar, 1) = "x") Xor (Microsoft.VisualBasic.Left(strValue, 1) = "x") Then
                        blnDifTypes = True
                    End If

                    If Microsoft.VisualBasic.Left(strPar, 1) = "x" Then strPar = Microsoft.VisualBasic.Right(strPar, Len(strPar) - 1)
                    If Microsoft.VisualBasic.Left(strValue, 1) = "x" Then
                        strArg = Microsoft.VisualBasic.Right(strValue, Len(strValue) - 1)
                    Else
                        strArg = strValue
                    End If

                    ' When both forms match, as with "A" after "A", the value falls through to the
                    ' Borders check and passes only if A lists itself as adjacent.
                    If strPar = strArg And blnDifTypes = True Then
                        IsArgValid = True
                        Exit Function
                    End If

                    Dim strQuery As String = "Location='" & strPar & "'"

                    Dim arrResults As Array = Helper.BordersTable.Select(strQuery)

                    If arrResults.Length = 0 Then Exit Function

                    Dim arrAdjacent() As String = Split(CType(arrResults(0)("Adjacent"), String), ",")
                    For intNum As Integer = 0 To UBound(arrAdjacent)
                        If strArg = arrAdjacent(intNum) Then
                            IsArgValid = True
                        End If
                    Next

                    Exit Function

                ' LOA works like LLA but uses the full location list, which also holds sea zones,
                ' and always looks one argument back.
                Case "LOA"

                    Dim blnDifTypes As Boolean = False
                    If Helper.LocationAutoCompleteList.Contains(Helper.CorrectCasing("CIT", strValue)) Then
                        strValue = Helper.CorrectCasing("CIT", strValue)
                    ElseIf Helper.LocationAutoCompleteList.Contains(Helper.CorrectCasing("PRO", strValue)) Then
                        strValue = Helper.CorrectCasing("PRO", strValue)
                    ElseIf Helper.LocationAutoCompleteList.Contains(Helper.CorrectCasing("SZO", strValue)) Then
                        strValue = Helper.CorrectCasing("SZO", strValue)
                    Else
                        Exit Function
                    End If

                    Dim intArgNum As Short = intIndex - 1

                    Dim strPar As String = pvtArguments(intArgNum)
                    Dim strArg As String

                    If strPar = "" Then Exit Function

                    If (Microsoft.VisualBasic.Left(strPar, 1) = "x") Xor (Microsoft.VisualBasic.Left(strValue, 1) = "x") Then
                        blnDifTypes = True
                    End If

                    If Microsoft.VisualBasic.Left(strPar, 1) = "x" Then strPar = Microsoft.VisualBasic.Right(strPar, Len(strPar) - 1)
                    If Microsoft.VisualBasic.Left(strValue, 1) = "x" Then
                        strArg = Microsoft.VisualBasic.Right(strValue, Len(strValue) - 1)
                    Else
                        strArg = strValue
                    End If

                    If strPar = strArg And blnDifTypes = True Then
                        IsArgValid = True
                        Exit Function
                    End If

                    Dim strQuery As String = "Location='" & strPar & "'"

                    Dim arrResults As Array = Helper.BordersTable.Select(strQuery)

                    If arrResults.Length = 0 Then Exit Function

                    Dim arrAdjacent() As String = Split(CType(arrResults(0)("Adjacent"), String), ",")
                    For intNum As Integer = 0 To UBound(arrAdjacent)
                        If strArg = arrAdjacent(intNum) Then
                            IsArgValid = True
                        End If
                    Next

                    Exit Function

                ' PRA and SZA strip the x only from the previous argument. The province or sea
                ' zone value itself is compared exactly as given.
                Case "PRA"
                    If Helper.ProvAutoCompleteList.Contains(Helper.CorrectCasing("PRO", strValue)) Then
                        strValue = Helper.CorrectCasing("PRO", strValue)

                        Dim intArgNum As Short = intIndex - 1
                        Dim strPar As String = pvtArguments(intArgNum)

                        If strPar = "" Then Exit Function

                        If Microsoft.VisualBasic.Left(strPar, 1) = "x" Then strPar = Microsoft.VisualBasic.Right(strPar, Len(strPar) - 1)

                        Dim strQuery As String = "Location='" & strPar & "'"

                        Dim arrResults As Array = Helper.BordersTable.Select(strQuery)

                        If arrResults.Length = 0 Then Exit Function

                        Dim arrAdjacent() As String = Split(CType(arrResults(0)("Adjacent"), String), ",")
                        For intNum As Integer = 0 To UBound(arrAdjacent)
                            If strValue = arrAdjacent(intNum) Then
                                IsArgValid = True
                            End If
                        Next
                    End If
                    Exit Function

                Case "SZA"
                    If Helper.SeaZoneAutoCompleteList.Contains(Helper.CorrectCasing("SZO", strValue)) Then
                        strValue = Helper.CorrectCasing("SZO", strValue)

                        Dim intArgNum As Short = intIndex - 1
                        Dim strPar As String = pvtArguments(intArgNum)

                        If strPar = "" Then Exit Function

                        If Microsoft.VisualBasic.Left(strPar, 1) = "x" Then strPar = Microsoft.VisualBasic.Right(strPar, Len(strPar) - 1)

                        Dim strQuery As String = "Location='" & strPar & "'"

                        Dim arrResults As Array = Helper.BordersTable.Select(strQuery)

                        If arrResults.Length = 0 Then Exit Function

                        Dim arrAdjacent() As String = Split(CType(arrResults(0)("Adjacent"), String), ",")
                        For intNum As Integer = 0 To UBound(arrAdjacent)
                            If strValue = arrAdjacent(intNum) Then
                                IsArgValid = True
                            End If
                        Next
                    End If
                    Exit Function

                ' NUM takes any whole number: the value must be numeric and equal to its Int, so
                ' "12" passes and "12.5" fails.
                Case "NUM"
                    If IsNumeric(strValue) Then
                        If strValue = Int(strValue) Then
                            IsArgValid = True
                        End If
                    End If
                    Exit Function

                ' The numeric ranges are written as exclusive bounds. FID accepts 1 to 50, and NFS
                ' below accepts 0 to 50.
                Case "FID"
                    If IsNumeric(strValue) Then
                        If strValue = Int(strValue) And CType(strValue, Double) > 0 And CType(strValue, Double) < 51 Then
                            IsArgValid = True
                        End If
                    End If
                    Exit Function

                Case "NFS"
                    If IsNumeric(strValue) Then
                        If strValue = Int(strValue) And CType(strValue, Double) > -1 And CType(strValue, Double) < 51 Then
                            IsArgValid = True
                        End If
                    End If
                    Exit Function

                ' Country codes come from column 0 of CountriesTable, gathered into a 41-slot
                ' array. "UAE" is accepted even when it is not in the table.
                Case "NAT"
                    Dim arrCountries(40) As String
                    Dim arrResults As Array = Helper.CountriesTable.Select()
                    For intNum As Integer = 0 To UBound(arrResults)
                        arrCountries(intNum) = CType(arrResults(intNum)(0), String)
                    Next
                    If Array.IndexOf(arrCountries, strValue) > -1 Then
                        IsArgValid = True
                    End If
                    If strValue = "UAE" Then
                        IsArgValid = True
                    End If
                    Exit Function

                ' OFR takes whole thousands from 1000 to 48000. For example, 3000 passes, while
                ' 2500 fails because 2.5 differs from Int(2.5). TFR further down applies the same
                ' rule up to 11000.
                Case "OFR"
                    If IsNumeric(strValue) Then
                        If strValue / 1000 = Int((strValue / 1000)) And strValue > 999 And strValue < 48001 Then
                            IsArgValid = True
                        End If
                    End If
                    Exit Function

                ' PER accepts 1 to 100, a wider range than the 5 to 50 that UpdateControl lists.
                Case "PER"
                    If IsNumeric(strValue) Then
                        If strValue = Int(strValue) And CType(strValue, Double) > 0 And CType(strValue, Double) < 101 Then
                            IsArgValid = True
                        End If
                    End If
                    Exit Function

                ' STR needs the exact word Strike with that casing, unlike SLO, which ignores
                ' case.
                Case "STR"
                    If strValue = "Strike" Then
                        IsArgValid = True
                    End If
                    Exit Function

                Case "TFR"
                    If IsNumeric(strValue) Then
                        If strValue / 1000 = Int((strValue / 1000)) And strValue > 999 And strValue < 11001 Then
                            IsArgValid = True
                        End If
                    End If
                    Exit Function

                ' GA, GN and GG split 1 to 36 into three bands of twelve: 1 to 12, 13 to 24 and 25
                ' to 36.
                Case "GA"
                    If IsNumeric(strValue) Then
                        If strValue = Int(strValue) And CType(strValue, Double) > 0 And CType(strValue, Double) < 13 Then
                            IsArgValid = True
                        End If
                    End If
                    Exit Function

                Case "GN"
                    If IsNumeric(strValue) Then
                        If strValue = Int(strValue) And CType(strValue, Double) > 12 And CType(strValue, Double) < 25 Then
                            IsArgValid = True
                        End If
                    End If
                    Exit Function

                Case "GG"
                    If IsNumeric(strValue) Then
                        If strValue = Int(strValue) And CType(strValue, Double) > 24 And CType(strValue, Double) < 37 Then
                            IsArgValid = True
                        End If
                    End If
                    Exit Function

                ' Combined types accept a value that passes either of two simpler types, tried in
                ' the order written. OrElse stops at the first pass.
                Case "CID"
                    If IsArgValid(intIndex, strValue, "CIT", False) OrElse IsArgValid(intIndex, strValue, "FID", False) Then
                        IsArgValid = True
                    End If
                    Exit Function

                Case "CNM"
                    If IsArgValid(intIndex, strValue, "CIT", False) OrElse IsArgValid(intIndex, strValue, "NUM", False) Then
                        IsArgValid = True
                    End If
                    Exit Function

                Case "LNM"
                    If IsArgValid(intIndex, strValue, "LOC", False) OrElse IsArgValid(intIndex, strValue, "NUM", False) Then
                        IsArgValid = True
                    End If
                    Exit Function

                Case "ANM"
                    If IsArgValid(intIndex, strValue, "NUM", False) OrElse IsArgValid(intIndex, strValue, "ALL", False) Then
                        IsArgValid = True
                    End If
                    Exit Function

                ' SLO also accepts the word strike in any casing.
                Case "SLO"
                    If IsArgValid(intIndex, strValue, "LOC", False) Then
                        IsArgValid = True
                    ElseIf strValue.ToUpper = "STRIKE" Then
                        IsArgValid = True
                        strValue = "STRIKE"
                    End If
                    Exit Function

                Case "NCF"
                    If IsArgValid(intIndex, strValue, "NUM", False) OrElse IsArgValid(intIndex, strValue, "CAF", False) Then
                        IsArgValid = True
                    End If
                    Exit Function

                ' COM accepts 1 to 36, AIC 1 to 3, NTS 1 to 4, BTA 1 to 8, NAG 1 to 40 and NBL 0
                ' to 99.
                Case "COM"
                    If IsNumeric(strValue) Then
                        If strValue = Int(strValue) And CType(strValue, Double) > 0 And CType(strValue, Double) < 37 Then
                            IsArgValid = True
                        End If
                    End If
                    Exit Function

                Case "AIC"
                    If IsNumeric(strValue) Then
                        If strValue = Int(strValue) And CType(strValue, Double) > 0 And CType(strValue, Double) < 4 Then
                            IsArgValid = True
                        End If
                    End If
                    Exit Function

                Case "NTS"
                    If IsNumeric(strValue) Then
                        If strValue = Int(strValue) And CType(strValue, Double) > 0 And CType(strValue, Double) < 5 Then
                            IsArgValid = True
                        End If
                    End If
                    Exit Function

                Case "BTA"
                    If IsNumeric(strValue) Then
                        If strValue = Int(strValue) And CType(strValue, Double) > 0 And CType(strValue, Double) < 9 Then
                            IsArgValid = True
                        End If
                    End If
                    Exit Function

                Case "NAG"
                    If IsNumeric(strValue) Then
                        If strValue = Int(strValue) And CType(strValue, Double) > 0 And CType(strValue, Double) < 41 Then
                            IsArgValid = True
                        End If
                    End If
                    Exit Function

                Case "NBL"
                    If IsNumeric(strValue) Then
                        If strValue = Int(strValue) And CType(strValue, Double) > -1 And CType(strValue, Double) < 100 Then
                            IsArgValid = True
                        End If
                    End If
                    Exit Function

                ' The upper limit comes from argument 1: 6 for LDB, 3 for SEC, LAA or HAA, 2 for
                ' CLAB and 1 for CHAB. Any other argument 1 leaves the limit at 0, so no value
                ' passes.
                Case "NFD"
                    Dim intTechLevel As Short
                    Select Case pvtArguments(1)
                        Case "LDB"
                            intTechLevel = 6
                        Case "SEC", "LAA", "HAA"
                            intTechLevel = 3
                        Case "CLAB"
                            intTechLevel = 2
                        Case "CHAB"
                            intTechLevel = 1
                    End Select

                    If IsNumeric(strValue) Then
                        If strValue = Int(strValue) And CType(strValue, Double) > 0 And CType(strValue, Double) < intTechLevel + 1 Then
                            IsArgValid = True
                        End If
                    End If
                    Exit Function

                ' NUN accepts 1 to 10, NDT 1 to 7, PAM 1 to 20 and SDL 0 to 800.
                Case "NUN"
                    If IsNumeric(strValue) Then
                        If strValue = Int(strValue) And CType(strValue, Double) > 0 And CType(strValue, Double) < 11 Then
                            IsArgValid = True
                        End If
                    End If

                    Exit Function

                Case "NDT"
                    If IsNumeric(strValue) Then
                        If strValue = Int(strValue) And CType(strValue, Double) > 0 And CType(strValue, Double) < 8 Then
                            IsArgValid = True
                        End If
                    End If
                    Exit Function

                Case "PAM"
                    If IsNumeric(strValue) Then
                        If strValue = Int(strValue) And CType(strValue, Double) > 0 And CType(strValue, Double) < 21 Then
                            IsArgValid = True
                        End If
                    End If
                    Exit Function

                Case "SDL"
                    If IsNumeric(strValue) Then
                        If strValue = Int(strValue) And CType(strValue, Double) > -1 And CType(strValue, Double) < 801 Then
                            IsArgValid = True
                        End If
                    End If
                    Exit Function

                ' LID and LAD pair a location, or an adjacent location for LAD, with the FID range
                ' of 1 to 50.
                Case "LID"
                    If IsArgValid(intIndex, strValue, "LOC", False) OrElse IsArgValid(intIndex, strValue, "FID", False) Then
                        IsArgValid = True
                    End If
                    Exit Function

                Case "LAD"
                    If IsArgValid(intIndex, strValue, "LOA", False) OrElse IsArgValid(intIndex, strValue, "FID", False) Then
                        IsArgValid = True
                    End If
                    Exit Function

            End Select
        Catch ex As Exception
            MessageBox.Show("An error occured while executing: Order.IsArgValid(" & intIndex & ", " & strValue & ", " & strType & ", " & blnAcceptEmpty & ")" & vbCrLf & "Type: " & ex.GetType.ToString & vbCrLf & "Message: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

    ''' <summary>
    ''' Returns true when every argument that has a format passes IsArgValid, stopping at the first
    ''' one that fails. An order without a name counts as valid. A format beginning with "?" lets
    ''' its argument be empty, while any other non-empty format requires a value. On an exception it
    ''' shows a message and returns false.
    ''' </summary>
    Public Function Validate() As Boolean
        Try
            Dim blnAcceptEmpty As Boolean
            If OrderName = "" Then Return True
            For intNum As Short = 1 To 34
                If Left(pvtFormats(intNum), 1) = "?" Then
                    blnAcceptEmpty = True
                Else
                    blnAcceptEmpty = False
                End If
                If pvtFormats(intNum) <> String.Empty Then
                    If Not IsArgValid(intNum, pvtArguments(intNum), pvtFormats(intNum), blnAcceptEmpty) Then
                        Return False
                    End If
                End If
            Next
            Return True
        Catch ex As Exception
            MessageBox.Show("An error occured while executing: Order.Validate()" & vbCrLf & "Type: " & ex.GetType.ToString & vbCrLf & "Message: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function


    ''' <summary>
    ''' Raised once per index by UpdateFormats after that index's format has been recomputed, so
    ''' listeners can rebuild the matching input control.
    ''' </summary>
    Public Event FormatUpdated(ByVal intNum As Short)

    ''' <summary>
    ''' Loads pvtRawFormats from the Orders row for the current code and sets HelpTopic from its
    ''' Help column. A column that is null or "*" gives an empty raw format, unless a repeat pattern
    ''' earlier in the loop has already filled that index. With no matching row, the raw formats and
    ''' the help topic keep their previous values.
    ''' </summary>
    Private Sub SetRawFormats()

        Try

            ' The "-- Empty --" placeholder has no formats either, as OrderName treats it as blank.
            If OrderName = String.Empty Or OrderName = "-- Empty --" Then
                For x As Short = 1 To 34
                    pvtRawFormats(x) = String.Empty
                Next
                Exit Sub
            End If

            ' blnUpdated marks indices written by a "#" pattern, so that a later null or "*"
            ' column does not blank them. Each flag is reset once its column has been passed.
            Dim blnUpdated(34) As Boolean
            For x As Short = 1 To 34
                blnUpdated(x) = False
            Next x

            Dim query As String = "ShortName = '" & pvtOrderCode & "'"
            Dim results As Array = Helper.OrdersTable.Select(query)

            If results.Length > 0 Then

                pvtHelpTopic = CType(results(0)("Help"), String)

                For intNum As Short = 1 To 34
                    ' OrElse keeps the "*" comparison from running on a null column.
                    If DBNull.Value.Equals(results(0)("Arg" & intNum & "Format")) OrElse results(0)("Arg" & intNum & "Format") = "*" Then
                        If Not blnUpdated(intNum) Then
                            pvtRawFormats(intNum) = String.Empty
                        Else
                            blnUpdated(intNum) = False
                        End If
                    Else
                        Dim strFormat As String = results(0)("Arg" & intNum & "Format").ToString
                        ' A "#" pattern fills several arguments from one template. Character 2 is
                        ' the step between them, characters 3 and 4 give the repeat count, and the
                        ' template starts at character 6. With step 2 and repeats 03 at argument
                        ' 5, the loop writes arguments 5, 7, 9 and 11. In each, "#-1#", "#-2#" and
                        ' "#-3#" become the two-digit number of the argument one, two or three
                        ' places earlier, so argument 7 gets 06, 05 and 04.
                        If Left(strFormat, 1) = "#" Then
                            Dim strNewFormat As String = Microsoft.VisualBasic.Right(strFormat, strFormat.Length - 5)
                            Dim intOffset As Short = CType(Mid(strFormat, 2, 1), Short)
                            Dim intRepeats As Short = CType(Mid(strFormat, 3, 2), Short)

                            For intLoop As Short = 0 To intOffset * intRepeats Step intOffset
                                pvtRawFormats(intNum + intLoop) = strNewFormat.Replace("#-1#", (intNum + intLoop - 1).ToString.PadLeft(2, "0"c)).Replace("#-2#", (intNum + intLoop - 2).ToString.PadLeft(2, "0"c)).Replace("#-3#", (intNum + intLoop - 3).ToString.PadLeft(2, "0"c))
                                blnUpdated(intNum + intLoop) = True
                            Next intLoop
                        Else
                            ' A plain format is stored as it is, replacing anything a repeat
                            ' pattern wrote at this index.
                            pvtRawFormats(intNum) = strFormat
                        End If
                    End If

                Next intNum
            End If
        Catch ex As Exception
            MessageBox.Show("An error occured while executing: Order.SetRawFormats()" & vbCrLf & "Type: " & ex.GetType.ToString & vbCrLf & "Message: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes the formats from intNum through 34 in ascending order, raising FormatUpdated
    ''' after each one. Later conditional templates can test earlier arguments, and a recompute can
    ''' clear an argument, so every position after the changed one is redone.
    ''' </summary>
    Public Sub UpdateFormats(ByVal intNum As Short)

        Try

            For x As Short = intNum To 34
                UpdateFormat(x)
                RaiseEvent FormatUpdated(x)
            Next x

        Catch ex As Exception
            MessageBox.Show("An error occured while executing: Order.UpdateFormats(" & intNum & ")" & vbCrLf & "Type: " & ex.GetType.ToString & vbCrLf & "Message: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Resolves the effective format of one argument from its raw format. An empty raw format
    ''' empties both the format and the argument. A raw format beginning with "+" or "?" is used
    ''' unchanged. One beginning with the digits 0 to 3 is a conditional template, and any other
    ''' first character leaves the format as Nothing.
    ''' </summary>
    Private Sub UpdateFormat(ByVal intNum As Short)

        Try

            ' The format is reset first, so a conditional template with no matching alternative
            ' leaves it as Nothing rather than its previous value.
            pvtFormats(intNum) = Nothing
            ' This is how switching to an order with fewer arguments clears the surplus values and
            ' their labels.
            If pvtRawFormats(intNum) = "" Then
                pvtFormats(intNum) = ""
                pvtArguments(intNum) = ""
                UpdateBlocks(intNum)
                Exit Sub
            End If

            Dim arrOrs() As String
            Dim parts() As String
            Dim argCodes() As String
            Dim argParts() As String
            Dim intParNum As Short
            Dim strArgs As String
            Dim strArgValue As String
            Dim strParValue As String
            Dim blnFlag, blnArgValid As Boolean

            ' The empty cases list the digits that can start a two-digit argument number. They
            ' fall through to the parsing below.
            Select Case Left(pvtRawFormats(intNum), 1)
                Case "+", "?"
                    pvtFormats(intNum) = pvtRawFormats(intNum)
                    Exit Sub
                Case "0"
                Case "1"
                Case "2"
                Case "3"
                Case Else
                    Exit Sub
            End Select

            ' A conditional template lists alternatives separated by "|", each in the form
            ' conditions:result. Conditions are joined by "&". Each condition starts with a
            ' two-digit argument number followed by comma-separated tests: a double-quoted literal
            ' the argument must equal, or a single-quoted type it must pass in IsArgValid. For
            ' example, 01"A",'NUM'&02'CIT':?PRO05 matches when argument 1 is A or a whole number
            ' and argument 2 is a city, and the format becomes ?PRO05.
            arrOrs = Split(pvtRawFormats(intNum), "|")
            For m As Short = 0 To UBound(arrOrs)

                ' Because the template is split on "|", ":", "&" and ",", no literal or type
                ' inside it may contain those characters.
                parts = Split(arrOrs(m), ":")

                argCodes = Split(parts(0), "&")
                strArgs = parts(1)
                blnFlag = True

                For i As Short = 0 To UBound(argCodes)
                    blnArgValid = False
                    ' The argument number is the first two characters of the condition, so
                    ' arguments are written 01 to 34 with a leading zero.
                    intParNum = CInt(Left(argCodes(i), 2))
                    strArgValue = pvtArguments(intParNum)
                    argParts = Split(argCodes(i), ",")
                    ' Dropping the two digits leaves only the first test. Mid then strips the
                    ' enclosing quote characters from each test.
                    argParts(0) = Microsoft.VisualBasic.Right(argParts(0), Len(argParts(0)) - 2)
                    For h As Short = 0 To UBound(argParts)
                        strParValue = Mid(argParts(h), 2, Len(argParts(h)) - 2)
                        Select Case Left(argParts(h), 1)
                            ' Chr(34) is the double quote, which marks a literal. Chr(39) is the
                            ' single quote, which marks a type.
                            Case Chr(34)
                                If strArgValue = strParValue Then
                                    blnArgValid = True
                                End If

                            Case Chr(39)
                                If IsArgValid(intParNum, strArgValue, strParValue, False) Then
                                    blnArgValid = True
                                End If
                        End Select
                    Next
                    ' The tests within one condition are OR-ed, and the conditions within an
                    ' alternative are AND-ed through blnFlag. The first alternative whose
                    ' conditions all hold wins.
                    blnFlag = blnFlag And blnArgValid
                Next
                If blnFlag Then
                    pvtFormats(intNum) = strArgs
                    Exit For
                End If
            Next

        Catch ex As Exception
            MessageBox.Show("An error occured while executing: Order.UpdateFormat(" & intNum & ")" & vbCrLf & "Type: " & ex.GetType.ToString & vbCrLf & "Message: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Prepares the combo box whose Tag holds the argument index it edits. The first three
    ''' characters of strType give the type, and the next two give a LabelsTable ID whose column 1
    ''' becomes the label's caption. It fills the items and autocomplete source for the type, clears
    ''' a current value that no longer passes IsArgValid, and shows the combo. "---" or an empty
    ''' type hides the combo and clears both texts and the argument instead.
    ''' </summary>
    Public Sub UpdateControl(ByRef cboControl As ComboBox, ByRef lblControl As Label, ByVal strType As String)

        Try

            Dim arrResults As Array, arrOptions() As String
            Dim intTag As Short
            Dim strQuery, strType_Orig, strOptions, strNatGroup, strContValue, strAdjacent As String
            Dim blnUseEnteredText As Boolean

            If strType = "---" OrElse strType = "" Then
                cboControl.Visible = False
                cboControl.Text = String.Empty
                lblControl.Text = String.Empty
                ' Clearing the argument here also blanks its labels in the blocks through
                ' UpdateBlocks.
                pvtArguments(CType(cboControl.Tag, Short)) = String.Empty
                UpdateBlocks(CType(cboControl.Tag, Short))
                Exit Sub
            End If

            Dim acscAutoComplete As New AutoCompleteStringCollection

            strType_Orig = Left(strType, 3)
            ' The two characters are converted to a number before the filter is built, so "05"
            ' becomes 5 and the filter reads ID = '5'.
            intTag = CType(Mid(strType, 4, 2), Short)

            strQuery = "ID = '" & intTag & "'"
            arrResults = Helper.LabelsTable.Select(strQuery)
            strContValue = CType(arrResults(0)(1), String)
            ' The existing items and autocomplete source are dropped before refilling. Sorted
            ' stays off unless a list type below turns it on after adding its items.
            cboControl.AutoCompleteCustomSource = Nothing
            cboControl.Items.Clear()
            cboControl.Sorted = False


            ' Most place types reuse a shared Helper list as the autocomplete source and add no
            ' items. Types that build their own suggestions fill the fresh acscAutoComplete
            ' collection instead.
            Select Case strType_Orig
                Case "CIT", "CNM", "CID"
                    cboControl.AutoCompleteCustomSource = Helper.CityAutoCompleteList
                Case "LLO", "LNM"
                    cboControl.AutoCompleteCustomSource = Helper.LandLocAutoCompleteList
                Case "LOC", "LID"
                    cboControl.AutoCompleteCustomSource = Helper.LocationAutoCompleteList
                Case "PRO"
                    cboControl.AutoCompleteCustomSource = Helper.ProvAutoCompleteList
                Case "SZO"
                    cboControl.AutoCompleteCustomSource = Helper.SeaZoneAutoCompleteList
                Case "PCT"
                    cboControl.AutoCompleteCustomSource = Helper.PortCityAutoCompleteList
                Case "PPC"
                    cboControl.AutoCompleteCustomSource = Helper.ProvPortAutoCompleteList
                Case "PSZ"
                    cboControl.AutoCompleteCustomSource = Helper.PortSeaZoneAutoCompleteList
                Case "PPS"
                    cboControl.AutoCompleteCustomSource = Helper.PPSZAutoCompleteList
                Case "ANM"
                    acscAutoComplete.Add("ALL")
                    cboControl.AutoCompleteCustomSource = acscAutoComplete
                ' SLO offers every location plus STRIKE, matching IsArgValid, which accepts
                ' either.
                Case "SLO"
                    For intNum As Short = 0 To Helper.LocationAutoCompleteList.Count - 1
                        acscAutoComplete.Add(Helper.LocationAutoCompleteList(intNum))
                    Next
                    acscAutoComplete.Add("STRIKE")
                    cboControl.AutoCompleteCustomSource = acscAutoComplete
                ' NCF suggests the CAF words while leaving the box free for any whole number,
                ' which IsArgValid also accepts.
                Case "NCF"
                    strQuery = "ControlType = 'CAF'"
                    arrResults = Helper.ControlOptionsTable.Select(strQuery)
                    strOptions = CType(arrResults(0)(1), String)
                    arrOptions = Split(strOptions, ",")
                    For intNum As Short = 0 To UBound(arrOptions)
                        acscAutoComplete.Add(arrOptions(intNum))
                    Next
                    cboControl.AutoCompleteCustomSource = acscAutoComplete
                Case "NCL"
                    cboControl.AutoCompleteCustomSource = Helper.NonCityAutoCompleteList
                ' Option-list types show the same comma-separated words from ControlOptionsTable
                ' that IsArgValid accepts, both as items and as suggestions.
                Case "ACT", "ALT", "AMI", "CAF", "CAR", "DLT", "DON", "DTA", "ESM", "FDT", "FTY", "INT", "MAL", "NMI", "NTA", "OOO", "RMI", "ROR", "RPT", "SIM", "SUP", "TAC", "TAR", "TPR", "YON"
                    strQuery = "ControlType = '" & strType_Orig & "'"
                    arrResults = Helper.ControlOptionsTable.Select(strQuery)
                    strOptions = CType(arrResults(0)(1), String)
                    arrOptions = Split(strOptions, ",")
                    For intNum As Short = 0 To UBound(arrOptions)
                        cboControl.Items.Add(arrOptions(intNum))
                        acscAutoComplete.Add(arrOptions(intNum))
                    Next
                    cboControl.Sorted = True
                    cboControl.AutoCompleteCustomSource = acscAutoComplete
                ' This uses the same TechTable filter as IsArgValid for these types, so the listed
                ' names are exactly the ones it accepts.
                Case "AGT", "DIT", "SHT"
                    strNatGroup = ""
                    Select Case strType_Orig
                        Case "AGT"
                            strNatGroup = "Air"
                        Case "DIT"
                            strNatGroup = "Arm"
                        Case "SHT"
                            strNatGroup = "Nav"
                    End Select
                    strQuery = "Nationality = '" & ParentSheet.Tech & "' AND Type='" & strNatGroup & "' AND TechPeriod <= " & ParentSheet.Turn
                    arrResults = Helper.TechTable.Select(strQuery)
                    For intNum As Short = 0 To UBound(arrResults)
                        cboControl.Items.Add(arrResults(intNum)(3))
                        acscAutoComplete.Add(CType(arrResults(intNum)(3), String))
                    Next
                    cboControl.Sorted = True
                    cboControl.AutoCompleteCustomSource = acscAutoComplete
                ' Adjacency types list the neighbours of the place in the previous argument, read
                ' from column 1 of its Borders row. An empty previous argument hides the combo and
                ' clears this argument, as "---" does. Sea zones are left out for CIA, CFA, LLA
                ' and PRA, and they are the only neighbours kept for SZA and PSA.
                Case "CIA", "LLA", "LOA", "LAD", "PRA", "SZA", "NCA", "LNA", "PSA", "CFA", "PPA"

                    strAdjacent = pvtArguments(CType(cboControl.Tag, Short) - 1)

                    If strAdjacent = "" Then
                        cboControl.Visible = False
                        cboControl.Text = String.Empty
                        lblControl.Text = String.Empty
                        pvtArguments(CType(cboControl.Tag, Short)) = String.Empty
                        UpdateBlocks(CType(cboControl.Tag, Short))
                        Exit Sub
                    End If
                    ' blnUseEnteredText records that the previous argument carried the x prefix,
                    ' so the entry for the place itself, added further down, takes the opposite
                    ' form.
                    If strAdjacent.Substring(0, 1) = "x" Then
                        strAdjacent = strAdjacent.Substring(1)
                        blnUseEnteredText = True
                    End If

                    strQuery = "Location='" & strAdjacent & "'"
                    arrResults = Helper.BordersTable.Select(strQuery)
                    ' The previous place must have a Borders row. Otherwise indexing the empty
                    ' result throws and the error message is shown.
                    strOptions = CType(arrResults(0)(1), String)
                    arrOptions = Split(strOptions, ",")
                    For intNum As Short = 0 To UBound(arrOptions)
                        ' Each neighbour is tested against the rule for the type, and a neighbour
                        ' that fits no rule for it is not offered.
                        If strType_Orig = "CIA" And Not Helper.SeaZoneAutoCompleteList.Contains(arrOptions(intNum)) Then
                            cboControl.Items.Add("x" & arrOptions(intNum))
                            acscAutoComplete.Add("x" & arrOptions(intNum))
                        ElseIf strType_Orig = "CFA" And Not Helper.SeaZoneAutoCompleteList.Contains(arrOptions(intNum)) Then
                            cboControl.Items.Add("x" & arrOptions(intNum))
                            acscAutoComplete.Add("x" & arrOptions(intNum))
                        ElseIf strType_Orig = "LLA" And Not Helper.SeaZoneAutoCompleteList.Contains(arrOptions(intNum)) Then
                            cboControl.Items.Add(arrOptions(intNum))
                            cboControl.Items.Add("x" & arrOptions(intNum))
                            acscAutoComplete.Add(arrOptions(intNum))
                            acscAutoComplete.Add("x" & arrOptions(intNum))
                        ElseIf strType_Orig = "LOA" Or strType_Orig = "LAD" Then
                            cboControl.Items.Add(arrOptions(intNum))
                            acscAutoComplete.Add(arrOptions(intNum))
                            ' For LOA and LAD, the x form is offered only for neighbours whose
                            ' name does not end in a digit.
                            If IsNumeric(Microsoft.VisualBasic.Right(arrOptions(intNum), 1)) = False Then
                                cboControl.Items.Add("x" & arrOptions(intNum))
                                acscAutoComplete.Add("x" & arrOptions(intNum))
                            End If
                        ElseIf strType_Orig = "NCA" Or strType_Orig = "LNA" Or strType_Orig = "PPA" Then
                            cboControl.Items.Add(arrOptions(intNum))
                            acscAutoComplete.Add(arrOptions(intNum))
                        ElseIf strType_Orig = "PRA" And Not Helper.SeaZoneAutoCompleteList.Contains(arrOptions(intNum)) Then
                            cboControl.Items.Add(arrOptions(intNum))
                            acscAutoComplete.Add(arrOptions(intNum))
                        ElseIf (strType_Orig = "SZA" Or strType_Orig = "PSA") And Helper.SeaZoneAutoCompleteList.Contains(arrOptions(intNum)) Then
                            cboControl.Items.Add(arrOptions(intNum))
                            acscAutoComplete.Add(arrOptions(intNum))
                        End If
                    Next
                    ' LLA, LOA and LAD also offer the previous place itself in the opposite prefix
                    ' form: "xA" after "A" and "A" after "xA". This is the same-place case that
                    ' IsArgValid accepts for LLA and LOA.
                    If strType_Orig = "LLA" Or strType_Orig = "LOA" Or strType_Orig = "LAD" Then
                        If blnUseEnteredText Then
                            cboControl.Items.Add(strAdjacent)
                            acscAutoComplete.Add(strAdjacent)
                        Else
                            cboControl.Items.Add("x" & strAdjacent)
                            acscAutoComplete.Add("x" & strAdjacent)
                        End If
                    End If
                    ' LNA, PSA and PPA also add, with an x prefix, the non-sea-zone entries of the
                    ' PortsTable row whose Location1 is the previous place, when such a row
                    ' exists.
                    If strType_Orig = "LNA" Or strType_Orig = "PSA" Or strType_Orig = "PPA" Then
                        strQuery = "Location1='" & strAdjacent & "'"
                        arrResults = Helper.PortsTable.Select(strQuery)
                        If arrResults.Length > 0 Then
                            strOptions = CType(arrResults(0)(1), String)
                            arrOptions = Split(strOptions, ",")
                            For intNum As Short = 0 To UBound(arrOptions)
                                If Not Helper.SeaZoneAutoCompleteList.Contains(arrOptions(intNum)) Then
                                    cboControl.Items.Add("x" & arrOptions(intNum))
                                    acscAutoComplete.Add("x" & arrOptions(intNum))
                                End If
                            Next
                        End If
                    End If
                    ' CFA adds the x-prefixed ferry destinations from the FerriesTable row for the
                    ' previous city, which mirrors the ferry check in IsArgValid.
                    If strType_Orig = "CFA" Then
                        strQuery = "City='" & strAdjacent & "'"
                        arrResults = Helper.FerriesTable.Select(strQuery)
                        If arrResults.Length <> 0 Then
                            strOptions = CType(arrResults(0)(1), String)
                            arrOptions = Split(strOptions, ",")
                            For intNum As Short = 0 To UBound(arrOptions)
                                cboControl.Items.Add("x" & arrOptions(intNum))
                                acscAutoComplete.Add("x" & arrOptions(intNum))
                            Next
                        End If
                    End If
                    cboControl.Sorted = True
                    cboControl.AutoCompleteCustomSource = acscAutoComplete
                ' CAP looks two arguments back and offers only land neighbours, each with an x
                ' prefix.
                Case "CAP"
                    strAdjacent = pvtArguments(CType(cboControl.Tag, Short) - 2)
                    ' With that argument empty, the combo is hidden and cleared, as for CIA.
                    If strAdjacent = "" Then
                        cboControl.Visible = False
                        cboControl.Text = String.Empty
                        lblControl.Text = String.Empty
                        pvtArguments(CType(cboControl.Tag, Short)) = String.Empty
                        UpdateBlocks(CType(cboControl.Tag, Short))
                        Exit Sub
                    End If
                    If strAdjacent.Substring(0, 1) = "x" Then strAdjacent = strAdjacent.Substring(1)
                    strQuery = "Location='" & strAdjacent & "'"
                    arrResults = Helper.BordersTable.Select(strQuery)
                    strOptions = CType(arrResults(0)(1), String)
                    arrOptions = Split(strOptions, ",")
                    For intNum As Short = 0 To UBound(arrOptions)
                        If Not Helper.SeaZoneAutoCompleteList.Contains(arrOptions(intNum)) Then
                            cboControl.Items.Add("x" & arrOptions(intNum))
                            acscAutoComplete.Add("x" & arrOptions(intNum))
                        End If
                    Next
                    cboControl.Sorted = True
                    cboControl.AutoCompleteCustomSource = acscAutoComplete
                ' LLP and LPP look two or three arguments back and offer each land neighbour in
                ' both its plain and its x form.
                Case "LLP", "LPP"
                    strAdjacent = String.Empty

                    Select Case strType_Orig
                        Case "LLP"
                            strAdjacent = pvtArguments(CType(cboControl.Tag, Short) - 2)
                        Case "LPP"
                            strAdjacent = pvtArguments(CType(cboControl.Tag, Short) - 3)
                    End Select

                    ' With that argument empty, the combo is hidden and cleared, as for CIA.
                    If strAdjacent = "" Then
                        cboControl.Visible = False
                        cboControl.Text = String.Empty
                        lblControl.Text = String.Empty
                        pvtArguments(CType(cboControl.Tag, Short)) = String.Empty
                        UpdateBlocks(CType(cboControl.Tag, Short))
                        Exit Sub
                    End If
                    If strAdjacent.Substring(0, 1) = "x" Then strAdjacent = strAdjacent.Substring(1)
                    strQuery = "Location='" & strAdjacent & "'"
                    arrResults = Helper.BordersTable.Select(strQuery)
                    strOptions = CType(arrResults(0)(1), String)
                    arrOptions = Split(strOptions, ",")
                    For intNum As Short = 0 To UBound(arrOptions)
                        If Not Helper.SeaZoneAutoCompleteList.Contains(arrOptions(intNum)) Then
                            cboControl.Items.Add(arrOptions(intNum))
                            acscAutoComplete.Add(arrOptions(intNum))
                            cboControl.Items.Add("x" & arrOptions(intNum))
                            acscAutoComplete.Add("x" & arrOptions(intNum))
                        End If
                    Next
                    cboControl.Sorted = True
                    cboControl.AutoCompleteCustomSource = acscAutoComplete
                ' The numeric types list the same ranges IsArgValid accepts, except PER, which is
                ' listed as 5 to 50 against an accepted 1 to 100. These lists are neither sorted
                ' nor given an autocomplete source.
                Case "FID"
                    For intNum As Short = 1 To 50
                        cboControl.Items.Add(intNum)
                    Next
                Case "NFS"
                    For intNum As Short = 0 To 50
                        cboControl.Items.Add(intNum)
                    Next
                ' NAT lists column 0 of CountriesTable, the same codes IsArgValid accepts apart
                ' from its extra UAE.
                Case "NAT"
                    arrResults = Helper.CountriesTable.Select()
                    For intNum As Short = 0 To UBound(arrResults)
                        cboControl.Items.Add(arrResults(intNum)(0))
                    Next
                    cboControl.Sorted = True
                    cboControl.AutoCompleteCustomSource = Helper.CountryAutoCompleteList
                Case "OFR"
                    For intNum As Short = 1 To 48
                        cboControl.Items.Add(intNum * 1000)
                    Next
                Case "PER"
                    For intNum As Short = 5 To 50
                        cboControl.Items.Add(intNum)
                    Next
                Case "TFR"
                    For intNum As Short = 1 To 11
                        cboControl.Items.Add(intNum * 1000)
                    Next
                Case "COM"
                    For intNum As Short = 1 To 36
                        cboControl.Items.Add(intNum)
                    Next
                Case "AIC"
                    For intNum As Short = 1 To 3
                        cboControl.Items.Add(intNum)
                    Next
                Case "NTS"
                    For intNum As Short = 1 To 4
                        cboControl.Items.Add(intNum)
                    Next
                Case "NAG"
                    For intNum As Short = 1 To 40
                        cboControl.Items.Add(intNum)
                    Next
                Case "NBL"
                    For intNum As Short = 0 To 99
                        cboControl.Items.Add(intNum)
                    Next
                ' This uses the same argument-1 limit as IsArgValid. With any other argument 1 the
                ' limit is 0, and the list stays empty.
                Case "NFD"
                    Dim intTechLevel As Short
                    Select Case pvtArguments(1)
                        Case "LDB"
                            intTechLevel = 6
                        Case "SEC", "LAA", "HAA"
                            intTechLevel = 3
                        Case "CLAB"
                            intTechLevel = 2
                        Case "CHAB"
                            intTechLevel = 1
                    End Select

                    For intNum As Short = 1 To intTechLevel
                        cboControl.Items.Add(intNum)
                    Next
                Case "NUN"
                    For intNum As Short = 1 To 10
                        cboControl.Items.Add(intNum)
                    Next
                Case "NDT"
                    For intNum As Short = 1 To 7
                        cboControl.Items.Add(intNum)
                    Next
                Case "BTA"
                    For intNum As Short = 1 To 8
                        cboControl.Items.Add(intNum)
                    Next
                Case "PAM"
                    For intNum As Short = 1 To 20
                        cboControl.Items.Add(intNum)
                    Next
                Case "SDL"
                    For intNum As Short = 0 To 800
                        cboControl.Items.Add(intNum)
                    Next
            End Select

            ' The current value is checked with empty allowed, so an empty argument survives. A
            ' value that no longer fits, for example after the previous argument changed, is
            ' cleared from the order, the blocks and the combo.
            If Not IsArgValid(CType(cboControl.Tag, Short), pvtArguments(CType(cboControl.Tag, Short)), strType_Orig, True) Then
                pvtArguments(CType(cboControl.Tag, Short)) = ""
                UpdateBlocks(CType(cboControl.Tag, Short))
                cboControl.Text = ""
            End If
            cboControl.Visible = True
            lblControl.Text = strContValue
        Catch ex As Exception
            MessageBox.Show("An error occured while executing: Order.UpdateControl(cboControl, lblControl, " & strType & ")" & vbCrLf & "Type: " & ex.GetType.ToString & vbCrLf & "Message: " & ex.Message & vbCrLf & "Additional information: " & vbCrLf & vbTab & "cboControl.Tag: " & cboControl.Tag & vbCrLf & vbTab & "lblControl.Tag: " & lblControl.Tag, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Copies one piece of state into the display blocks: -1 is the order number, 0 is the order
    ''' code, 1 to 17 is an argument shown in both blocks, and any higher index is an argument that
    ''' only the double block has a label for. Labels are found by name anywhere below each block,
    ''' so index 20 writes lblArgument20 in the double block only.
    ''' </summary>
    Public Sub UpdateBlocks(ByVal intNum As Short)
        Try
            Select Case intNum
                Case -1
                    MyListBlockSingle.Controls.Find("lblNumber", True)(0).Text = CStr(pvtOrderNumber)
                    MyListBlockDouble.Controls.Find("lblNumber", True)(0).Text = CStr(pvtOrderNumber)
                Case 0
                    MyListBlockSingle.Controls.Find("lblOrderCode", True)(0).Text = pvtOrderCode
                    MyListBlockDouble.Controls.Find("lblOrderCode", True)(0).Text = pvtOrderCode
                Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16, 17
                    MyListBlockSingle.Controls.Find("lblArgument" & intNum, True)(0).Text = pvtArguments(intNum)
                    MyListBlockDouble.Controls.Find("lblArgument" & intNum, True)(0).Text = pvtArguments(intNum)
                Case Else
                    MyListBlockDouble.Controls.Find("lblArgument" & intNum, True)(0).Text = pvtArguments(intNum)
            End Select
        Catch ex As Exception
            MessageBox.Show("An error occured while executing: Order.UpdateBlocks(" & intNum & ")" & vbCrLf & "Type: " & ex.GetType.ToString & vbCrLf & "Message: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


End Class
