Imports System.IO
Imports System.Linq

''' <summary>
''' The jobs of the main window: start, reopening the last sheet, arranging windows, options, About,
''' the disclaimer and help.
''' </summary>
Public Class MainWindowTests

    <Fact>
    Public Sub StartFillsTheTablesAndShowsTheDisclaimerOnce()
        ' Fresh resets the stored settings, so clearing DisclaimerAgreed makes this start behave
        ' like the very first one.
        Fresh()
        Settings.DisclaimerAgreed = False
        ' The reply OK answers the disclaimer box. Messages must then hold its text exactly once,
        ' and the agreement is recorded in Settings. The same start also loads the reference
        ' tables: nine countries, the order names and the city-marked port names used by the
        ' autocomplete boxes.
        Dim MainWindow As MDIParent = StartProgram(Reply(DialogResult.OK))
        Assert.Equal({Settings.DisclaimerText}, Messages)
        Assert.True(Settings.DisclaimerAgreed)
        Assert.Equal(4, MainWindow.MenuStrip.Items.Count)
        Assert.Equal(9, Helper.CountriesTable.Rows.Count)
        Assert.True(Helper.OrderAutoCompleteList.Contains("Rail Move"))
        Assert.True(Helper.PortCityAutoCompleteList.Contains("xPort Arn"))

        ' The second start reads the agreement stored by the first, so no message may appear at
        ' all.
        MainWindow.Close()
        StartProgram()
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub StartReopensTheLastSheetWhenTheOptionIsOn()
        ' A 30-order sheet with one Rail Move order is saved before OpenLastSheet is switched on.
        ' The next start has to find that sheet by itself.
        Dim Editor As Main = NewSheetWindow(30)
        TypeInto(Editor, "cboOrder", "Rail Move")
        SaveSheet(Editor)
        Settings.OpenLastSheet = True

        ' Single fails if the start opens no editor or more than one. The reopened sheet must
        ' carry the saved table name and the stored code RAI for Rail Move.
        Dim Reopened As Main = StartProgram().MdiChildren.OfType(Of Main).Single
        Assert.Equal("ALDOR001TP001", Reopened.MyOrderSheet.TableName)
        Assert.Equal("RAI", Reopened.MyOrderSheet.Orders(0).OrderCode)
    End Sub

    <Fact>
    Public Sub WindowMenuArrangesTheEditors()
        ' A second editor is opened through File > New, on turn 2, so that there are two MDI
        ' children to arrange.
        Dim MainWindow As MDIParent = MainWindowOf(NewSheetWindow(30))
        Run(Sub() MainWindow.mitNew.PerformClick(), OnForm(Of NewSheet)(Sub(Dialog)
                                                                           Dialog.updTurn.Value = 2
                                                                           Dialog.butOK.PerformClick()
                                                                       End Sub))
        Dim Editors() As Form = MainWindow.MdiChildren
        ' Tile Vertical puts the two editors side by side, with the same top and different lefts.
        ' Tile Horizontal stacks them, with the same left and different tops. Cascade offsets both
        ' coordinates.
        Run(Sub() MainWindow.TileVerticalToolStripMenuItem.PerformClick())
        Assert.Equal(Editors(0).Top, Editors(1).Top)
        Assert.NotEqual(Editors(0).Left, Editors(1).Left)
        Run(Sub() MainWindow.TileHorizontalToolStripMenuItem.PerformClick())
        Assert.Equal(Editors(0).Left, Editors(1).Left)
        Assert.NotEqual(Editors(0).Top, Editors(1).Top)
        Run(Sub() MainWindow.CascadeToolStripMenuItem.PerformClick())
        Assert.NotEqual(Editors(0).Left, Editors(1).Left)
        Assert.NotEqual(Editors(0).Top, Editors(1).Top)
    End Sub

    <Fact>
    Public Sub OptionsShowCheckAndKeepTheDefaults()
        ' The options are read before anything is changed, so Shown records the defaults: country,
        ' tech and whether the 30-order choice is checked.
        Fresh()
        Dim MainWindow As MDIParent = StartProgram()
        Dim Shown As String = ""
        Run(Sub() MainWindow.OptionsToolStripMenuItem.PerformClick(),
            OnForm(Of Options)(Sub(Dialog)
                                   Shown = Dialog.cboCountry.Text & " " & Dialog.cboTech.Text & " " & Dialog.rad30.Checked
                                   Dialog.rad90.Checked = True
                                   Dialog.cbxLoadOnStart.Checked = True
                                   ' Each refused account raises one message when the box is left,
                                   ' and the reply OK answers it. "12a" is refused for its letter
                                   ' and "12345678901" for its eleven digits, while "12" is
                                   ' accepted.
                                   Dialog.txtAccount.Text = "12a"
                                   Leave(Dialog.txtAccount, Reply(DialogResult.OK))
                                   Dialog.txtAccount.Text = "12345678901"
                                   Leave(Dialog.txtAccount, Reply(DialogResult.OK))
                                   Dialog.txtAccount.Text = "12"
                                   ' Text typed into the up-down box reaches Value at once, as the
                                   ' assertion of 5 shows. The later "9" replaces it and is the
                                   ' value saved.
                                   Dialog.updGame.Text = "5"
                                   Assert.Equal(5D, Dialog.updGame.Value)
                                   Dialog.updGame.Text = "9"
                                   Dialog.butOK.PerformClick()
                               End Sub))
        Assert.Equal("Aldoria American True", Shown)
        Assert.Equal({"12a is not a valid value for this field.", "12345678901 is not a valid value for this field."}, Messages)
        ' OK stores 90 orders from rad90, account 12, game 9, and OpenLastSheet from the
        ' load-on-start box.
        Assert.Equal(90, Settings.DefaultOrders)
        Assert.Equal({12, 9}, {Settings.Account, Settings.DefaultGame})
        Assert.True(Settings.OpenLastSheet)
    End Sub

    <Fact>
    Public Sub AboutShowsTheAssemblysInformation()
        Fresh()
        ' The About box's title and labels are compared field by field with the entry assembly's
        ' attributes.
        Dim MainWindow As MDIParent = StartProgram()
        Dim Texts() As String = Nothing
        Run(Sub() MainWindow.AboutToolStripMenuItem.PerformClick(),
            OnForm(Of About)(Sub(Dialog)
                                 Texts = {Dialog.Text, Dialog.LabelProductName.Text, Dialog.LabelVersion.Text, Dialog.LabelCopyright.Text, Dialog.LabelCompanyName.Text, Dialog.TextBoxDescription.Text}
                                 Dialog.OKButton.PerformClick()
                             End Sub))
        ' The box shows the program's own assembly, which under the test runner is the runner's.
        Dim Info As New ApplicationServices.AssemblyInfo(Reflection.Assembly.GetEntryAssembly)
        Assert.Equal({"About " & Info.Title, Info.ProductName, "Version " & Info.Version.ToString, Info.Copyright, Info.CompanyName, Info.Description}, Texts)
        ' The program's own assembly is then checked directly, so that its attributes stay fixed
        ' even though the box cannot show them under the runner.
        Info = New ApplicationServices.AssemblyInfo(GetType(MDIParent).Assembly)
        Assert.Equal({"Order Sheet Editor", "Order Sheet Editor", "1.0.0.0", "Copyright © the VOEP developers", "The VOEP developers",
                      "Enters, checks, keeps and exports the orders of one turn of a play-by-mail wargame."},
                     {Info.Title, Info.ProductName, Info.Version.ToString, Info.Copyright, Info.CompanyName, Info.Description})
    End Sub

    <Fact>
    Public Sub DisclaimerShowsItsText()
        Fresh()
        ' The Disclaimer menu item shows the same text as at start, once, and is answered with OK.
        Dim MainWindow As MDIParent = StartProgram()
        Run(Sub() MainWindow.mitDisclaimer.PerformClick(), Reply(DialogResult.OK))
        Assert.Equal({Settings.DisclaimerText}, Messages)
    End Sub

    <Fact>
    Public Sub HelpOpensTheRulebookAtTheOrdersTopic()
        ' The climb goes up the parent folders of the test assembly until one of them holds a
        ' "stubs" folder. It relies on such an ancestor existing.
        Dim Folder As String = Fresh()
        Dim Root As String = Path.GetDirectoryName(GetType(MainWindowTests).Assembly.Location)
        Do Until Directory.Exists(Path.Combine(Root, "stubs"))
            Root = Path.GetDirectoryName(Root.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        Dim Log As String = Path.Combine(Folder, "help.log")
        ' These variables point the help viewer at the stub and tell it where to log. Each request
        ' the stub receives shows up as one line of the log.
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", Path.Combine(Root, "stubs", "help-viewer"))
        Environment.SetEnvironmentVariable("HELP_VIEWER_LOG", Log)

        Dim Editor As Main = NewSheetWindow(30)
        ' Help > Index makes the first request, the help file alone. The Help button of the Rail
        ' Move block makes the second: the same file with the topic "::/rai.htm" appended.
        Run(Sub() MainWindowOf(Editor).IndexToolStripMenuItem.PerformClick())
        TypeInto(Editor, "cboOrder", "Rail Move")
        Run(Sub() CType(Block(Editor), EditBlockSingle).butHelp.PerformClick())
        Dim Requests() As String = {}
        ' The viewer runs outside the test, so the log is polled up to 50 times at 100 ms, about
        ' five seconds, and polling stops as soon as two lines are there.
        For i As Integer = 1 To 50
            If File.Exists(Log) Then Requests = File.ReadAllLines(Log)
            If Requests.Length = 2 Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.Equal(2, Requests.Length)
        Assert.EndsWith(".chm", Requests(0))
        Assert.Equal(Requests(0) & "::/rai.htm", Requests(1))
    End Sub

End Class
