''' <summary>
''' The index of saved sheets in Sheets.mdb, one row a sheet, in the column order Save inserts.
''' </summary>
Partial Public Class SheetsDataSet
    Inherits DataSet

    Public Sub New()
        Tables.Add(New IndexTableDataTable)
    End Sub

    Public Class IndexTableDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("IndexTable")
            Columns.Add("TableName", GetType(String))
            Columns.Add("Game", GetType(Integer))
            Columns.Add("Country", GetType(String))
            Columns.Add("Tech", GetType(String))
            Columns.Add("Turn", GetType(Integer))
            Columns.Add("Account", GetType(Integer))
            Columns.Add("Orders", GetType(Integer))
        End Sub
    End Class
End Class

Namespace SheetsDataSetTableAdapters

    Public Class IndexTableTableAdapter
        Inherits TableAdapter

        Public Sub New()
            MyBase.New("IndexTable", My.Settings.SheetsConnectionString)
        End Sub
    End Class
End Namespace
