Public Class SheetJobsTests

    <Fact>
    Public Sub NewSheetOpensAnEditorOfTheDefaultOrderCount()
        Dim Editor As Main = NewSheetWindow(30)
        Assert.Empty(Messages)
        Assert.Equal(30, Editor.MyOrderSheet.Orders.Count)
        Assert.Equal("ALDOR001TP001", Editor.MyOrderSheet.TableName)
        Dim MainWindow As MDIParent = CType(Editor.MdiParent, MDIParent)
        Assert.Equal("Tech: American", MainWindow.sblTech.Text)
    End Sub

End Class
