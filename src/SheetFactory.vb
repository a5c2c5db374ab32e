Imports System.Data.OleDb

''' <summary>
''' Makes the sheets that MDIParent shows: each dialog fills its sheet info, and a sheet is built
''' from it on OK. A cancelled dialog gives Nothing.
''' </summary>
Public Module SheetFactory

    Public Function CreateNewSheet() As OrderSheet
        Dim SheetInfo As New NewOrderSheetInfo
        Using Dialog As New NewSheet(SheetInfo)
            If Dialog.ShowDialog() <> DialogResult.OK Then Return Nothing
        End Using
        Return New OrderSheet(SheetInfo)
    End Function

    Public Function OpenSheet() As OrderSheet
        Dim SheetInfo As New OpenOrderSheetInfo
        Using Dialog As New Manage(ManageMode.Open, SheetInfo)
            If Dialog.ShowDialog() <> DialogResult.OK Then Return Nothing
        End Using
        Return New OrderSheet(SheetInfo)
    End Function

    ''' <summary>
    ''' Opens a saved sheet by its table name, as a double click in the Open tree does.
    ''' </summary>
    Public Function OpenSheet(ByVal TableName As String) As OrderSheet
        Dim SheetInfo As New OpenOrderSheetInfo
        Dim IndexRow As DataRow = IndexTable.Select("TableName = '" & Replace(TableName, "'", "''") & "'")(0)
        SheetInfo.Account = IndexRow("Account")
        SheetInfo.Game = IndexRow("Game")
        SheetInfo.Country = IndexRow("Country")
        SheetInfo.Tech = IndexRow("Tech")
        SheetInfo.Turn = IndexRow("Turn")
        SheetInfo.Length = IndexRow("Orders")

        Dim SheetTable As New DataTable
        Dim dbCommand As New OleDbCommand("SELECT * FROM(" & IndexRow("TableName").ToString & ")")
        dbCommand.Connection = New OleDbConnection(My.Settings.SheetsConnectionString)
        Dim dbDataAdapter As New OleDbDataAdapter(dbCommand)
        dbDataAdapter.Fill(SheetTable)
        SheetInfo.Table = SheetTable.Select
        Return New OrderSheet(SheetInfo)
    End Function

    Public Function ImportSheet() As OrderSheet
        Dim SheetInfo As New ImportOrderSheetInfo
        Using Dialog As New Global.VOEP.ImportSheet(SheetInfo)
            If Dialog.ShowDialog() <> DialogResult.OK Then Return Nothing
        End Using
        Return New OrderSheet(SheetInfo)
    End Function

End Module
