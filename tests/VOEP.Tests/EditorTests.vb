Imports System.Linq

''' <summary>
''' The jobs of the editor window: entering orders, double orders, moving, inserting and removing,
''' repeating and the order list.
''' </summary>
Public Class EditorTests

    Private Function OrderList(ByVal Editor As Main) As OrderList
        Return Editor.Controls.OfType(Of OrderList).Single
    End Function

    <Fact>
    Public Sub EnteringAnOrderShowsItsFieldsAndChecksThem()
        Dim Editor As Main = NewSheetWindow(30)
        ' A wheel over the order box on its first entry changes nothing, and the next pick stands.
        Dim OrderBox As ComboBox = CType(Block(Editor).Controls.Find("cboOrder", True)(0), ComboBox)
        OrderBox.SelectedIndex = 0
        Run(Sub() Raise(OrderBox, "OnMouseWheel", New MouseEventArgs(MouseButtons.None, 0, 0, 0, 120)))
        OrderBox.SelectedIndex = 2
        Assert.Equal(2, OrderBox.SelectedIndex)

        TypeInto(Editor, "cboOrder", "Rail Move")
        Dim Fields As UserControl = Block(Editor)
        Assert.Equal("City", Fields.Controls.Find("lblControl1", True)(0).Text)
        Assert.False(Fields.Controls.Find("cboControl2", True)(0).Visible)

        TypeInto(Editor, "cboControl1", "XNORTHGATE")
        Assert.Equal("xNorthgate", Editor.MyCurrentOrder.Arguments(1))
        Dim Destination As ComboBox = CType(Fields.Controls.Find("cboControl2", True)(0), ComboBox)
        Assert.True(Destination.Visible)
        Assert.Contains("xWestmoor", Destination.Items.Cast(Of Object).Select(Function(i) i.ToString))

        TypeInto(Editor, "cboControl2", "xRedford", Reply(DialogResult.OK))
        Assert.Equal({"xRedford is not a valid value for this field."}, Messages)
        Assert.Equal("xNorthgate", Editor.MyCurrentOrder.MyListBlockSingle.lblArgument1.Text)

        TypeInto(Editor, "cboControl2", "")
        Run(Sub() Editor.bniMoveNextItem.PerformClick())
        Assert.Equal(Color.Orange, CType(Editor.MyOrderSheet.Orders(0), Order).MyListBlockSingle.lblNumber.BackColor)
    End Sub

    <Fact>
    Public Sub DoubleAndSingleSwitchTheBlockAndTheNumbering()
        Dim Editor As Main = NewSheetWindow(30)
        Run(Sub() CType(Block(Editor), EditBlockSingle).butDouble.PerformClick())
        Assert.IsType(Of EditBlockDouble)(Block(Editor))
        Assert.Single(Block(Editor).Controls.Find("cboControl34", True))
        Assert.Contains(CType(Editor.MyOrderSheet.Orders(0), Order).MyListBlockDouble, OrderList(Editor).pnlOrderList.Controls.OfType(Of ListBlockDouble))
        Assert.Equal(3, Editor.MyOrderSheet.Orders(1).OrderNumber)

        Run(Sub() CType(Block(Editor), EditBlockDouble).butSingle.PerformClick())
        Assert.IsType(Of EditBlockSingle)(Block(Editor))
        Assert.Equal(2, Editor.MyOrderSheet.Orders(1).OrderNumber)
    End Sub

    ''' <summary>
    ''' Types a number into the position box and leaves it, as a user does: the release of the last
    ''' digit typed comes first, then Enter, or a click into the order box.
    ''' </summary>
    Private Sub EnterPosition(ByVal Editor As Main, ByVal Number As String, ByVal ByClick As Boolean, ParamArray Answers() As Func(Of Form, Boolean))
        Run(Sub()
                Editor.bniPosition.Focus()
                Editor.bniPosition.Text = Number
                Raise(Editor, "OnKeyUp", New KeyEventArgs(Keys.D0))
                If ByClick Then Block(Editor).Controls.Find("cboOrder", True)(0).Focus() Else Raise(Editor, "OnKeyUp", New KeyEventArgs(Keys.Enter))
            End Sub, Answers)
    End Sub

    <Fact>
    Public Sub NavigationWrapsGoesToANumberAndAltEnterAddsPastTheLast()
        Dim Editor As Main = NewSheetWindow(30)
        Dim Left As UserControl = Block(Editor)
        Run(Sub() Editor.bniMovePreviousItem.PerformClick())
        Assert.Equal(30, Editor.MyCurrentOrder.OrderNumber)
        ' The block of the order left is disposed.
        Assert.True(Left.IsDisposed)
        Run(Sub() Editor.bniMoveNextItem.PerformClick())
        Assert.Equal(1, Editor.MyCurrentOrder.OrderNumber)

        ' With order 1 double the list reads 1, 3, 4 …, and the box goes to the order it shows.
        Run(Sub() CType(Block(Editor), EditBlockSingle).butDouble.PerformClick())
        EnterPosition(Editor, "5", False)
        Assert.Equal({4, 5}, {Editor.MyOrderSheet.Index + 1, CInt(Editor.MyCurrentOrder.OrderNumber)})
        Assert.Equal("5", Editor.bniPosition.Text)
        EnterPosition(Editor, "33", False, Reply(DialogResult.OK))
        Assert.Equal({"33 is not a valid order number."}, Messages)
        EnterPosition(Editor, "32", False)
        Assert.Equal({31, 32}, {Editor.MyOrderSheet.Orders.Count, CInt(Editor.MyCurrentOrder.OrderNumber)})

        ' Left by a click, the box moves once and the focus is in the order box; a refused number
        ' keeps the focus in the box when the window is activated again.
        EnterPosition(Editor, "6", True)
        Assert.Equal(6, Editor.MyCurrentOrder.OrderNumber)
        Assert.True(Block(Editor).Controls.Find("cboOrder", True)(0).Focused)
        EnterPosition(Editor, "abc", True, Reply(DialogResult.OK))
        Assert.Equal({"abc is not a valid order number."}, Messages)
        Run(Sub() Editor.Focus())
        Assert.True(Editor.bniPosition.Focused)

        ' Alt+Enter on the last order numbers the new one past it, and the sheet saves.
        EnterPosition(Editor, "32", True)
        Run(Sub() Raise(Editor, "OnKeyUp", New KeyEventArgs(Keys.Enter Or Keys.Alt)))
        Assert.Equal({32, 33}, {Editor.MyOrderSheet.Orders.Count, CInt(Editor.MyCurrentOrder.OrderNumber)})
        SaveSheet(Editor)

        ' A refused field keeps Alt+Enter and Move next on the order.
        TypeInto(Editor, "cboOrder", "Rail Move")
        Block(Editor).Controls.Find("cboControl1", True)(0).Text = "7"
        Run(Sub() Raise(Editor, "OnKeyUp", New KeyEventArgs(Keys.Enter Or Keys.Alt)), Reply(DialogResult.OK))
        Assert.Equal({"7 is not a valid value for this field."}, Messages)
        Run(Sub() Editor.bniMoveNextItem.PerformClick())
        Assert.Equal({32, 33}, {Editor.MyOrderSheet.Orders.Count, CInt(Editor.MyCurrentOrder.OrderNumber)})
    End Sub

    <Fact>
    Public Sub TabAndEnterMoveOnFromTheCheckedFieldAndACorrectedValueIsTaken()
        Dim Editor As Main = NewSheetWindow(30)
        Dim Field = Function(Name As String) Block(Editor).Controls.Find(Name, True)(0)
        Run(Sub() Field("cboOrder").Focus())
        Field("cboOrder").Text = "Build Air Unit"
        Run(Sub() PressTab(Field("cboOrder")))
        Assert.Same(Field("cboControl1"), Block(Editor).ActiveControl)
        Field("cboControl1").Text = "xnorthgate"
        Run(Sub() Raise(Editor, "OnKeyUp", New KeyEventArgs(Keys.Enter)))
        Assert.Same(Field("cboControl2"), Block(Editor).ActiveControl)

        Field("cboControl2").Text = "Eagle Bombers"
        Run(Sub() PressTab(Field("cboControl2")), Reply(DialogResult.OK))
        Assert.Equal({"Eagle Bombers is not a valid value for this field."}, Messages)
        Field("cboControl2").Text = "Eagle Fighters"
        Run(Sub() PressTab(Field("cboControl2")))
        Assert.Equal({"BAU", "xNorthgate", "Eagle Fighters"}, {Editor.MyCurrentOrder.OrderCode, Editor.MyCurrentOrder.Arguments(1), Editor.MyCurrentOrder.Arguments(2)})
    End Sub

    <Fact>
    Public Sub InsertAndRemoveWorkAtTheCurrentOrder()
        Dim Editor As Main = NewSheetWindow(30)
        TypeInto(Editor, "cboOrder", "Rail Move")
        Run(Sub() Editor.butInsert.PerformClick())
        Assert.Equal(31, Editor.MyOrderSheet.Orders.Count)
        Assert.Equal({"", "RAI"}, {Editor.MyOrderSheet.Orders(0).OrderCode, Editor.MyOrderSheet.Orders(1).OrderCode})
        Assert.Equal(2, Editor.MyOrderSheet.Orders(1).OrderNumber)

        Run(Sub() Editor.butRemove.PerformClick())
        Assert.Equal(30, Editor.MyOrderSheet.Orders.Count)
        Assert.Equal("RAI", Editor.MyCurrentOrder.OrderCode)
        Assert.Equal(1, Editor.MyCurrentOrder.OrderNumber)
    End Sub

    <Fact>
    Public Sub RepeatCopiesThePreviousOrder()
        Dim Editor As Main = NewSheetWindow(30)
        TypeInto(Editor, "cboOrder", "Build Ground Unit")
        TypeInto(Editor, "cboControl1", "xnorthgate")
        Run(Sub() Editor.bniMoveNextItem.PerformClick())
        SaveSheet(Editor)
        Run(Sub() MainWindowOf(Editor).mitRepeat.PerformClick())
        Assert.Equal({"BGU", "xNorthgate"}, {Editor.MyCurrentOrder.OrderCode, Editor.MyCurrentOrder.Arguments(1)})
        ' The repeat is a change: closing asks to save.
        Run(Sub() Editor.Close(), Reply(DialogResult.No))
    End Sub

    <Fact>
    Public Sub OrderListSelectsCopiesInsertsRemovesAndMoves()
        Dim Editor As Main = NewSheetWindow(30)
        TypeInto(Editor, "cboOrder", "Rail Move")
        Dim Orders As ArrayList = Editor.MyOrderSheet.Orders
        Dim First As Order = CType(Orders(0), Order)
        Dim Row = Function(i As Integer) CType(Orders(i), Order).MyListBlockSingle

        Raise(Row(0).lblArgument1, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Assert.Equal({First}, Helper.SelectedOrders.Cast(Of Order))
        Run(Sub() Row(0).mitCopy.PerformClick())
        Raise(Row(2).cmsOrderList, "OnOpening", New ComponentModel.CancelEventArgs)
        Assert.True(Row(2).mitInsertCopied.Enabled)
        Run(Sub() Row(2).mitInsertCopied.PerformClick())
        Assert.Equal({"RAI", "", "RAI", ""}, Orders.Cast(Of Order).Take(4).Select(Function(o) o.OrderCode))
        Run(Sub() Raise(Row(2).lblArgument1, "OnDoubleClick", EventArgs.Empty))
        TypeInto(Editor, "cboControl1", "xnorthgate")
        Assert.Equal({"xNorthgate", ""}, {CType(Orders(2), Order).Arguments(1), First.Arguments(1)})

        Run(Sub() Row(0).mitInsertNew.PerformClick())
        Assert.Equal(32, Orders.Count)
        Raise(Row(0).lblArgument1, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0))
        Run(Sub() Row(0).mitRemove.PerformClick())
        Assert.Same(First, Orders(0))

        ' The drag from the number ends with a drop, which reaches the sixth row afterwards, as
        ' it often does under Mono.
        Row(5).BeginInvoke(New MethodInvoker(Sub() EndDrag(True)))
        Run(Sub() Raise(Row(0).lblNumber, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)))
        Raise(Row(5).lblNumber, "OnDragDrop", New DragEventArgs(New DataObject(First), 0, 0, 0, DragDropEffects.Move, DragDropEffects.Move))
        Assert.Same(First, Orders(5))
        Assert.Equal(6, First.OrderNumber)

        ' A click on a number ends without a drop. Mono drops the order of the drag before on the
        ' row clicked; that is not taken, nor is text dragged in afterwards.
        Row(5).BeginInvoke(New MethodInvoker(Sub()
                                                 Raise(Row(1).lblNumber, "OnDragDrop", New DragEventArgs(New DataObject(First), 0, 0, 0, DragDropEffects.Move, DragDropEffects.Move))
                                                 EndDrag()
                                             End Sub))
        Run(Sub() Raise(Row(1).lblNumber, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)))
        Assert.Same(First, Orders(5))
        Assert.False(Helper.Dragging)
        Dim Text As New DragEventArgs(New DataObject("text"), 0, 0, 0, DragDropEffects.Move, DragDropEffects.None)
        Raise(Row(2).lblNumber, "OnDragEnter", Text)
        Assert.Equal(DragDropEffects.None, Text.Effect)

        Run(Sub() Raise(Row(7).lblArgument2, "OnDoubleClick", EventArgs.Empty))
        Assert.Equal(7, Editor.MyOrderSheet.Index)

        ' With the last order current, Remove from the menu of one of two selected rows removes
        ' both and keeps the index inside the list.
        Run(Sub() Editor.bniMoveLastItem.PerformClick())
        Dim Second As Order = CType(Orders(4), Order)
        Raise(Row(3).lblArgument1, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        ' As a Ctrl+click does.
        Helper.SelectedOrders.Add(Second)
        Raise(Row(4).lblArgument1, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0))
        Run(Sub() Row(4).mitRemove.PerformClick())
        Assert.Equal(Enumerable.Range(1, 29), Orders.Cast(Of Order).Select(Function(o) CInt(o.OrderNumber)))
        Assert.Empty(Helper.SelectedOrders)
        Run(Sub() Editor.bniMoveNextItem.PerformClick())
        Assert.Equal(1, Editor.MyCurrentOrder.OrderNumber)
    End Sub

End Class
