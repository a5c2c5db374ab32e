' STAND-IN: the Jet OLE DB provider (Microsoft.Jet.OLEDB.4.0), which can't be had here. It offers only
' the members that the program calls and hands the work on to SQLite through Mono.Data.Sqlite: each
' ".mdb" named by Data Source is a SQLite database file. A file that is missing is made, when first
' opened, from the SQL script of the same name (".sql") beside the program. Of Jet's own SQL it
' accepts the two forms that the program sends and SQLite lacks: SELECT * INTO and
' ALTER TABLE ... ADD PRIMARY KEY. It is compiled into the program, where it stands before the
' System.Data types of the same names.
Imports System.IO
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Friend Class OleDbConnection

        Friend ReadOnly Inner As New SqliteConnection
        Public ConnectionString As String

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Sub Open()
            Dim Builder As New Common.DbConnectionStringBuilder
            Builder.ConnectionString = ConnectionString
            Dim DataSource As String = CStr(Builder("Data Source"))
            Dim DataDirectory As String = TryCast(AppDomain.CurrentDomain.GetData("DataDirectory"), String)
            If String.IsNullOrEmpty(DataDirectory) Then DataDirectory = AppDomain.CurrentDomain.BaseDirectory
            DataSource = DataSource.Replace("|DataDirectory|", DataDirectory.TrimEnd("\"c, "/"c) & "\").Replace("\"c, Path.DirectorySeparatorChar)

            Dim Missing As Boolean = Not File.Exists(DataSource)
            Inner.ConnectionString = "Data Source=" & DataSource & ";Version=3"
            Inner.Open()
            If Missing Then
                Dim Script As String = Path.Combine(Path.GetDirectoryName(GetType(OleDbConnection).Assembly.Location), Path.GetFileNameWithoutExtension(DataSource) & ".sql")
                If File.Exists(Script) Then
                    Using Command As SqliteCommand = Inner.CreateCommand
                        Command.CommandText = File.ReadAllText(Script)
                        Command.ExecuteNonQuery()
                    End Using
                End If
            End If
        End Sub

        Public Sub Close()
            Inner.Close()
        End Sub

        Public Function CreateCommand() As OleDbCommand
            Dim Command As New OleDbCommand
            Command.Connection = Me
            Return Command
        End Function
    End Class

    Friend Class OleDbCommand

        Friend ReadOnly Inner As New SqliteCommand
        Public Connection As OleDbConnection
        Public CommandText As String

        Public Sub New()
        End Sub

        Public Sub New(ByVal commandText As String)
            Me.CommandText = commandText
        End Sub

        Public ReadOnly Property Parameters() As SqliteParameterCollection
            Get
                Return Inner.Parameters
            End Get
        End Property

        ''' <summary>
        ''' Binds the command to its connection, with Jet's two forms turned into SQLite's.
        ''' </summary>
        Friend Function Prepared() As SqliteCommand
            Dim Text As String = Regex.Replace(CommandText, "^\s*SELECT\s+\*\s+INTO\s+(\w+)\s+FROM\s+(\w+)\s*$", "CREATE TABLE $1 AS SELECT * FROM $2", RegexOptions.IgnoreCase)
            Text = Regex.Replace(Text, "^\s*ALTER\s+TABLE\s+(\w+)\s+ADD\s+PRIMARY\s+KEY\s*\((\w+)\)\s*$", "CREATE UNIQUE INDEX $1_PrimaryKey ON $1 ($2)", RegexOptions.IgnoreCase)
            Inner.Connection = Connection.Inner
            Inner.CommandText = Text
            Return Inner
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return Prepared.ExecuteNonQuery()
        End Function
    End Class

    Friend Class OleDbDataAdapter

        Private ReadOnly pvtCommand As OleDbCommand

        Public Sub New(ByVal selectCommand As OleDbCommand)
            pvtCommand = selectCommand
        End Sub

        ''' <summary>
        ''' Opens a closed connection for the read and closes it again, as a data adapter does.
        ''' </summary>
        Public Function Fill(ByVal dataTable As DataTable) As Integer
            Dim WasClosed As Boolean = pvtCommand.Connection.Inner.State = ConnectionState.Closed
            If WasClosed Then pvtCommand.Connection.Open()
            Try
                Return New SqliteDataAdapter(pvtCommand.Prepared).Fill(dataTable)
            Finally
                If WasClosed Then pvtCommand.Connection.Close()
            End Try
        End Function
    End Class
End Namespace
