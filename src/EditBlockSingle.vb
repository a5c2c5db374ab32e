''' <summary>
''' An editing block for one order: an order box and up to seventeen argument fields, with fields
''' beyond the order's arguments kept hidden.
''' </summary>
Public Class EditBlockSingle

    Public Sub New(ByVal Parent As Order)
        InitializeComponent()
        ParentOrder = Parent
        Me.cboOrder.DataSource = Helper.OrdersTable
        Me.cboOrder.AutoCompleteCustomSource = Helper.OrderAutoCompleteList
    End Sub
    Public TabOut As Boolean = True
    Public ParentOrder As Order

    Private Sub butHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butHelp.Click
        Help.ShowHelp(Me, "Victory!.chm", ParentOrder.HelpTopic)
    End Sub
    Private Sub butDouble_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butDouble.Click
        ParentOrder.DoubleOrder = True
    End Sub
    Private Sub cboOrder_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cboOrder.Validating
        ' An empty order is accepted. Any other text must be in the autocomplete list.
        If sender.Text <> "" And Not Helper.OrderAutoCompleteList.Contains(sender.Text) Then
            ' Under Mono it is checked again when the window is activated (see cboControl_Validating).
            Helper.Refuse(sender.Text & " is not a valid value for this field.")
            e.Cancel = True
            sender.Select(0, sender.Text.Length)
        End If
    End Sub
    Private Sub cboOrder_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboOrder.Validated
        Dim GoForward As Boolean = TabOut And Helper.TabPressed
        If ParentOrder.OrderName <> sender.Text Then
            ParentOrder.ParentSheet.HasChanges = True
            ParentOrder.OrderName = sender.Text
            ParentOrder.UpdateBlocks(0)
        End If
        ' Under Mono the focus is moved once the move under way is done (see cboControl_Validated).
        If GoForward Then BeginInvoke(New MethodInvoker(Sub() cboControl1.Focus()))
        TabOut = True
    End Sub
    Private Sub cboControl_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cboControl17.Validating, cboControl16.Validating, cboControl15.Validating, cboControl14.Validating, cboControl13.Validating, cboControl12.Validating, cboControl11.Validating, cboControl10.Validating, cboControl9.Validating, cboControl8.Validating, cboControl7.Validating, cboControl6.Validating, cboControl5.Validating, cboControl4.Validating, cboControl3.Validating, cboControl2.Validating, cboControl1.Validating
        ' Leading zeros are stripped before the check, so "007" becomes "7" and "000" becomes "0".
        If IsNumeric(sender.Text) Then
            Do While Microsoft.VisualBasic.Left(sender.Text, 1) = "0" And sender.Text <> "0"
                sender.Text = Microsoft.VisualBasic.Right(sender.Text, sender.Text.Length - 1)
            Loop
        End If
        ' Tag holds the field number 1 to 17 as text. It indexes both Arguments and Formats.
        If Not ParentOrder.IsArgValid(sender.Tag, sender.Text, ParentOrder.Formats(sender.Tag), True) Then
            ' Under Mono the focused field is checked again each time the window is activated, so
            ' also when the message closes: until a key is released it is refused without another
            ' message (see Helper.Refuse).
            Helper.Refuse(sender.Text & " is not a valid value for this field.")
            e.Cancel = True
            sender.Select(0, sender.Text.Length)
        End If
    End Sub
    Private Sub cboControl_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboControl17.Validated, cboControl16.Validated, cboControl15.Validated, cboControl14.Validated, cboControl13.Validated, cboControl12.Validated, cboControl11.Validated, cboControl10.Validated, cboControl9.Validated, cboControl8.Validated, cboControl7.Validated, cboControl6.Validated, cboControl5.Validated, cboControl4.Validated, cboControl3.Validated, cboControl2.Validated, cboControl1.Validated
        Dim GoForward As Boolean = TabOut And Helper.TabPressed
        ' Casing is applied before the comparison, so the stored argument and the change check
        ' both use the cased text.
        sender.Text = Helper.CheckCasing(sender.Text)
        If ParentOrder.Arguments(sender.Tag) <> sender.Text Then
            ParentOrder.ParentSheet.HasChanges = True
            ParentOrder.Arguments(sender.Tag) = sender.Text
            ' The sheet is marked only when the text really differs. Tag "3" plus 1 gives 4, so
            ' formats are refreshed from the following field onward.
            ParentOrder.UpdateFormats(sender.Tag + 1)
            ParentOrder.UpdateBlocks(sender.Tag)
        End If
        'Make the effing thing tab
        ' Under Mono, Validated runs before the focus has moved, and that move then undoes a Select
        ' made here, or a Select here checks this field again from inside its own check. So the
        ' focus is moved once the move under way is done.
        If GoForward Then BeginInvoke(New MethodInvoker(Sub()
            ' Shift+Tab always steps back. Tab moves to the next field only if it is visible, and
            ' otherwise wraps to the order box.
            If Helper.ShiftPressed Then
                GetNextControl(sender, False).Select()
            Else
                If GetNextControl(sender, True).Visible Then
                    GetNextControl(sender, True).Select()
                Else
                    cboOrder.Select()
                End If
            End If
        End Sub))
        TabOut = True
    End Sub
    ''' <summary>
    ''' On a mouse click LostFocus fires before Validated and flips TabOut off, so Validated leaves
    ''' focus where the user clicked. On Tab, Validated runs first and still sees True.
    ''' </summary>
    Private Sub cboControl_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboControl17.LostFocus, cboControl16.LostFocus, cboControl15.LostFocus, cboControl14.LostFocus, cboControl13.LostFocus, cboControl12.LostFocus, cboControl11.LostFocus, cboControl10.LostFocus, cboControl9.LostFocus, cboControl8.LostFocus, cboControl7.LostFocus, cboControl6.LostFocus, cboControl5.LostFocus, cboControl4.LostFocus, cboControl3.LostFocus, cboControl2.LostFocus, cboControl1.LostFocus, cboOrder.LostFocus
        TabOut = Not TabOut
    End Sub
    Private Sub cboControl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboControl17.GotFocus, cboControl16.GotFocus, cboControl15.GotFocus, cboControl14.GotFocus, cboControl13.GotFocus, cboControl12.GotFocus, cboControl11.GotFocus, cboControl10.GotFocus, cboControl9.GotFocus, cboControl8.GotFocus, cboControl7.GotFocus, cboControl6.GotFocus, cboControl5.GotFocus, cboControl4.GotFocus, cboControl3.GotFocus, cboControl2.GotFocus, cboControl1.GotFocus, cboOrder.GotFocus
        ' Entering any field resets TabOut, so a False left by a click never carries over.
        TabOut = True
    End Sub
End Class
