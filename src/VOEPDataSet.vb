''' <summary>
''' The game's reference tables, read from VOEP.mdb. Columns keep the database's order, since the code
''' reads some of them by position.
''' </summary>
Partial Public Class VOEPDataSet
    Inherits DataSet

    ''' <summary>
    ''' Each table is added under the name its own constructor passes to MyBase.New. The adapters
    ''' below use the same names, so Tables("Countries") and a Fill from the database table of that
    ''' name meet the same DataTable. The tables start empty and get rows only when an adapter fills
    ''' them.
    ''' </summary>
    Public Sub New()
        Tables.Add(New BordersDataTable)
        Tables.Add(New ControlOptionsDataTable)
        Tables.Add(New CountriesDataTable)
        Tables.Add(New FerryDataTable)
        Tables.Add(New LabelsDataTable)
        Tables.Add(New OrdersDataTable)
        Tables.Add(New PortsDataTable)
        Tables.Add(New TechDataTable)
    End Sub

    ''' <summary>
    ''' The cast works because CountriesDataTable names itself "Countries". If the two names drift
    ''' apart, Tables returns Nothing and so does this property.
    ''' </summary>
    Public ReadOnly Property Countries() As CountriesDataTable
        Get
            Return CType(Tables("Countries"), CountriesDataTable)
        End Get
    End Property

    Public Class BordersDataTable
        Inherits DataTable

        ''' <summary>
        ''' The column types are fixed before any Fill, so values loaded into these columns take
        ''' these types.
        ''' </summary>
        Public Sub New()
            MyBase.New("Borders")
            Columns.Add("Location", GetType(String))
            Columns.Add("Adjacent", GetType(String))
            Columns.Add("LocType", GetType(String))
        End Sub
    End Class

    Public Class ControlOptionsDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("ControlOptions")
            Columns.Add("ControlType", GetType(String))
            Columns.Add("Options", GetType(String))
        End Sub
    End Class

    Public Class CountriesDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("Countries")
            Columns.Add("Country", GetType(String))
            Columns.Add("Tech", GetType(String))
            Columns.Add("Code", GetType(String))
        End Sub
    End Class

    Public Class FerryDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("Ferry")
            Columns.Add("City", GetType(String))
            Columns.Add("Adjacent", GetType(String))
        End Sub
    End Class

    Public Class LabelsDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("Labels")
            Columns.Add("ID", GetType(Integer))
            Columns.Add("Label", GetType(String))
        End Sub
    End Class

    Public Class OrdersDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("Orders")
            Columns.Add("ShortName", GetType(String))
            Columns.Add("LongName", GetType(String))
            Columns.Add("Help", GetType(String))
            ' The counter adds Arg1Format to Arg34Format after the three name columns, so the
            ' format of argument n sits at column n + 2: Arg1Format at index 3 and Arg34Format at
            ' index 36. Code that reads these columns by position depends on the three columns
            ' before the loop staying in place.
            For intNum As Short = 1 To 34
                Columns.Add("Arg" & intNum & "Format", GetType(String))
            Next
        End Sub
    End Class

    Public Class PortsDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("Ports")
            Columns.Add("Location1", GetType(String))
            Columns.Add("Location2", GetType(String))
        End Sub
    End Class

    Public Class TechDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("Tech")
            Columns.Add("ID", GetType(Integer))
            Columns.Add("Nationality", GetType(String))
            Columns.Add("Type", GetType(String))
            Columns.Add("Name", GetType(String))
            Columns.Add("TechPeriod", GetType(Integer))
        End Sub
    End Class

End Class

Namespace VOEPDataSetTableAdapters

    ''' <summary>
    ''' Fill on any adapter here selects every row of the database table of the same name through
    ''' VOEPConnectionString. With ClearBeforeFill left on, it replaces the rows the DataTable held
    ''' before.
    ''' </summary>
    Public Class BordersTableAdapter
        Inherits TableAdapter

        Public Sub New()
            MyBase.New("Borders", My.Settings.VOEPConnectionString)
        End Sub
    End Class

    Public Class ControlOptionsTableAdapter
        Inherits TableAdapter

        Public Sub New()
            MyBase.New("ControlOptions", My.Settings.VOEPConnectionString)
        End Sub
    End Class

    ''' <summary>
    ''' Filling VOEPDataSet.Countries with this adapter is what gives the Countries property its
    ''' rows. Until then the property returns an empty table.
    ''' </summary>
    Public Class CountriesTableAdapter
        Inherits TableAdapter

        Public Sub New()
            MyBase.New("Countries", My.Settings.VOEPConnectionString)
        End Sub
    End Class

    Public Class FerryTableAdapter
        Inherits TableAdapter

        Public Sub New()
            MyBase.New("Ferry", My.Settings.VOEPConnectionString)
        End Sub
    End Class

    Public Class LabelsTableAdapter
        Inherits TableAdapter

        Public Sub New()
            MyBase.New("Labels", My.Settings.VOEPConnectionString)
        End Sub
    End Class

    Public Class OrdersTableAdapter
        Inherits TableAdapter

        Public Sub New()
            MyBase.New("Orders", My.Settings.VOEPConnectionString)
        End Sub
    End Class

    Public Class PortsTableAdapter
        Inherits TableAdapter

        Public Sub New()
            MyBase.New("Ports", My.Settings.VOEPConnectionString)
        End Sub
    End Class

    Public Class TechTableAdapter
        Inherits TableAdapter

        Public Sub New()
            MyBase.New("Tech", My.Settings.VOEPConnectionString)
        End Sub
    End Class

End Namespace
