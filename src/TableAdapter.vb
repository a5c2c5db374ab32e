Imports System.Data.OleDb

''' <summary>
''' Fills a data table with all rows of the database table of the same name.
''' </summary>
Public MustInherit Class TableAdapter

    Private ReadOnly pvtTableName As String
    Private ReadOnly pvtConnectionString As String

    ''' <summary>
    ''' When set, Fill empties the table first, so a repeated Fill replaces the rows.
    ''' </summary>
    Public ClearBeforeFill As Boolean = True

    Protected Sub New(ByVal TableName As String, ByVal ConnectionString As String)
        pvtTableName = TableName
        pvtConnectionString = ConnectionString
    End Sub

    Public Function Fill(ByVal dataTable As DataTable) As Integer
        If ClearBeforeFill Then dataTable.Clear()
        Dim dbCommand As New OleDbCommand("SELECT * FROM " & pvtTableName)
        dbCommand.Connection = New OleDbConnection(pvtConnectionString)
        Return New OleDbDataAdapter(dbCommand).Fill(dataTable)
    End Function
End Class
