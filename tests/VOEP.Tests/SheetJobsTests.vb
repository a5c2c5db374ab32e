Imports System.IO
Imports System.Linq

''' <summary>
''' The jobs of the File menu: new, open, import, save, export, manage and close.
''' </summary>
Public Class SheetJobsTests

    ''' <summary>
    ''' A sheet whose first order is Build Ground Unit in xNorthgate.
    ''' </summary>
    Private Function SheetWithAnOrder(ByVal OrderCount As Integer) As Main
        Dim Editor As Main = NewSheetWindow(OrderCount)
        ' The city is typed in lower case. Messages staying empty shows it is accepted, and later
        ' reads show it stored as "xNorthgate".
        TypeInto(Editor, "cboOrder", "Build Ground Unit")
        TypeInto(Editor, "cboControl1", "xnorthgate")
        TypeInto(Editor, "cboControl2", "Eagle Rifles")
        Assert.Empty(Messages)
        Return Editor
    End Function

    Private Function IndexRows() As DataRow()
        ' Each call reads the index table afresh through its adapter, so the assertions see what
        ' the latest save wrote.
        Dim Index As New SheetsDataSet.IndexTableDataTable
        Call New SheetsDataSetTableAdapters.IndexTableTableAdapter().Fill(Index)
        Return Index.Select()
    End Function

    <Fact>
    Public Sub NewSheetRefusesABadCountryAndOpensAnEditor()
        Fresh()
        ' A DefaultOrders value of 60 must give the new sheet 60 orders.
        Settings.DefaultOrders = 60
        Dim MainWindow As MDIParent = StartProgram()
        Run(Sub() MainWindow.mitNew.PerformClick(),
            OnForm(Of NewSheet)(Sub(Dialog)
                                    ' Atlantis is refused when OK is pressed, with one message
                                    ' answered by OK, and the dialog stays open. An eleven-digit
                                    ' account is refused when the box is left.
                                    Dialog.cboCountry.Text = "Atlantis"
                                    Run(Sub() Dialog.butOK.PerformClick(), Reply(DialogResult.OK))
                                    Dialog.txtAccount.Text = "12345678901"
                                    Leave(Dialog.txtAccount, Reply(DialogResult.OK))
                                    Dialog.txtAccount.Text = "7"
                                    ' The lower-case "istria minor" is accepted and shown as
                                    ' "Istria Minor" in the status bar.
                                    Dialog.cboCountry.Text = "istria minor"
                                    Dialog.cboTech.Text = "German"
                                    ' A number typed in twice: the box shows the second.
                                    Dialog.updTurn.Text = "9"
                                    Assert.Equal(9D, Dialog.updTurn.Value)
                                    Dialog.updTurn.Text = "12"
                                    Dialog.updGame.Text = "123"
                                    Dialog.butOK.PerformClick()
                                End Sub))
        Assert.Equal({"Atlantis is not a valid value for this field.", "12345678901 is not a valid value for this field."}, Messages)
        Dim Editor As Main = CType(MainWindow.ActiveMdiChild, Main)
        Assert.Equal(60, Editor.MyOrderSheet.Orders.Count)
        ' Worked table name: the first five letters of the country (ISTRI), the game as three
        ' digits (123), "TP" and the turn as three digits (012).
        Assert.Equal("ISTRI123TP012", Editor.MyOrderSheet.TableName)
        Assert.Equal({"Country: Istria Minor", "Game: 123", "Turn: 12", "Tech: German"},
                     {MainWindow.sblCountry.Text, MainWindow.sblGame.Text, MainWindow.sblTurn.Text, MainWindow.sblTech.Text})
        ' The game label is wide enough for its text, which would otherwise wrap and lose the number.
        Assert.InRange(TextRenderer.MeasureText(MainWindow.sblGame.Text, MainWindow.sblGame.Font).Width, 0, MainWindow.sblGame.Width)
        ' The new sheet becomes the last sheet, the one OpenLastSheet reopens.
        Assert.Equal(Editor.MyOrderSheet.TableName, Settings.LastSheet)
    End Sub

    <Fact>
    Public Sub OpenShowsTheSheetTreeAndOpensTheSheetClickedTwice()
        Dim Editor As Main = SheetWithAnOrder(30)
        SaveSheet(Editor)
        Dim Tree As String = ""
        Run(Sub() MainWindowOf(Editor).mitOpen.PerformClick(),
            OnForm(Of Manage)(Sub(Dialog)
                                  Dim Turn As TreeNode = Dialog.tvwList.Nodes(0).Nodes(0)
                                  Tree = Dialog.tvwList.Nodes(0).Text & "/" & Turn.Text
                                  ' The country and game node opens nothing.
                                  Raise(Dialog.tvwList, "OnNodeMouseDoubleClick", New TreeNodeMouseClickEventArgs(Turn.Parent, MouseButtons.Left, 2, 0, 0))
                                  Raise(Dialog.tvwList, "OnNodeMouseDoubleClick", New TreeNodeMouseClickEventArgs(Turn, MouseButtons.Left, 2, 0, 0))
                              End Sub))
        Assert.Equal("Aldoria 1/Turn 01", Tree)
        Dim Opened As Main = CType(MainWindowOf(Editor).ActiveMdiChild, Main)
        ' The opened editor is a new window loaded from the stored sheet, not the unsaved editor,
        ' yet it carries the saved order.
        Assert.NotSame(Editor, Opened)
        Assert.Equal(30, Opened.MyOrderSheet.Orders.Count)
        Assert.Equal({"BGU", "xNorthgate", "Eagle Rifles"},
                     {Opened.MyOrderSheet.Orders(0).OrderCode, Opened.MyOrderSheet.Orders(0).Arguments(1), Opened.MyOrderSheet.Orders(0).Arguments(2)})
    End Sub

    <Fact>
    Public Sub ExportWritesTheTurnFileAndImportReadsItBack()
        Dim Editor As Main = SheetWithAnOrder(31)
        Dim TurnFile As String = Path.Combine(DataFolder(), "ALDOR1.TRN")
        ' With 31 orders the export first asks whether to go on, because 31 is not a multiple of
        ' 30. The reply Yes lets it continue, and the success notice is answered with OK.
        ' ChooseFile names the turn file to write.
        Run(Sub() MainWindowOf(Editor).mitExport.PerformClick(), Reply(DialogResult.Yes), Reply(DialogResult.OK), ChooseFile(TurnFile))
        Assert.Equal({"You have entered 31 orders. This is not a multiple of 30. Are you sure you want to export?", "Orders saved succesfully."}, Messages)
        Dim Records As String = File.ReadAllText(TurnFile)
        ' Each order becomes one 576-character record, so 31 orders give 31 × 576 characters. The
        ' first record begins with account 0 and game 1.
        Assert.Equal(31 * 576, Records.Length)
        Assert.StartsWith("00000   00001   " & New String(ChrW(0), 4) & "aldor bgu   xnorthgate      Eagle Rifles    ", Records)

        ' SaveImportedSheet makes the import also save the sheet. That is why the success notice
        ' appears and the table ALDOR001TP002 exists afterwards.
        Settings.SaveImportedSheet = True
        Run(Sub() MainWindowOf(Editor).mitImport.PerformClick(), ChooseFile(TurnFile),
            OnForm(Of ImportSheet)(Sub(Dialog)
                                       ' The turn typed twice leaves 2, so the imported sheet's
                                       ' name ends in TP002. The country and the 31 orders come
                                       ' from the file.
                                       Dialog.updTurn.Text = "5"
                                       Assert.Equal(5D, Dialog.updTurn.Value)
                                       Dialog.updTurn.Text = "2"
                                       Dialog.cboTech.SelectedItem = "American"
                                       Dialog.butOK.PerformClick()
                                   End Sub), Reply(DialogResult.OK))
        Assert.Equal({"Orders saved succesfully."}, Messages)
        Dim Imported As OrderSheet = CType(MainWindowOf(Editor).ActiveMdiChild, Main).MyOrderSheet
        Assert.Equal({"Aldoria", "ALDOR001TP002", "31"}, {Imported.Country, Imported.TableName, CStr(Imported.Orders.Count)})
        Assert.Equal({"BGU", "xNorthgate", "Eagle Rifles"},
                     {Imported.Orders(0).OrderCode, Imported.Orders(0).Arguments(1), Imported.Orders(0).Arguments(2)})
        Assert.True(CheckIfTableExist("ALDOR001TP002"))
    End Sub

    Private Function DataFolder() As String
        ' The data directory is read from the AppDomain, the same place the program's databases
        ' are kept.
        Return CStr(AppDomain.CurrentDomain.GetData("DataDirectory"))
    End Function

    ''' <summary>
    ''' True when the sheet's table refuses a second row with an order number it holds.
    ''' </summary>
    Private Function KeepsItsKey(ByVal TableName As String) As Boolean
        ' The sheets database is opened directly with SQLite, and a row with OrderNumber 1 is
        ' inserted. The sheet already holds such a row, so a refusal shows the key is still in
        ' place.
        Using Connection As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & Path.Combine(DataFolder(), "Sheets.mdb"))
            Connection.Open()
            Try
                Call New Mono.Data.Sqlite.SqliteCommand("INSERT INTO " & TableName & " (OrderNumber) VALUES (1)", Connection).ExecuteNonQuery()
                Return False
            Catch ex As Mono.Data.Sqlite.SqliteException
                Return True
            End Try
        End Using
    End Function

    <Fact>
    Public Sub SaveWritesTheSheetAndRewritesItTheSecondTime()
        Dim Editor As Main = SheetWithAnOrder(30)
        ' The second save rewrites the sheet rather than adding a second one. The index keeps a
        ' single row, HasChanges is cleared, and a reopened sheet holds the changed city.
        SaveSheet(Editor)
        TypeInto(Editor, "cboControl1", "xhighcliff")
        SaveSheet(Editor)
        Assert.False(Editor.MyOrderSheet.HasChanges)
        Dim Rows() As DataRow = IndexRows()
        Assert.Equal({"ALDOR001TP001", "1", "Aldoria", "American", "1", "0", "30"}, Rows.Single.ItemArray.Select(Function(v) CStr(v)))
        Dim Saved As OrderSheet = SheetFactory.OpenSheet("ALDOR001TP001")
        Assert.Equal(30, Saved.Orders.Count)
        Assert.Equal("xHighcliff", Saved.Orders(0).Arguments(1))
    End Sub

    <Fact>
    Public Sub ManageChangesTurnCountryAndGameAndDeletes()
        Dim Editor As Main = SheetWithAnOrder(30)
        SaveSheet(Editor)
        Dim Names As New List(Of String)
        ' Pick selects the first turn node again before each command, since every command acts on
        ' the selected node.
        Dim Pick = Sub(Dialog As Manage)
                       Dialog.tvwList.SelectedNode = Dialog.tvwList.Nodes(0).Nodes(0)
                   End Sub
        Dim Note = Sub(Dialog As Manage)
                       ' Note records the root node's text, the turn node's table name, and
                       ' whether that renamed table still refuses a duplicate order number. After
                       ' the delete, the empty tree is recorded as "".
                       Names.Add(If(Dialog.tvwList.Nodes.Count = 0, "", Dialog.tvwList.Nodes(0).Text & "/" & Dialog.tvwList.Nodes(0).Nodes(0).Name & "/" & KeepsItsKey(Dialog.tvwList.Nodes(0).Nodes(0).Name)))
                   End Sub
        Run(Sub() MainWindowOf(Editor).mitManage.PerformClick(),
            OnForm(Of Manage)(Sub(Dialog)
                                  Pick(Dialog)
                                  Run(Sub() Dialog.mitChangeTurn.PerformClick(), EnterText("5"))
                                  Note(Dialog)
                                  Pick(Dialog)
                                  Run(Sub() Dialog.mitChangeCountry.PerformClick(),
                                      OnForm(Of ChangeCountry)(Sub(Choice)
                                                                   Choice.cboCountry.Text = "Brevania"
                                                                   ' ValidateChildren runs the country box's validation
                                                                   ' before OK, as leaving the box would.
                                                                   Choice.ValidateChildren()
                                                                   Choice.butOK.PerformClick()
                                                               End Sub))
                                  Note(Dialog)
                                  Pick(Dialog)
                                  ' Game 1000 is out of range and gives the only message. The
                                  ' retry with 12 renames the table to BREVA012TP005.
                                  Run(Sub() Dialog.mitChangeGame.PerformClick(), EnterText("1000"))
                                  Pick(Dialog)
                                  Run(Sub() Dialog.mitChangeGame.PerformClick(), EnterText("12"))
                                  Note(Dialog)
                                  Pick(Dialog)
                                  ' The delete removes the sheet from the tree and from the index,
                                  ' so both the final note and IndexRows come out empty.
                                  Dialog.mitDelete.PerformClick()
                                  Note(Dialog)
                                  Dialog.Close()
                              End Sub))
        Assert.Equal({"Valid game numbers are 0-999"}, Messages)
        Assert.Equal({"Aldoria 1/ALDOR001TP005/True", "Brevania 1/BREVA001TP005/True", "Brevania 12/BREVA012TP005/True", ""}, Names)
        Assert.Empty(IndexRows())
    End Sub

    <Fact>
    Public Sub ClosingAChangedSheetAsksToSaveIt()
        ' An unchanged sheet closes without a question, with a number typed in the position box too.
        Dim Unchanged As Main = NewSheetWindow(30)
        ' Focusing the position box and typing a number into it does not count as a change, so
        ' closing asks nothing.
        Run(Sub() Unchanged.bniPosition.Focus())
        Unchanged.bniPosition.Text = "5"
        Run(Sub() MainWindowOf(Unchanged).mitClose.PerformClick())
        Assert.Empty(Messages)

        Dim Editor As Main = SheetWithAnOrder(30)
        ' A changed sheet asks to be saved. The reply Yes saves it, OK answers the success notice,
        ' and the editor is then disposed.
        Run(Sub() MainWindowOf(Editor).mitClose.PerformClick(), Reply(DialogResult.Yes), Reply(DialogResult.OK))
        Assert.Equal({"Do you wish to save Aldoria 1 Turn 1?", "Orders saved succesfully."}, Messages)
        Assert.Equal("ALDOR001TP001", IndexRows().Single()("TableName"))
        Assert.True(Editor.IsDisposed)

        ' A refused field stops File > Close and File > Exit with its message alone, and the sheet
        ' keeps its orders. Corrected, the main window's close box asks once, and the program ends.
        Editor = NewSheetWindow(30)
        ' After "westmoor" as argument 1, "eastvale" typed into argument 2 is refused when the
        ' field loses focus.
        TypeInto(Editor, "cboOrder", "Move Army")
        TypeInto(Editor, "cboControl1", "westmoor")
        Dim MainWindow As MDIParent = MainWindowOf(Editor)
        Dim Field As Control = Block(Editor).Controls.Find("cboControl2", True)(0)
        Run(Sub() Field.Focus())
        Field.Text = "eastvale"
        ' Each of Close and Exit must stop at the refusal message alone, with no save question,
        ' and the order's block must survive.
        For Each Item As ToolStripMenuItem In {MainWindow.mitClose, MainWindow.mitExit}
            Run(Sub() Item.PerformClick())
            Assert.Equal({"eastvale is not a valid value for this field."}, Messages)
            Assert.False(Editor.MyCurrentOrder.MyListBlockSingle.IsDisposed)
            ' A key released ends the refusal's silence, as typing does.
            Raise(Editor, "OnKeyUp", New KeyEventArgs(Keys.D0))
        Next
        ' Southmere is accepted, so closing the main window asks to save once and the program
        ' ends.
        Field.Text = "southmere"
        Run(Sub() MainWindow.Close(), Reply(DialogResult.Yes), Reply(DialogResult.OK))
        Assert.Equal({"Do you wish to save Aldoria 1 Turn 1?", "Orders saved succesfully."}, Messages)
        Assert.True(MainWindow.IsDisposed)
        ' Helper.IndexTable is reloaded from the database so that it reflects the save made during
        ' the close before the sheet is opened. The typed "westmoor" and "southmere" come back
        ' capitalised.
        Call New SheetsDataSetTableAdapters.IndexTableTableAdapter().Fill(Helper.IndexTable)
        Dim Saved As Order = CType(SheetFactory.OpenSheet("ALDOR001TP001").Orders(0), Order)
        Assert.Equal({"MOV", "Westmoor", "Southmere"}, {Saved.OrderCode, Saved.Arguments(1), Saved.Arguments(2)})
    End Sub

End Class
