Namespace My

    ''' <summary>
    ''' The program's settings. User-scoped ones are written by the program and kept by My.Settings.Save and
    ''' on exit; application-scoped ones are read only.
    ''' </summary>
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

#Region "My.Settings Auto-Save Functionality"
        Private Shared addedHandler As Boolean
        Private Shared addedHandlerLockObject As New Object

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub
#End Region

        ''' <summary>
        ''' Mono writes a setting that was never read as an empty value, which it can't read back, so each
        ''' value is read, and set again, before a save.
        ''' </summary>
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each SettingProperty As Global.System.Configuration.SettingsProperty In Me.Properties
                Me(SettingProperty.Name) = Me(SettingProperty.Name)
            Next
        End Sub

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property DisclaimerAgreed() As Boolean
            Get
                Return CType(Me("DisclaimerAgreed"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("DisclaimerAgreed") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("This program is an unofficial aid for entering orders. It is offered as it is, without any warranty: check every turn file before you send it. Its authors are not responsible for orders that are lost, wrong or late.")> _
        Public ReadOnly Property DisclaimerText() As String
            Get
                Return CType(Me("DisclaimerText"), String)
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property OpenLastSheet() As Boolean
            Get
                Return CType(Me("OpenLastSheet"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("OpenLastSheet") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property LastSheet() As String
            Get
                Return CType(Me("LastSheet"), String)
            End Get
            Set(ByVal value As String)
                Me("LastSheet") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property DefaultOutputDir() As String
            Get
                Return CType(Me("DefaultOutputDir"), String)
            End Get
            Set(ByVal value As String)
                Me("DefaultOutputDir") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("30")> _
        Public Property DefaultOrders() As Integer
            Get
                Return CType(Me("DefaultOrders"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("DefaultOrders") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property SaveImportedSheet() As Boolean
            Get
                Return CType(Me("SaveImportedSheet"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("SaveImportedSheet") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Aldoria")> _
        Public Property DefaultCountry() As String
            Get
                Return CType(Me("DefaultCountry"), String)
            End Get
            Set(ByVal value As String)
                Me("DefaultCountry") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("American")> _
        Public Property DefaultTech() As String
            Get
                Return CType(Me("DefaultTech"), String)
            End Get
            Set(ByVal value As String)
                Me("DefaultTech") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property DefaultGame() As Integer
            Get
                Return CType(Me("DefaultGame"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("DefaultGame") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property LatestTurn() As Integer
            Get
                Return CType(Me("LatestTurn"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("LatestTurn") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Account() As Integer
            Get
                Return CType(Me("Account"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Account") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=|DataDirectory|\VOEP.mdb"), Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString)> _
        Public ReadOnly Property VOEPConnectionString() As String
            Get
                Return CType(Me("VOEPConnectionString"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=|DataDirectory|\Sheets.mdb"), Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString)> _
        Public ReadOnly Property SheetsConnectionString() As String
            Get
                Return CType(Me("SheetsConnectionString"), String)
            End Get
        End Property

    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.VOEP.My.MySettings
            Get
                Return Global.VOEP.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
