' Lists the saved order sheets recorded in IndexTable as a tree grouped by country and game, and
' lets the user open one sheet or delete or rename sheets. LoadList rebuilds the tree from a fresh
' fill of IndexTable when the form loads and after every change. The menu handlers check that
' in-memory table for name clashes before they touch the Jet database. In Manage mode each turn
' node carries the context menu: its items delete a sheet or change its turn, country or game. A
' change updates the index row, copies the sheet table under the new name, restores its key and
' drops the old table. In Open mode a double-click loads the chosen sheet into SheetInfo and
' closes the form with OK.
Imports System.Data.OleDb

Public Class Manage

    ''' <summary>
    ''' Set once by a constructor. It decides whether a double-click opens a sheet (Open) and
    ''' whether LoadList gives turn nodes the context menu (Manage).
    ''' </summary>
    Private pvtManageMode As ManageMode
    ''' <summary>
    ''' Only the second constructor sets this, and tvwList_MouseDoubleClick fills its fields.
    ''' </summary>
    Private SheetInfo As OpenOrderSheetInfo
    ''' <summary>
    ''' Read by mitChangeCountry_Click after the ChangeCountry dialog, which is given this form,
    ''' closes with OK. The value must equal a Country value in CountriesTable.
    ''' </summary>
    Public strNewCountryName As String = ""

    Public Sub New(ByVal ManageMode As ManageMode)
        InitializeComponent()
        pvtManageMode = ManageMode
        If pvtManageMode = ManageMode.Open Then
            ' The handler is attached here rather than with Handles, so double-click opens a sheet
            ' only in Open mode.
            AddHandler tvwList.NodeMouseDoubleClick, AddressOf tvwList_MouseDoubleClick
        End If
    End Sub

    Public Sub New(ByVal ManageMode As ManageMode, ByRef SheetInfo As OpenOrderSheetInfo)
        InitializeComponent()
        pvtManageMode = ManageMode
        If pvtManageMode = ManageMode.Open Then
            AddHandler tvwList.NodeMouseDoubleClick, AddressOf tvwList_MouseDoubleClick
        End If
        Me.SheetInfo = SheetInfo
        Me.Text = "Select sheet to open"
    End Sub

    Private Sub Manage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This first fill of IndexTable is what the menu handlers later search for duplicate
        ' names.
        LoadList()
    End Sub

    Private Sub Manage_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        tvwList.Nodes.Clear()
    End Sub

    Private Sub mitDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mitDelete.Click
        Dim dbConnection As New OleDbConnection
        Dim dbCommand As New OleDbCommand
        ' Only turn nodes carry the menu, and tvwList_MouseClick selects the node that was
        ' clicked, so the parent is the country and game group. Its name is saved now because
        ' LoadList replaces every node.
        Dim strCountry As String = tvwList.SelectedNode.Parent.Name
        dbConnection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=|DataDirectory|\Sheets.mdb"
        dbConnection.Open()
        ' The connection is closed whether the commands succeed or fail.
        Try
            dbCommand.Connection = dbConnection
            dbCommand.CommandText = "DELETE FROM IndexTable WHERE TableName=?"
            ' The index row goes first, then the sheet's own table is dropped under the same name.
            dbCommand.Parameters.AddWithValue("TableName", tvwList.SelectedNode.Name)
            dbCommand.ExecuteNonQuery()
            dbCommand.Parameters.Clear()
            dbCommand.CommandText = "DROP TABLE " & tvwList.SelectedNode.Name
            dbCommand.ExecuteNonQuery()
        Finally
            dbConnection.Close()
        End Try

        LoadList()
        ' LoadList leaves every group collapsed. The old group is expanded again only if it still
        ' exists, because deleting its last sheet removes it.
        If tvwList.Nodes.Find(strCountry, True).Length > 0 Then _
            tvwList.Nodes.Find(strCountry, True)(0).Expand()
    End Sub

    Private Sub mitChangeTurn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mitChangeTurn.Click
        Dim dbConnection As OleDbConnection
        Dim dbCommand As OleDbCommand
        Dim intTurn As Short
        Dim strCountry As String = tvwList.SelectedNode.Parent.Name
        Dim strFilter As String
        Dim strNewName As String = ""
        Dim strInput As String = ""
        Dim arrMatches As Array

        Try
            strInput = InputBox("Enter new turn number:", "Changing Turn Sheet")
            ' Cancel returns "", whose conversion throws InvalidCastException and exits without a
            ' message. Text that is not a number shows the message. A number too large for Short
            ' fails on assignment and exits quietly through the Catch.
            intTurn = CType(strInput, Integer)
            If intTurn > 0 And intTurn < 74 Then
                ' Left(name, 10) keeps everything before the three turn digits. For example,
                ' ABCDE012TP007 with turn 5 becomes ABCDE012TP plus "0", "0" and "5", giving
                ' ABCDE012TP005.
                strNewName = Strings.Left(tvwList.SelectedNode.Name, 10)
                If intTurn < 10 Then strNewName = strNewName & "0"
                If intTurn < 100 Then strNewName = strNewName & "0"
                strNewName = strNewName & CStr(intTurn)
            Else
                MessageBox.Show("Valid turn numbers are 1-73", "Invalid number", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        Catch exError As Exception
            If TypeOf exError Is InvalidCastException And strInput <> "" Then
                MessageBox.Show("Please enter a number!", "Invalid entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            Exit Sub
        End Try

        strFilter = "TableName = '" & strNewName & "'"
        ' IndexTable holds the rows from the last LoadList, so a new name that is already listed
        ' is refused before any database change.
        arrMatches = IndexTable.Select(strFilter)
        If arrMatches.Length > 0 Then
            MessageBox.Show("Ordersheet already exists!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        dbConnection = New OleDbConnection
        dbCommand = New OleDbCommand
        dbConnection.ConnectionString = _
            "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=|DataDirectory|\Sheets.mdb"
        dbConnection.Open()
        Try
            dbCommand.Connection = dbConnection
            ' OleDb parameters are bound by position to the ? marks, not by name, so the
            ' AddWithValue calls must follow this order.
            dbCommand.CommandText = "UPDATE IndexTable SET Turn=?, TableName=? WHERE TableName=?"
            dbCommand.Parameters.AddWithValue("Turn", intTurn)
            dbCommand.Parameters.AddWithValue("NewTableName", strNewName)
            dbCommand.Parameters.AddWithValue("TableName", tvwList.SelectedNode.Name)
            dbCommand.ExecuteNonQuery()
            dbCommand.Parameters.Clear()
            ' The sheet's rows are copied into a table under the new name, and the old table is
            ' dropped only after the copy and the key succeed.
            dbCommand.CommandText = "SELECT * INTO " & strNewName & " FROM " & tvwList.SelectedNode.Name
            dbCommand.ExecuteNonQuery()
            ' SELECT INTO creates the new table without keys, so the OrderNumber primary key is
            ' added again here, as in mitChangeCountry_Click.
            dbCommand.CommandText = "ALTER TABLE " & strNewName & " ADD PRIMARY KEY (OrderNumber)"
            dbCommand.ExecuteNonQuery()
            dbCommand.CommandText = "DROP TABLE " & tvwList.SelectedNode.Name
            dbCommand.ExecuteNonQuery()
        Finally
            dbConnection.Close()
        End Try

        LoadList()
        If tvwList.Nodes.Find(strCountry, True).Length > 0 Then _
            tvwList.Nodes.Find(strCountry, True)(0).Expand()
    End Sub

    Private Sub mitChangeCountry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mitChangeCountry.Click

        Dim frmChangeCountry As ChangeCountry
        Dim rslt As DialogResult
        Dim strCountry As String = tvwList.SelectedNode.Parent.Name
        Dim arrMatches As Array
        Dim strFilter, strCode As String
        Dim strNewName As String = ""

        frmChangeCountry = New ChangeCountry(Me)
        rslt = frmChangeCountry.ShowDialog(Me)
        If rslt = Windows.Forms.DialogResult.OK Then
            ' The entered name must match a CountriesTable row. That row's Code becomes the new
            ' table-name prefix.
            ' Single quotes are doubled for the filter expression, as in Helper.CheckIfTableExist.
            strFilter = "Country = '" & Replace(strNewCountryName, "'", "''") & "'"
            ' Select returns the matching DataRows. The first match supplies the Code that
            ' replaces the name's leading characters.
            arrMatches = CountriesTable.Select(strFilter)
            If arrMatches.Length = 0 Then
                MessageBox.Show("Please enter a valid country name", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            strCode = arrMatches(0)("Code")
            ' Right(name, 8) keeps the game, "TP" and the turn. For example, code FGHIJ with
            ' ABCDE012TP005 gives FGHIJ012TP005.
            strNewName = strCode & Strings.Right(tvwList.SelectedNode.Name, 8)
            strFilter = "TableName = '" & strNewName & "'"
            arrMatches = IndexTable.Select(strFilter)
            If arrMatches.Length > 0 Then
                MessageBox.Show("Ordersheet already exists!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim dbConnection As New OleDbConnection
            Dim dbCommand As New OleDbCommand
            dbConnection.ConnectionString = _
                "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=|DataDirectory|\Sheets.mdb"
            dbConnection.Open()
            Try
                dbCommand.Connection = dbConnection
                dbCommand.CommandText = "UPDATE IndexTable SET Country=?, TableName=? WHERE TableName=?"
                ' The Country column gets the name as entered, while the table name gets the
                ' matching row's Code.
                dbCommand.Parameters.AddWithValue("Country", strNewCountryName)
                dbCommand.Parameters.AddWithValue("NewTableName", strNewName)
                dbCommand.Parameters.AddWithValue("TableName", tvwList.SelectedNode.Name)
                dbCommand.ExecuteNonQuery()
                dbCommand.Parameters.Clear()
                dbCommand.CommandText = "SELECT * INTO " & strNewName & " FROM " & tvwList.SelectedNode.Name
                dbCommand.ExecuteNonQuery()
                dbCommand.CommandText = "ALTER TABLE " & strNewName & " ADD PRIMARY KEY (OrderNumber)"
                dbCommand.ExecuteNonQuery()
                dbCommand.CommandText = "DROP TABLE " & tvwList.SelectedNode.Name
                dbCommand.ExecuteNonQuery()
            Finally
                dbConnection.Close()
            End Try

            LoadList()
            ' The sheet has moved to another group, so the old group may be gone. Only an existing
            ' group is expanded again.
            If tvwList.Nodes.Find(strCountry, True).Length > 0 Then _
                tvwList.Nodes.Find(strCountry, True)(0).Expand()
        End If
    End Sub

    Private Sub mitChangeGame_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mitChangeGame.Click
        Dim dbConnection As OleDbConnection
        Dim dbCommand As OleDbCommand
        Dim intGame As Short
        Dim strCountry As String = tvwList.SelectedNode.Parent.Name
        Dim strFilter As String
        Dim arrMatches As Array
        Dim strNewName As String = ""
        Dim strInput As String = ""

        Try
            strInput = InputBox("Enter new game number:", "Changing Turn Sheet")
            ' Empty, non-numeric or oversized input follows the same paths as in
            ' mitChangeTurn_Click.
            intGame = CType(strInput, Integer)
            ' The game takes three digits in the table name, as in the New sheet dialog.
            If intGame < 0 Or intGame > 999 Then
                MessageBox.Show("Valid game numbers are 0-999", "Invalid number", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            strNewName = Strings.Left(tvwList.SelectedNode.Name, 5).ToUpper
            If intGame < 10 Then strNewName = strNewName & "0"
            If intGame < 100 Then strNewName = strNewName & "0"
            ' Left(name, 5) is upper-cased, the game is padded to three digits, and "TP" plus the
            ' last three characters are kept. For example, ABCDE012TP005 with game 7 gives
            ' ABCDE007TP005.
            strNewName = strNewName & CStr(intGame) & "TP" & Strings.Right(tvwList.SelectedNode.Name, 3)
            strFilter = "TableName = '" & strNewName & "'"
            ' The duplicate check sits inside the Try here, so an error from Select also exits
            ' quietly.
            arrMatches = IndexTable.Select(strFilter)
            If arrMatches.Length > 0 Then
                MessageBox.Show("Ordersheet already exists!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        Catch exError As Exception
            If TypeOf exError Is InvalidCastException And strInput <> "" Then
                MessageBox.Show("Please enter a number!", "Invalid entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            Exit Sub
        End Try

        dbConnection = New OleDbConnection
        dbCommand = New OleDbCommand
        dbConnection.ConnectionString = _
            "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=|DataDirectory|\Sheets.mdb"
        dbConnection.Open()
        Try
            dbCommand.Connection = dbConnection
            dbCommand.CommandText = "UPDATE IndexTable SET Game=?, TableName=? WHERE TableName=?"
            dbCommand.Parameters.AddWithValue("Game", intGame)
            dbCommand.Parameters.AddWithValue("NewTableName", strNewName)
            dbCommand.Parameters.AddWithValue("TableName", tvwList.SelectedNode.Name)
            dbCommand.ExecuteNonQuery()
            dbCommand.Parameters.Clear()
            dbCommand.CommandText = "SELECT * INTO " & strNewName & " FROM " & tvwList.SelectedNode.Name
            dbCommand.ExecuteNonQuery()
            ' SELECT INTO creates the new table without keys, so the OrderNumber primary key is
            ' added again here, as in mitChangeCountry_Click.
            dbCommand.CommandText = "ALTER TABLE " & strNewName & " ADD PRIMARY KEY (OrderNumber)"
            dbCommand.ExecuteNonQuery()
            dbCommand.CommandText = "DROP TABLE " & tvwList.SelectedNode.Name
            dbCommand.ExecuteNonQuery()
        Finally
            dbConnection.Close()
        End Try

        LoadList()
        If tvwList.Nodes.Find(strCountry, True).Length > 0 Then _
            tvwList.Nodes.Find(strCountry, True)(0).Expand()
    End Sub

    Private Sub tvwList_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvwList.NodeMouseClick
        ' NodeMouseClick also fires on right-click. Selecting the node here makes the context menu
        ' act on the node under the mouse, not on an older selection.
        tvwList.SelectedNode = e.Node
    End Sub

    Private Sub tvwList_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs)
        Dim strFilter As String
        Dim arrMatches As Array
        Dim dbConnection As OleDbConnection
        Dim dbCommand As OleDbCommand
        Dim dbDataAdapter As OleDbDataAdapter
        Dim dtTable As DataTable

        strFilter = "TableName = '" & e.Node.Name & "'"
        ' Node names are table names for turn nodes and "Country Game" text for group nodes, so
        ' this filter matches only turn nodes.
        arrMatches = IndexTable.Select(strFilter)
        ' A country and game node names no sheet: only a turn node opens one.
        If arrMatches.Length = 0 Then Exit Sub

        SheetInfo.Account = arrMatches(0)("Account")
        SheetInfo.Game = arrMatches(0)("Game")
        SheetInfo.Country = arrMatches(0)("Country")
        SheetInfo.Tech = arrMatches(0)("Tech")
        SheetInfo.Turn = arrMatches(0)("Turn")
        SheetInfo.Length = arrMatches(0)("Orders")

        ' The chosen table name is saved in the application settings.
        My.Settings.LastSheet = arrMatches(0)("TableName")

        dbConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=|DataDirectory|\Sheets.mdb")
        dbCommand = New OleDbCommand("SELECT * FROM(" & arrMatches(0)("TableName").ToString & ")")
        dbCommand.Connection = dbConnection
        dbDataAdapter = New OleDbDataAdapter(dbCommand)
        dtTable = New DataTable

        ' Fill opens the closed connection for the query and closes it again, so no explicit Open
        ' or Close is needed.
        dbDataAdapter.Fill(dtTable)
        ' Select with no filter returns every row of the sheet as an array.
        SheetInfo.Table = dtTable.Select
        ' Setting OK tells the caller that SheetInfo now holds a sheet.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub LoadList()
        Dim dtrIndex As DataRow
        Dim tnCountry As TreeNode
        Dim tnTurn As TreeNode

        tvwList.Nodes.Clear()
        Me.IndexTableAdapter.Fill(IndexTable)
        For Each dtrIndex In IndexTable.Rows
            ' Rows are grouped by "Country Game". For example, Country X with Game 12 goes under
            ' the node named "X 12", which is created the first time that key is met.
            If tvwList.Nodes.Find(dtrIndex("Country").ToString & " " & dtrIndex("Game").ToString, True).Length = 0 Then
                tnCountry = New TreeNode(dtrIndex("Country").ToString & " " & dtrIndex("Game").ToString)
                tnCountry.Name = dtrIndex("Country").ToString & " " & dtrIndex("Game").ToString
                tvwList.Nodes.Add(tnCountry)
                ' The turn is padded to two digits, so text sorting puts Turn 05 before Turn 42.
                ' Unpadded, "Turn 5" would sort after "Turn 42".
                tnTurn = tnCountry.Nodes.Add("Turn " & CStr(dtrIndex("Turn")).PadLeft(2, "0"))
                tnTurn.Name = dtrIndex("TableName")
                ' Only turn nodes get the menu, so the delete and change handlers can rely on the
                ' selected node having a parent.
                If pvtManageMode = ManageMode.Manage Then tnTurn.ContextMenuStrip = cmsTreeViewItem
            Else
                tnCountry = tvwList.Nodes.Find(dtrIndex("Country").ToString & " " & dtrIndex("Game").ToString, True)(0)
                tnTurn = tnCountry.Nodes.Add("Turn " & CStr(dtrIndex("Turn")).PadLeft(2, "0"))
                tnTurn.Name = dtrIndex("TableName")
                If pvtManageMode = ManageMode.Manage Then tnTurn.ContextMenuStrip = cmsTreeViewItem
            End If
        Next dtrIndex
        ' Sort orders the groups and the turns within each group by their text.
        tvwList.Sort()
    End Sub

End Class
