Imports System.IO
Imports System.Linq

''' <summary>
''' Runs the program's own windows inside a test. Each test starts with fresh databases and settings
''' in a temporary folder; the modal windows that the program opens are answered, in turn, by the
''' answers the test gives to Run, from a timer on the test's thread.
''' </summary>
Friend Module TestHost

    ''' <summary>
    ''' The texts of the message boxes answered during the last Run.
    ''' </summary>
    Public ReadOnly Messages As New List(Of String)

    Private ReadOnly Answers As New List(Of Func(Of Form, Boolean))
    Private ReadOnly Handled As New HashSet(Of Form)
    Private Depth As Integer
    Private ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "voep-tests-" & Guid.NewGuid.ToString("N"))

    Public ReadOnly Property Settings() As Global.VOEP.My.MySettings
        Get
            Return Global.VOEP.My.MySettings.Default
        End Get
    End Property

    ''' <summary>
    ''' A new data folder (the databases are made from their scripts on first use) and default
    ''' settings, with the disclaimer already agreed to.
    ''' </summary>
    Public Function Fresh() As String
        For Each Window As Form In Application.OpenForms.Cast(Of Form).ToList
            Window.Dispose()
        Next
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", Path.Combine(Root, "settings"))
        Dim Folder As String = Path.Combine(Root, Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Folder)
        AppDomain.CurrentDomain.SetData("DataDirectory", Folder)
        Settings.Reset()
        Settings.DisclaimerAgreed = True
        Helper.SelectedOrders.Clear()
        Helper.ValidationError = False
        Helper.Clipboard.Clear()
        Helper.IndexTable.Clear()
        Return Folder
    End Function

    ''' <summary>
    ''' Starts the main window as the program does, which fills the reference tables.
    ''' </summary>
    Public Function StartProgram(ParamArray Answers() As Func(Of Form, Boolean)) As MDIParent
        Dim MainWindow As New MDIParent
        Run(Sub() MainWindow.Show(), Answers)
        Return MainWindow
    End Function

    ''' <summary>
    ''' Fresh data, the main window started, and a new sheet of the given order count in its editor.
    ''' </summary>
    Public Function NewSheetWindow(ByVal OrderCount As Integer, Optional ByVal Turn As Integer = 1) As Main
        Fresh()
        Settings.DefaultOrders = OrderCount
        Settings.LatestTurn = Turn - 1
        Dim MainWindow As MDIParent = StartProgram()
        Run(Sub() MainWindow.mitNew.PerformClick(), OnForm(Of NewSheet)(Sub(Dialog) Dialog.butOK.PerformClick()))
        Return CType(MainWindow.ActiveMdiChild, Main)
    End Function

    Public Function MainWindowOf(ByVal Editor As Main) As MDIParent
        Return CType(Editor.MdiParent, MDIParent)
    End Function

    ''' <summary>
    ''' File > Save on the editor's sheet, answering its message.
    ''' </summary>
    Public Sub SaveSheet(ByVal Editor As Main)
        Editor.Activate()
        Run(Sub() MainWindowOf(Editor).mitSave.PerformClick(), Reply(DialogResult.OK))
        Assert.Equal({"Orders saved succesfully."}, Messages)
    End Sub

    ''' <summary>
    ''' Leaves a text box, as focus moving on does: it is checked, and on success Validated follows.
    ''' </summary>
    Public Sub Leave(ByVal Box As Control, ParamArray Answers() As Func(Of Form, Boolean))
        Run(Sub()
                Dim Check As New ComponentModel.CancelEventArgs
                Raise(Box, "OnValidating", Check)
                If Not Check.Cancel Then Raise(Box, "OnValidated", EventArgs.Empty)
            End Sub, Answers)
    End Sub

    ''' <summary>
    ''' Runs the action, answering the modal windows it opens with the answers in turn. A message box
    ''' that no answer is left for gets OK; any other window, Cancel.
    ''' </summary>
    Public Sub Run(ByVal Action As Action, ParamArray Answers() As Func(Of Form, Boolean))
        ' A timer does not tick while its own answer runs, so an answer that opens a window of its
        ' own runs that step through Run again, with a timer and answers of its own.
        Dim Outer As List(Of Func(Of Form, Boolean)) = TestHost.Answers.ToList
        If Outer.Count = 0 AndAlso Depth = 0 Then
            Messages.Clear()
            Handled.Clear()
        End If
        TestHost.Answers.Clear()
        TestHost.Answers.AddRange(Answers)
        Depth += 1
        Dim Ticker As New Timer With {.Interval = 50}
        AddHandler Ticker.Tick, AddressOf AnswerModal
        Ticker.Start()
        Dim Unused As Integer
        Try
            Action()
            For i As Integer = 1 To 5
                Application.DoEvents()
            Next
        Finally
            Ticker.Stop()
            Ticker.Dispose()
            Depth -= 1
            Unused = TestHost.Answers.Count
            TestHost.Answers.Clear()
            TestHost.Answers.AddRange(Outer)
        End Try
        Assert.True(Unused = 0, Unused & " answer(s) not used; messages: " & String.Join(" | ", Messages))
    End Sub

    Private Sub AnswerModal(ByVal sender As Object, ByVal e As EventArgs)
        Dim Top As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible AndAlso Not Handled.Contains(f))
        If Top Is Nothing Then Return
        If Answers.Count > 0 Then
            Dim Answer As Func(Of Form, Boolean) = Answers(0)
            Answers.RemoveAt(0)
            Handled.Add(Top)
            If Not Answer(Top) Then
                Handled.Remove(Top)
                Answers.Insert(0, Answer)
            End If
        Else
            Handled.Add(Top)
            If IsMessageBox(Top) Then
                Messages.Add(MessageText(Top))
                Top.DialogResult = DialogResult.OK
            Else
                Messages.Add("unexpected window: " & Top.GetType.Name)
                Top.DialogResult = DialogResult.Cancel
            End If
        End If
    End Sub

    Private Function IsMessageBox(ByVal Window As Form) As Boolean
        Return Window.GetType.Name = "MessageBoxForm"
    End Function

    Private Function MessageText(ByVal Window As Form) As String
        Return CStr(Window.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Window))
    End Function

    ''' <summary>
    ''' Answers the next message box with the given button, keeping its text in Messages.
    ''' </summary>
    Public Function Reply(ByVal Result As DialogResult) As Func(Of Form, Boolean)
        Return Function(Window As Form)
                   If Not IsMessageBox(Window) Then Return False
                   Messages.Add(MessageText(Window))
                   Window.DialogResult = Result
                   Return True
               End Function
    End Function

    ''' <summary>
    ''' Works the next window of type T, for instance filling it and pressing its OK button.
    ''' </summary>
    Public Function OnForm(Of T As Form)(ByVal Work As Action(Of T)) As Func(Of Form, Boolean)
        Return Function(Window As Form)
                   If Not TypeOf Window Is T Then Return False
                   Work(CType(Window, T))
                   Return True
               End Function
    End Function

    ''' <summary>
    ''' Answers the next file dialog with the given path, as if typed into its file name box.
    ''' </summary>
    Public Function ChooseFile(ByVal FilePath As String) As Func(Of Form, Boolean)
        Return Function(Window As Form)
                   Dim NameBox As ComboBox = AllControls(Window).OfType(Of ComboBox).FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                   If Window.GetType.Name <> "DialogForm" OrElse NameBox Is Nothing Then Return False
                   NameBox.Text = FilePath
                   AllControls(Window).OfType(Of Button).First(Function(b) b.Text = "Save" OrElse b.Text = "Open").PerformClick()
                   Return True
               End Function
    End Function

    ''' <summary>
    ''' Answers the next input box with the given text and OK.
    ''' </summary>
    Public Function EnterText(ByVal Value As String) As Func(Of Form, Boolean)
        Return Function(Window As Form)
                   Dim Box As TextBox = AllControls(Window).OfType(Of TextBox).FirstOrDefault
                   If Box Is Nothing OrElse Window.GetType IsNot GetType(Form) Then Return False
                   Box.Text = Value
                   AllControls(Window).OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
                   Return True
               End Function
    End Function

    Public Function AllControls(ByVal Parent As Control) As IEnumerable(Of Control)
        Return Parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    ''' <summary>
    ''' The editor's order block, single or double.
    ''' </summary>
    Public Function Block(ByVal Editor As Main) As UserControl
        Return Editor.Controls.OfType(Of UserControl).First(Function(c) TypeOf c Is EditBlockSingle OrElse TypeOf c Is EditBlockDouble)
    End Function

    ''' <summary>
    ''' Types a value into a field of the editor's order block ("cboOrder", "cboControl1" …) and
    ''' leaves it, which checks it.
    ''' </summary>
    Public Sub TypeInto(ByVal Editor As Main, ByVal Field As String, ByVal Value As String, ParamArray Answers() As Func(Of Form, Boolean))
        Dim Box As Control = Block(Editor).Controls.Find(Field, True)(0)
        Run(Sub()
                Box.Text = Value
                Block(Editor).ValidateChildren()
            End Sub, Answers)
    End Sub

    ''' <summary>
    ''' Presses Tab in the focused control, as the keyboard does: the key goes through the window's
    ''' command and dialog keys.
    ''' </summary>
    Public Sub PressTab(ByVal Focused As Control)
        Focused.PreProcessMessage(Message.Create(Focused.Handle, &H100, New IntPtr(Keys.Tab), IntPtr.Zero))
    End Sub

    ''' <summary>
    ''' Ends Mono's drag loop, as releasing the mouse button does; with Dropped, as over a row that
    ''' takes the order, so that DoDragDrop answers Move.
    ''' </summary>
    Public Sub EndDrag(Optional ByVal Dropped As Boolean = False)
        Dim Dnd As Object = GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUIX11").GetField("Dnd", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing)
        Dim Field = Function(Name As String) Dnd.GetType.GetField(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Field("tracking").SetValue(Dnd, False)
        If Dropped Then
            Field("dropped").SetValue(Dnd, True)
            Field("drag_event").SetValue(Dnd, New DragEventArgs(Nothing, 0, 0, 0, DragDropEffects.Move, DragDropEffects.Move))
        End If
    End Sub

    ''' <summary>
    ''' Raises a protected event method of a control, such as OnKeyUp or OnDoubleClick.
    ''' </summary>
    Public Sub Raise(ByVal Target As Control, ByVal Method As String, ByVal Args As EventArgs)
        Target.GetType.GetMethod(Method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {Args.GetType}, Nothing).Invoke(Target, {Args})
    End Sub

End Module
