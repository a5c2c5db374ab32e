''' <summary>
''' A user control that shows one order as a row: its number, its order code and 34 argument labels,
''' filled once from the order in the constructor. Clicks on the row change the selection, and a
''' press on the number label starts a drag that another block's drop handler turns into a move
''' within the sheet. The context menu inserts a new order, inserts copied orders, removes the
''' selection or copies it, always before or around this block's order in its sheet. All blocks
''' share state through Helper: SelectedOrders, Clipboard, Dragging and DraggedOrder.
''' </summary>
Public Class ListBlockDouble


    ''' <summary>
    ''' The order this block shows, set once in the constructor; every handler acts on it or on its
    ''' ParentSheet.
    ''' </summary>
    Private ParentOrder As Order

    Public Sub New(ByVal Parent As Order)
        ' Standard-Aufruf ist für die Designer-Umgebung erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        ParentOrder = Parent
        Me.lblNumber.Text = ParentOrder.OrderNumber
        Me.lblOrderCode.Text = ParentOrder.OrderCode

        ' + Arguments
        Dim CurrentIndex As Short
        ' The order's Arguments must accept indices 1 through 34, and a label lblArgument1 to
        ' lblArgument34 must exist for each index, or taking the first Find result fails; Find
        ' with True also searches nested controls such as the table.
        For CurrentIndex = 1 To 34
            Controls.Find("lblArgument" & CurrentIndex, True)(0).Text = Me.ParentOrder.Arguments(CurrentIndex)
        Next

    End Sub


    ''' <summary>
    ''' lblNumber is not among the handled sources, so pressing the number starts a drag in
    ''' ListBlock_DragStart without changing the selection.
    ''' </summary>
    Private Sub ListBlock_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown, tblListBlockDouble.MouseDown, lblOrderCode.MouseDown, lblArgument1.MouseDown, lblArgument2.MouseDown, lblArgument3.MouseDown, lblArgument4.MouseDown, lblArgument5.MouseDown, lblArgument6.MouseDown, lblArgument7.MouseDown, lblArgument8.MouseDown, lblArgument9.MouseDown, lblArgument10.MouseDown, lblArgument11.MouseDown, lblArgument12.MouseDown, lblArgument13.MouseDown, lblArgument14.MouseDown, lblArgument15.MouseDown, lblArgument16.MouseDown, lblArgument17.MouseDown, lblArgument18.MouseDown, lblArgument19.MouseDown, lblArgument20.MouseDown, lblArgument21.MouseDown, lblArgument22.MouseDown, lblArgument23.MouseDown, lblArgument24.MouseDown, lblArgument25.MouseDown, lblArgument26.MouseDown, lblArgument27.MouseDown, lblArgument28.MouseDown, lblArgument29.MouseDown, lblArgument30.MouseDown, lblArgument31.MouseDown, lblArgument32.MouseDown, lblArgument33.MouseDown, lblArgument34.MouseDown
        Dim CurrentOrder As Order
        ' A right-click on an already selected order keeps the selection, so the context menu then
        ' acts on every selected order, which Remove_Click relies on.
        If (e.Button = Windows.Forms.MouseButtons.Right) And Helper.SelectedOrders.Contains(Me.ParentOrder) Then
            Exit Sub
        End If

        ' Only Ctrl alone toggles; Ctrl with Shift or another modifier falls through to the
        ' single-selection branch below.
        If Control.ModifierKeys = Keys.Control Then
            If Helper.SelectedOrders.Contains(Me.ParentOrder) Then
                Helper.SelectedOrders.Remove(Me.ParentOrder)
                Me.ParentOrder.Selected = False
            Else
                Helper.SelectedOrders.Add(Me.ParentOrder)
                Me.ParentOrder.Selected = True
            End If
        Else
            ' A plain click clears every order's Selected flag before emptying the list, so the
            ' flag and list membership stay in step.
            For Each CurrentOrder In Helper.SelectedOrders
                CurrentOrder.Selected = False
            Next
            Helper.SelectedOrders.Clear()

            Me.ParentOrder.Selected = True
            Helper.SelectedOrders.Add(Me.ParentOrder)
        End If
    End Sub

    Private Sub ListBlock_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tblListBlockDouble.DoubleClick, lblNumber.DoubleClick, lblArgument1.DoubleClick, lblArgument2.DoubleClick, lblArgument3.DoubleClick, lblArgument4.DoubleClick, lblArgument5.DoubleClick, lblArgument6.DoubleClick, lblArgument7.DoubleClick, lblArgument8.DoubleClick, lblArgument9.DoubleClick, lblArgument10.DoubleClick, lblArgument11.DoubleClick, lblArgument12.DoubleClick, lblArgument13.DoubleClick, lblArgument14.DoubleClick, lblArgument15.DoubleClick, lblArgument16.DoubleClick, lblArgument17.DoubleClick, lblArgument18.DoubleClick, lblArgument19.DoubleClick, lblArgument20.DoubleClick, lblArgument21.DoubleClick, lblArgument22.DoubleClick, lblArgument23.DoubleClick, lblArgument24.DoubleClick, lblArgument25.DoubleClick, lblArgument26.DoubleClick, lblArgument27.DoubleClick, lblArgument28.DoubleClick, lblArgument29.DoubleClick, lblArgument30.DoubleClick, lblArgument31.DoubleClick, lblArgument32.DoubleClick, lblArgument33.DoubleClick, lblArgument34.DoubleClick
        ' IndexOf is zero-based, so double-clicking the third order of the sheet sets Index to 2.
        ' lblOrderCode is not a handled source here.
        Me.ParentOrder.ParentSheet.Index = Me.ParentOrder.ParentSheet.Orders.IndexOf(Me.ParentOrder)
    End Sub


    Private Sub ListBlock_DragStart(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblNumber.MouseDown
        ' The flag is set before the drag starts. A drop clears it in ListBlock_DragDrop; a drag that
        ' ended without one (a click) is cleared here. Under Mono the drop can arrive after DoDragDrop
        ' has returned Move, so the flag is cleared here only when nothing was dropped.
        Helper.Dragging = True
        ' Recorded so the drop handler can check that the dropped data is the very order whose
        ' drag is under way.
        Helper.DraggedOrder = Me.ParentOrder
        ' sender is typed Object, so DoDragDrop is called late-bound; it returns only when the
        ' drag ends.
        If sender.DoDragDrop(Me.ParentOrder, DragDropEffects.Move) = DragDropEffects.None Then Helper.Dragging = False
    End Sub

    Private Sub ListBlock_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles MyBase.DragEnter, tblListBlockDouble.DragEnter, lblNumber.DragEnter, lblOrderCode.DragEnter, lblArgument1.DragEnter, lblArgument2.DragEnter, lblArgument3.DragEnter, lblArgument4.DragEnter, lblArgument5.DragEnter, lblArgument6.DragEnter, lblArgument7.DragEnter, lblArgument8.DragEnter, lblArgument9.DragEnter, lblArgument10.DragEnter, lblArgument11.DragEnter, lblArgument12.DragEnter, lblArgument13.DragEnter, lblArgument14.DragEnter, lblArgument15.DragEnter, lblArgument16.DragEnter, lblArgument17.DragEnter, lblArgument18.DragEnter, lblArgument19.DragEnter, lblArgument20.DragEnter, lblArgument21.DragEnter, lblArgument22.DragEnter, lblArgument23.DragEnter, lblArgument24.DragEnter, lblArgument25.DragEnter, lblArgument26.DragEnter, lblArgument27.DragEnter, lblArgument28.DragEnter, lblArgument29.DragEnter, lblArgument30.DragEnter, lblArgument31.DragEnter, lblArgument32.DragEnter, lblArgument33.DragEnter, lblArgument34.DragEnter
        ' The move effect is granted only during a drag begun by a block and only for Order data;
        ' otherwise Effect stays None and no drop follows.
        If Helper.Dragging Then
            If TypeOf e.Data.GetData(GetType(Order)) Is Order Then e.Effect = DragDropEffects.Move
        End If
    End Sub

    Private Sub ListBlock_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles MyBase.DragDrop, tblListBlockDouble.DragDrop, lblNumber.DragDrop, lblOrderCode.DragDrop, lblArgument1.DragDrop, lblArgument2.DragDrop, lblArgument3.DragDrop, lblArgument4.DragDrop, lblArgument5.DragDrop, lblArgument6.DragDrop, lblArgument7.DragDrop, lblArgument8.DragDrop, lblArgument9.DragDrop, lblArgument10.DragDrop, lblArgument11.DragDrop, lblArgument12.DragDrop, lblArgument13.DragDrop, lblArgument14.DragDrop, lblArgument15.DragDrop, lblArgument16.DragDrop, lblArgument17.DragDrop, lblArgument18.DragDrop, lblArgument19.DragDrop, lblArgument20.DragDrop, lblArgument21.DragDrop, lblArgument22.DragDrop, lblArgument23.DragDrop, lblArgument24.DragDrop, lblArgument25.DragDrop, lblArgument26.DragDrop, lblArgument27.DragDrop, lblArgument28.DragDrop, lblArgument29.DragDrop, lblArgument30.DragDrop, lblArgument31.DragDrop, lblArgument32.DragDrop, lblArgument33.DragDrop, lblArgument34.DragDrop
        ' Only a drop of the order whose drag is under way moves it (see Helper.DraggedOrder).
        If Helper.Dragging AndAlso e.Data.GetData(GetType(Order)) Is Helper.DraggedOrder Then
            ' The local named Order shadows the type name within this block.
            Dim Order As Order = e.Data.GetData(GetType(Order))
            ' The dragged order is moved to this block's order's position in the sheet.
            ParentOrder.ParentSheet.MoveOrderTo(Order, ParentOrder)
            ParentOrder.ParentSheet.HasChanges = True
            Helper.Dragging = False
        End If
    End Sub


    Private Sub InsertNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mitInsertNew.Click
        ' The new order takes this order's index, so it lands before it: with this order at index
        ' 4, the new one is at 4 and this one moves to 5.
        ParentOrder.ParentSheet.Insert(ParentOrder.ParentSheet.Orders.IndexOf(ParentOrder))
        ParentOrder.ParentSheet.Renumber()
    End Sub

    Private Sub InsertCopied_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mitInsertCopied.Click
        Dim CurrentOrder As Order
        For Each CurrentOrder In Helper.Clipboard
            ' The copies are attached to this sheet before they are inserted into it.
            CurrentOrder.ParentSheet = ParentOrder.ParentSheet
        Next
        ' The copies go in before this order, which moves down by the clipboard count: at index 3
        ' with two copies it ends at 5.
        ParentOrder.ParentSheet.Orders.InsertRange(ParentOrder.ParentSheet.Orders.IndexOf(ParentOrder), Helper.Clipboard)
        ParentOrder.ParentSheet.Renumber()
        ' Index follows this order to its new position after the insert.
        ParentOrder.ParentSheet.Index = ParentOrder.ParentSheet.Orders.IndexOf(ParentOrder)
        ' Clearing the clipboard means each copied order can be inserted only once.
        Helper.Clipboard.Clear()
    End Sub

    Private Sub Remove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mitRemove.Click
        ' The right-click kept the selection, which holds this order, so all selected orders go.
        For Each CurrentOrder As Order In Helper.SelectedOrders
            ' Each order is removed from its own sheet by index, so a selection that spans sheets
            ' is handled.
            CurrentOrder.ParentSheet.Remove(CurrentOrder.ParentSheet.Orders.IndexOf(CurrentOrder))
        Next
        Helper.SelectedOrders.Clear()
    End Sub

    Private Sub Copy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mitCopy.Click
        Dim CurrentOrder As Order
        For Each CurrentOrder In Helper.SelectedOrders
            ' Copies are added without clearing the clipboard, so repeated copies add up until
            ' Insert Copied empties it.
            Helper.Clipboard.Add(CurrentOrder.Clone)
        Next
    End Sub

    Private Sub ContextMenu_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmsOrderList.Opening
        ' Insert Copied is offered only while the clipboard holds at least one order.
        If Helper.Clipboard.Count > 0 Then
            mitInsertCopied.Enabled = True
        Else
            mitInsertCopied.Enabled = False
        End If
    End Sub
End Class
