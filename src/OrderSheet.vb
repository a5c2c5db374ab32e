' Holds one turn's orders in an ArrayList and tracks one current order through Index. The three
' constructors build that list in different ways: from a default number of blank orders, from
' saved database rows, or from imported text cut into 576-character pieces. Setting Country looks
' up the country code, and setting CountryCode, Game or Turn rebuilds the table name and the
' output file name derived from them. Most list edits end in Renumber, which numbers the orders in
' sequence (a double order takes two numbers), marks only the current order Active and raises
' OrderListChanged. Save writes the sheet to a Jet database and records it in IndexTable. Export
' checks the order total against a limit set by the turn, saves, then writes each order's text to
' a file. Most methods show caught exceptions in a message box instead of rethrowing them.
Imports System.Data.OleDb

Public Class OrderSheet
    Implements IDisposable

    ''' <summary>
    ''' Items are Order objects, but the list is an untyped ArrayList, so calls such as
    ''' Orders(i).OrderNumber are late-bound; list position, not OrderNumber, decides the order of
    ''' saving and export.
    ''' </summary>
    Public Orders As ArrayList

    ''' <summary>
    ''' Set True by the import constructor and by list edits, and cleared only after Save has run
    ''' all of its statements.
    ''' </summary>
    Private pvtHasChanges As Boolean = False

    ''' <summary>
    ''' Backing fields that Save and Export read directly, bypassing the properties.
    ''' </summary>
    Private pvtAccount As Integer
    Private pvtCountry As String
    Private pvtCountryCode As String
    Private pvtGame As Short
    Private pvtTech As String
    Private pvtTurn As Short

    ''' <summary>
    ''' Disposes each order the sheet holds, then tells the runtime not to run a finalizer for this
    ''' sheet.
    ''' </summary>
    Public Sub Dispose() Implements System.IDisposable.Dispose
        For Each tempOrder As Order In Orders
            tempOrder.Dispose()
        Next

        System.GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' Builds a blank sheet of My.Settings.DefaultOrders orders numbered 1 upward; HasChanges stays
    ''' False, so nothing marks it unsaved.
    ''' </summary>
    Public Sub New(ByVal SheetInfo As NewOrderSheetInfo)
        'NewOrderSheet

        Try
            ' Game is set before Country so that when Country fills in CountryCode, OutputFilePath
            ' already holds the game number; Turn comes later and rebuilds TableName with the turn
            ' included.
            Account = SheetInfo.Account
            Game = SheetInfo.Game
            Country = SheetInfo.Country
            Turn = SheetInfo.Turn
            Tech = SheetInfo.Tech

            Orders = New ArrayList

            Progress.Show()
            Progress.pbBar.Maximum = My.Settings.DefaultOrders
            For i As Short = 1 To My.Settings.DefaultOrders
                Progress.pbBar.Increment(1)
                Orders.Add(New Order(Me, i))
            Next
            Progress.Close()

            ' Setting Index goes through its setter, which marks the first order Active and raises
            ' IndexChanged; with zero default orders, Orders(0) throws and the Catch reports it.
            Index = 0
        Catch ex As Exception
            MessageBox.Show("An error occured while executing: OrderSheet.New(SheetInfo As NewOrderSheetInfo)" + ControlChars.CrLf + _
                            "Type: " + ex.GetType.ToString + ControlChars.CrLf + _
                            "Message: " + ex.Message, _
                            "Error", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds a saved sheet, with one order per DataRow in Table, in row order.
    ''' </summary>
    Public Sub New(ByVal SheetInfo As OpenOrderSheetInfo)
        'OpenOrderSheet

        Dim NewOrder As Order

        Try
            Account = SheetInfo.Account
            Game = SheetInfo.Game
            Country = SheetInfo.Country
            Turn = SheetInfo.Turn
            Tech = SheetInfo.Tech

            Orders = New ArrayList

            Progress.Show()
            Progress.pbBar.Maximum = SheetInfo.Table.Length
            For i As Short = 1 To SheetInfo.Table.Length
                Progress.pbBar.Increment(1)

                ' Order positions run from 1 while the row array starts at 0, hence Table(i - 1).
                NewOrder = New Order(Me, i, SheetInfo.Table(i - 1).ItemArray)
                Orders.Add(NewOrder)
            Next
            Progress.Close()

            ' Renumber replaces the positions passed in with sequence numbers, so that each double
            ' order takes two numbers.
            Renumber()

            Index = 0
        Catch ex As Exception
            MessageBox.Show("An error occured while executing: OrderSheet.New(SheetInfo As OpenOrderSheetInfo)" + ControlChars.CrLf + _
                            "Type: " + ex.GetType.ToString + ControlChars.CrLf + _
                            "Message: " + ex.Message + ControlChars.CrLf + _
                            "Additional information: " + ControlChars.CrLf + _
                            ControlChars.Tab + "SheetInfo.Length: " + CStr(SheetInfo.Length) + ControlChars.CrLf + _
                            ControlChars.Tab + "SheetInfo.Table.Length: " + CStr(SheetInfo.Table.Length), _
                            "Error", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Builds a sheet from imported text. SheetInfo.Length orders are read, and ImportString must
    ''' hold at least Length × 576 characters.
    ''' </summary>
    Public Sub New(ByVal SheetInfo As ImportOrderSheetInfo)
        'ImportOrderSheet

        Dim NewOrder As Order

        Try
            ' Set first because an imported sheet is not yet in the database; Save resets it when
            ' it succeeds.
            pvtHasChanges = True

            Account = SheetInfo.Account
            Game = SheetInfo.Game
            Country = SheetInfo.Country
            Turn = SheetInfo.Turn
            Tech = SheetInfo.Tech

            Orders = New ArrayList

            Progress.Show()
            Progress.pbBar.Maximum = SheetInfo.Length
            For i As Short = 1 To SheetInfo.Length
                Progress.pbBar.Increment(1)

                ' Order i takes the i-th 576-character block, for example i = 3 reads characters
                ' 1152 to 1727; text that is too short makes Substring throw, and the Catch
                ' reports it with only the earlier orders loaded.
                NewOrder = New Order(Me, i, SheetInfo.ImportString.Substring((i - 1) * 576, 576))
                Orders.Add(NewOrder)
            Next
            Progress.Close()

            Renumber()

            ' Set through the field, so IndexChanged is not raised here; Renumber has already
            ' marked order 0 Active through UpdateActive.
            pvtIndex = 0
            Orders(0).Selected = True

            ' A successful automatic save shows its own message and clears HasChanges again.
            If My.Settings.SaveImportedSheet Then
                Save()
            End If
        Catch ex As Exception
            MessageBox.Show("An error occured while executing: OrderSheet.New(SheetInfo As ImportOrderSheetInfo)" + ControlChars.CrLf + _
                            "Type: " + ex.GetType.ToString + ControlChars.CrLf + _
                            "Message: " + ex.Message + ControlChars.CrLf + _
                            "Additional information: " + ControlChars.CrLf + _
                            ControlChars.Tab + "SheetInfo.Length: " + CStr(SheetInfo.Length), _
                            "Error", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Error)
        End Try
    End Sub

    Public Property HasChanges() As Boolean
        Get
            Return pvtHasChanges
        End Get
        Set(ByVal Value As Boolean)
            pvtHasChanges = Value
        End Set
    End Property
    ''' <summary>
    ''' The property is Short while the field is Integer, so values pass through a Short in both
    ''' directions.
    ''' </summary>
    Public Property Account() As Short
        Get
            Return pvtAccount
        End Get
        Set(ByVal Value As Short)
            pvtAccount = Value
        End Set
    End Property
    Public Property Country() As String
        Get
            Return pvtCountry
        End Get
        Set(ByVal Value As String)
            pvtCountry = Value
            ' The code is looked up from Helper.CountriesTable by the country name; if no row
            ' matches, arrayCountry(0) throws and the caller's Catch reports it.
            If pvtCountry <> "" Then
                Dim arrayCountry As Array
                Dim strFilter As String = "Country = '" + pvtCountry + "'"
                arrayCountry = Helper.CountriesTable.Select(strFilter)

                ' CountryCode is reassigned only when the code differs, so TableName and
                ' OutputFilePath are rebuilt only in that case.
                If pvtCountryCode <> arrayCountry(0)("Code") Then
                    Me.CountryCode = arrayCountry(0)("Code")
                End If
            End If
        End Set
    End Property
    Public Property CountryCode() As String
        Get
            Return pvtCountryCode
        End Get
        Set(ByVal Value As String)
            pvtCountryCode = Value
            ' Game and Turn are padded to three digits. For example, code "AB", game 7 and turn 12
            ' give "AB007TP012"; Save uses this as the database table name.
            TableName = pvtCountryCode + CStr(pvtGame).PadLeft(3, "0"c) + "TP" + CStr(pvtTurn).PadLeft(3, "0"c)
            ' The game is not padded here, so the same example gives "AB7.TRN"; Turn is not part
            ' of this name.
            OutputFilePath = pvtCountryCode + CStr(pvtGame) + ".TRN"
        End Set
    End Property
    Public Property Game() As Short
        Get
            Return pvtGame
        End Get
        Set(ByVal Value As Short)
            pvtGame = Value
            ' Both names are rebuilt exactly as in the CountryCode setter, so they follow
            ' whichever of the parts was set last.
            TableName = pvtCountryCode + CStr(pvtGame).PadLeft(3, "0"c) + "TP" + CStr(pvtTurn).PadLeft(3, "0"c)
            OutputFilePath = pvtCountryCode + CStr(pvtGame) + ".TRN"
        End Set
    End Property
    Public Property Tech() As String
        Get
            Return pvtTech
        End Get
        Set(ByVal Value As String)
            pvtTech = Value
        End Set
    End Property
    Public Property Turn() As Short
        Get
            Return pvtTurn
        End Get
        Set(ByVal Value As Short)
            pvtTurn = Value
            ' Only TableName is rebuilt, because the output file name has no turn in it.
            TableName = pvtCountryCode + CStr(pvtGame).PadLeft(3, "0"c) + "TP" + CStr(pvtTurn).PadLeft(3, "0"c)
        End Set
    End Property

    Public Event IndexChanged()
    Private pvtIndex As Short
    ''' <summary>
    ''' The current order's position in Orders. Move methods and MoveOrderTo set it through this
    ''' setter, which marks that order Active and raises IndexChanged; the setter has no range
    ''' check, so a value outside the list throws in UpdateActive.
    ''' </summary>
    Public Property Index() As Short
        Get
            Return pvtIndex
        End Get
        Set(ByVal Value As Short)
            pvtIndex = Value
            UpdateActive()
            RaiseEvent IndexChanged()
        End Set
    End Property

    Private pvtTableName As String
    Public Property TableName() As String
        Get
            Return pvtTableName
        End Get
        Set(ByVal Value As String)
            pvtTableName = Value
        End Set
    End Property

    Private pvtOutputFilePath As String
    Public Property OutputFilePath() As String
        Get
            Return pvtOutputFilePath
        End Get
        Set(ByVal Value As String)
            pvtOutputFilePath = Value
        End Set
    End Property

    ''' <summary>
    ''' Counts the orders whose DoubleOrder is True. Each one takes an extra number, so Orders.Count
    ''' plus this result gives the highest order number. Returns 0 if enumeration fails.
    ''' </summary>
    Public Function CountDoubleOrders() As Short
        Dim counter As Short

        Try
            counter = 0
            For Each tempOrder As Order In Orders
                If tempOrder.DoubleOrder Then
                    counter += 1
                End If
            Next

            Return counter
        Catch ex As Exception
            MessageBox.Show("An error occured while executing: OrderSheet.CountDoubleOrders()" + ControlChars.CrLf + _
                            "Type: " + ex.GetType.ToString + ControlChars.CrLf + _
                            "Message: " + ex.Message, _
                            "Error", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Error)
            Return 0
        End Try
    End Function

    Public Sub Validate()

    End Sub

    ''' <summary>
    ''' Writes the whole sheet again on every call. It either replaces the rows of an existing table
    ''' or creates the table and its IndexTable entry, then inserts one row per order.
    ''' </summary>
    Public Sub Save()
        ' Declared outside the Try, so that Finally closes it, also after a failed command.
        Dim MyConnection As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=|DataDirectory|\Sheets.mdb")
        Try
            Dim MyCommand As OleDbCommand = MyConnection.CreateCommand
            MyConnection.Open()

            ' The in-memory Helper.IndexTable, not the database, decides whether the sheet's table
            ' is treated as existing.
            Dim arrayOrigin As Array = Helper.IndexTable.Select("TableName = '" + pvtTableName + "'")
            If arrayOrigin.Length > 0 Then
                ' All old rows are removed so that the inserts below leave exactly the current
                ' orders, including after deletions.
                MyCommand.CommandText = "DELETE FROM " + pvtTableName
                MyCommand.ExecuteNonQuery()
                ' The order count goes into the SQL text as a number, while the table name is
                ' passed as a parameter.
                MyCommand.CommandText = "UPDATE IndexTable " + _
                                        "SET Orders=" + CStr(Orders.Count) + " " + _
                                        "WHERE TableName=?"
                ' If(…, "") replaces Nothing with an empty string, so that the placeholder always
                ' receives a value.
                MyCommand.Parameters.AddWithValue("TableName", If(pvtTableName, ""))
                MyCommand.ExecuteNonQuery()
                ' Cleared because the same command object runs the order statements next, and
                ' those carry no parameters.
                MyCommand.Parameters.Clear()
            Else
                ' One integer key per order plus 34 text argument columns; OrderNumber is the
                ' primary key, so two orders with the same number would make an insert fail.
                MyCommand.CommandText = "CREATE TABLE " + pvtTableName + " (OrderNumber Integer PRIMARY KEY, " + _
                                         "OrderName Text, " + _
                                         "Arg1 Text, " + _
                                         "Arg2 Text, " + _
                                         "Arg3 Text, " + _
                                         "Arg4 Text, " + _
                                         "Arg5 Text, " + _
                                         "Arg6 Text, " + _
                                         "Arg7 Text, " + _
                                         "Arg8 Text, " + _
                                         "Arg9 Text, " + _
                                         "Arg10 Text, " + _
                                         "Arg11 Text, " + _
                                         "Arg12 Text, " + _
                                         "Arg13 Text, " + _
                                         "Arg14 Text, " + _
                                         "Arg15 Text, " + _
                                         "Arg16 Text, " + _
                                         "Arg17 Text, " + _
                                         "Arg18 Text, " + _
                                         "Arg19 Text, " + _
                                         "Arg20 Text, " + _
                                         "Arg21 Text, " + _
                                         "Arg22 Text, " + _
                                         "Arg23 Text, " + _
                                         "Arg24 Text, " + _
                                         "Arg25 Text, " + _
                                         "Arg26 Text, " + _
                                         "Arg27 Text, " + _
                                         "Arg28 Text, " + _
                                         "Arg29 Text, " + _
                                         "Arg30 Text, " + _
                                         "Arg31 Text, " + _
                                         "Arg32 Text, " + _
                                         "Arg33 Text, " + _
                                         "Arg34 Text" + _
                                         ")"
                MyCommand.ExecuteNonQuery()
                MyCommand.CommandText = "INSERT INTO IndexTable " + _
                                        "VALUES (?, ?, ?, ?, ?, ?, ?)"
                ' OleDb placeholders are positional, so these seven values must stay in the column
                ' order of IndexTable; the names are only labels.
                MyCommand.Parameters.AddWithValue("TableName", If(pvtTableName, ""))
                MyCommand.Parameters.AddWithValue("Game", CInt(pvtGame))
                MyCommand.Parameters.AddWithValue("Country", If(pvtCountry, ""))
                MyCommand.Parameters.AddWithValue("Tech", If(pvtTech, ""))
                MyCommand.Parameters.AddWithValue("Turn", CInt(pvtTurn))
                MyCommand.Parameters.AddWithValue("Account", pvtAccount)
                MyCommand.Parameters.AddWithValue("Orders", Orders.Count)
                MyCommand.ExecuteNonQuery()
                MyCommand.Parameters.Clear()
            End If

            ' Each order builds its own statement, which the same open connection runs in list
            ' order.
            For Each tempOrder As Order In Orders
                MyCommand.CommandText = tempOrder.GetSQLStatement
                MyCommand.ExecuteNonQuery()
            Next

            ' Reached only if every command above succeeded; any exception jumps to the Catch and
            ' leaves HasChanges as it was.
            HasChanges = False

            MessageBox.Show("Orders saved succesfully.", _
                            "Information", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show("An error occured while executing: OrderSheet.Save()" + ControlChars.CrLf + _
                            "Type: " + ex.GetType.ToString + ControlChars.CrLf + _
                            "Message: " + ex.Message,
                            "Error",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Error)
        Finally
            MyConnection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Checks the order total against the turn's limit, asks for confirmation when the total is not
    ''' a multiple of 30, saves, then writes every order's text to a file the user picks.
    ''' </summary>
    Public Sub Export()
        Try
            Dim OrderLimit As Short
            ' The limit grows with the turn: below 25 it is 60, from 25 to 48 it is 90, and from
            ' 49 on it is 120.
            If pvtTurn < 25 Then
                OrderLimit = 60
            ElseIf pvtTurn < 49 Then
                OrderLimit = 90
            Else
                OrderLimit = 120
            End If

            ' The total counts double orders twice. For example, at turn 30, 85 orders with 6
            ' doubles give 91, which is more than 90, so the export stops.
            If Orders.Count + CountDoubleOrders() > OrderLimit Then
                MessageBox.Show("You have entered " + CStr(Orders.Count + CountDoubleOrders()) + " orders. You can only submit " + CStr(OrderLimit) + " orders in Tech Period " + CStr(pvtTurn) + ".", _
                                            "Error", _
                                            MessageBoxButtons.OK, _
                                            MessageBoxIcon.Error)
                Return
            End If

            ' Dividing with / gives a Double, which equals its CInt only for exact multiples of
            ' 30. For example, 75 gives 2.5 against 2, so the question appears; AndAlso shows the
            ' dialog only when the total is not a multiple.
            If (Orders.Count + CountDoubleOrders()) / 30 <> CInt((Orders.Count + CountDoubleOrders()) / 30) AndAlso _
               MessageBox.Show("You have entered " + CStr(Orders.Count + CountDoubleOrders()) + " orders. This is not a multiple of 30. Are you sure you want to export?", _
                    "Question",
                    MessageBoxButtons.YesNo,
                    MessageBoxIcon.Question) = DialogResult.No Then
                Return
            End If

            ' Save handles its own errors, so the export goes on even when saving failed, after
            ' Save has shown its message.
            Save()

            Dim myDialog As SaveFileDialog
            myDialog = New SaveFileDialog

            myDialog.FileName = pvtOutputFilePath
            myDialog.InitialDirectory = Helper.DefaultOutputDir
            myDialog.AddExtension = True
            myDialog.DefaultExt = ".TRN"
            myDialog.Filter = "Victory Turn Sheets|*.TRN"

            Dim myresponse As DialogResult
            myresponse = myDialog.ShowDialog()
            ' Cancelling the dialog ends the export before any file is opened.
            If myresponse <> DialogResult.OK Then
                Return
            End If

            Dim MyStream As New System.IO.StreamWriter(myDialog.FileName)
            ' Keeps everything up to the last backslash. For example, "D:\Out\AB7.TRN" stores
            ' "D:\Out\" as the next default folder.
            My.Settings.DefaultOutputDir = Left(myDialog.FileName, InStrRev(myDialog.FileName, "\"))

            ' The file holds the orders in list order, each order's text written one after another
            ' with nothing added between them.
            For Each tempOrder As Order In Orders
                MyStream.Write(tempOrder.GetOutputText(pvtAccount, pvtGame, pvtCountryCode))
            Next

            MyStream.Close()
        Catch ex As Exception
            MessageBox.Show("An error occured while executing: OrderSheet.Export()" + ControlChars.CrLf + _
                            "Type: " + ex.GetType.ToString + ControlChars.CrLf + _
                            "Message: " + ex.Message,
                            "Error",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Error)
        End Try
    End Sub

    Public Sub MoveFirst()
        Index = 0
    End Sub

    Public Sub MovePrevious()
        ' Moving back from the first order wraps to the last.
        If pvtIndex = 0 Then
            Index = Orders.Count - 1
        Else
            Index = pvtIndex - 1
        End If
    End Sub

    Public Sub MoveNext()
        ' Moving on from the last order wraps to the first.
        If pvtIndex = Orders.Count - 1 Then
            Index = 0
        Else
            Index = pvtIndex + 1
        End If
    End Sub

    Public Sub MoveLast()
        Index = Orders.Count - 1
    End Sub

    ''' <summary>
    ''' Goes to the order with that number, as the position box and the list show it: a double order
    ''' holds its number and the next. One past the last number adds an order at the end.
    ''' </summary>
    Public Sub MoveTo(ByVal Number As Short)
        ' A number past the current highest appends one blank order; the append skips Renumber, so
        ' OrderListChanged is not raised and HasChanges is not set.
        If Number > Orders.Count + CountDoubleOrders() Then Orders.Add(New Order(Me, Number))
        ' Searching from the end finds the last order whose number is not above Number. For
        ' example, with numbers 1, 2 (double) and 4, MoveTo(3) skips 4 and stops at the double
        ' order in position 1.
        For i As Short = Orders.Count - 1 To 0 Step -1
            If Orders(i).OrderNumber <= Number Then
                Index = i
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Takes SourceOrder out of its place and puts it at TargetOrder's position, shifting the
    ''' orders in between by one, then renumbers and selects the moved order.
    ''' </summary>
    Public Sub MoveOrderTo(ByVal SourceOrder As Order, ByVal TargetOrder As Order)
        Try
            Dim intSource As Short = Orders.IndexOf(SourceOrder)
            Dim intTarget As Short = Orders.IndexOf(TargetOrder)

            Dim i As Short

            If intSource < intTarget Then
                ' Move down
                For i = intSource To intTarget - 1
                    ' Each order in between moves up one place. For example, source 1 and target 4
                    ' copy 2→1, 3→2 and 4→3, then put the source at 4.
                    Orders(i) = Orders(i + 1)
                Next

                Orders(intTarget) = SourceOrder
            Else
                ' Move up
                For i = intSource To intTarget + 1 Step -1
                    ' Each order in between moves down one place. For example, source 5 and target
                    ' 2 copy 4→5, 3→4 and 2→3; when source equals target, the loop does not run.
                    Orders(i) = Orders(i - 1)
                Next

                Orders(intTarget) = SourceOrder
            End If

            Renumber()

            ' The selection follows the moved order to its new position.
            Index = intTarget
        Catch ex As Exception
            MessageBox.Show("An error occured while executing: OrderSheet.MoveOrderTo(SourceOrder, TargetOrder)" + ControlChars.CrLf + _
                            "Type: " + ex.GetType.ToString + ControlChars.CrLf + _
                            "Message: " + ex.Message + ControlChars.CrLf + _
                            "Additional information: " + ControlChars.CrLf + _
                            ControlChars.Tab + "SourceOrder.OrderNumber: " + CStr(SourceOrder.OrderNumber) + ControlChars.CrLf + _
                            ControlChars.Tab + "TargetOrder.OrderNumber: " + CStr(TargetOrder.OrderNumber), _
                            "Error", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Error)
        End Try
    End Sub

    Public Sub Insert()
        Try
            ' The blank order goes in at the current position, so it becomes the current order and
            ' the previous current order moves down one. The position passed as its number is
            ' replaced by Renumber.
            Orders.Insert(pvtIndex, New Order(Me, pvtIndex))
            UpdateActive()
            Renumber()

            HasChanges = True
        Catch ex As Exception
            MessageBox.Show("An error occured while executing: OrderSheet.Insert()" + ControlChars.CrLf + _
                            "Type: " + ex.GetType.ToString + ControlChars.CrLf + _
                            "Message: " + ex.Message, _
                            "Error", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Error)
        End Try
    End Sub
    Public Sub Insert(ByVal intNum As Short)
        Try
            ' pvtIndex is not adjusted, so the Active mark stays at the same position rather than
            ' with the same order when intNum is at or before it.
            Orders.Insert(intNum, New Order(Me, intNum))
            Renumber()

            HasChanges = True
        Catch ex As Exception
            MessageBox.Show("An error occured while executing: OrderSheet.Insert(" + CStr(intNum) + ")" + ControlChars.CrLf + _
                            "Type: " + ex.GetType.ToString + ControlChars.CrLf + _
                            "Message: " + ex.Message, _
                            "Error", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Error)
        End Try
    End Sub
    Public Sub Insert(ByVal intNum As Short, ByVal MyOrders() As Order)
        Try
            ' The array's orders go in as a block starting at intNum, keeping their array order;
            ' as with Insert(intNum), the current position is not shifted.
            Orders.InsertRange(intNum, MyOrders)
            Renumber()

            HasChanges = True
        Catch ex As Exception
            MessageBox.Show("An error occured while executing: OrderSheet.Insert(" + CStr(intNum) + ", MyOrders())" + ControlChars.CrLf + _
                            "Type: " + ex.GetType.ToString + ControlChars.CrLf + _
                            "Message: " + ex.Message + ControlChars.CrLf + _
                            "Additional information: " + ControlChars.CrLf + _
                            ControlChars.Tab + "MyOrders.Length: " + CStr(MyOrders.Length), _
                             "Error", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Error)
        End Try
    End Sub

    Public Sub Remove()
        Try
            ' Removes the current order; if it was last, the index steps back one. For example,
            ' with 5 orders and index 4, the index becomes 3. Removing the only order leaves the
            ' index at -1, and UpdateActive then throws into the Catch.
            Orders.RemoveAt(pvtIndex)
            If pvtIndex >= Orders.Count Then
                pvtIndex = pvtIndex - 1
            End If
            UpdateActive()
            Renumber()

            HasChanges = True
        Catch ex As Exception
            MessageBox.Show("An error occured while executing: OrderSheet.Remove()" + ControlChars.CrLf + _
                            "Type: " + ex.GetType.ToString + ControlChars.CrLf + _
                            "Message: " + ex.Message, _
                            "Error", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Error)
        End Try
    End Sub
    Public Sub Remove(ByVal intNum As Short)
        Try
            ' Removing an order before the current one leaves pvtIndex unchanged, so the Active
            ' mark moves to the order that followed.
            Orders.RemoveAt(intNum)
            ' As in Remove(), the index stays inside the list when the last order was current.
            If pvtIndex >= Orders.Count Then pvtIndex = Orders.Count - 1
            UpdateActive()
            Renumber()

            HasChanges = True
        Catch ex As Exception
            MessageBox.Show("An error occured while executing: OrderSheet.Remove(" + CStr(intNum) + ", MyOrders())" + ControlChars.CrLf + _
                            "Type: " + ex.GetType.ToString + ControlChars.CrLf + _
                            "Message: " + ex.Message, _
                             "Error", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Error)
        End Try
    End Sub

    Public Event OrderListChanged()
    ''' <summary>
    ''' Numbers orders from 1 in list order, and a double order uses two numbers. For example, A, B
    ''' (double) and C become 1, 2 and 4. It must run after any change to the list or to DoubleOrder
    ''' so that MoveTo's search and the saved keys stay consistent.
    ''' </summary>
    Public Sub Renumber()
        Dim i As Short
        Dim TempNumber As Short

        For i = 0 To Orders.Count - 1
            TempNumber += 1
            Orders(i).OrderNumber = TempNumber
            If Orders(i).DoubleOrder Then
                TempNumber += 1
            End If
        Next

        UpdateActive()
        RaiseEvent OrderListChanged()
    End Sub
    ''' <summary>
    ''' Clears Active on every order, then sets it on the one at pvtIndex, so at most one order is
    ''' Active; an empty list or an index out of range throws.
    ''' </summary>
    Private Sub UpdateActive()
        For Each tempOrder As Order In Orders
            tempOrder.Active = False
        Next

        Orders(pvtIndex).Active = True
    End Sub
End Class
