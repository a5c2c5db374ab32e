Imports System.ComponentModel
''' <summary>
''' Editor for one Order, with the order picker cboOrder and the argument fields cboControl1 to
''' cboControl34. Each edit is checked in Validating and written back to the order in Validated, and
''' after Tab the form moves focus itself, controlled by TabOut.
''' </summary>
Public Class EditBlockDouble

    ''' <summary>
    ''' GotFocus sets this to True, and so does the end of every Validated, while every LostFocus
    ''' flips it. Validated only moves focus itself while it is True, so what it sees depends on
    ''' whether LostFocus has already run for the field being left.
    ''' </summary>
    Public TabOut As Boolean = True
    ''' <summary>
    ''' The order being edited. Every read and write of the name, arguments, formats and help topic
    ''' goes through it, and its ParentSheet is flagged when anything changes.
    ''' </summary>
    Public ParentOrder As Order

    ''' <summary>
    ''' Every handler dereferences ParentOrder, so the owning Order has to be given here before any
    ''' field can be validated.
    ''' </summary>
    Public Sub New(ByVal Parent As Order)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ParentOrder = Parent
        ' The picker lists OrdersTable and completes from OrderAutoCompleteList, which is the same
        ' collection cboOrder_Validating accepts names from, so any completed name passes that
        ' check.
        cboOrder.DataSource = OrdersTable
        cboOrder.AutoCompleteCustomSource = OrderAutoCompleteList
    End Sub

    Private Sub butHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butHelp.Click
        ' Opens the help file at whatever topic ParentOrder.HelpTopic gives for this order.
        Help.ShowHelp(Me, "Victory!.chm", ParentOrder.HelpTopic)
    End Sub

    Private Sub butSingle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSingle.Click
        ' Only clears the order's DoubleOrder flag; this handler does nothing else, so any change
        ' of view is left to Order.
        ParentOrder.DoubleOrder = False
    End Sub

    ''' <summary>
    ''' Checks the order name before focus may leave the picker.
    ''' </summary>
    Private Sub cboOrder_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cboOrder.Validating
        ' An empty name is allowed, and any other text must be an entry of OrderAutoCompleteList.
        ' Because sender is typed Object, Text and Select are resolved at run time.
        If Not sender.Text = "" And Not OrderAutoCompleteList.Contains(sender.Text) Then
            ' Under Mono it is checked again when the window is activated (see cboControl_Validating).
            Refuse(sender.Text & " is not a valid value for this field.")
            ' Cancelling keeps focus in the picker, so Validated and the name update do not run
            ' for refused text.
            e.Cancel = True
            ' Selecting the whole text lets the next keystrokes replace the refused value.
            sender.Select(0, sender.Text.Length)
        End If
    End Sub

    ''' <summary>
    ''' Commits an accepted name to the order, then moves focus itself if the field was left with
    ''' Tab.
    ''' </summary>
    Private Sub cboOrder_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboOrder.Validated
        ' Read at the start, before the reset to True at the end of the handler, so a LostFocus
        ' that already flipped TabOut still counts.
        Dim TabNext As Boolean = TabOut And TabPressed

        ' Only a real change marks the sheet as changed, so leaving the picker untouched does not
        ' flag it.
        If Not ParentOrder.OrderName = sender.Text Then
            ParentOrder.ParentSheet.HasChanges = True
            ParentOrder.OrderName = sender.Text
            ' Called with 0, where the argument fields pass their own Tag.
            ParentOrder.UpdateBlocks(0)
        End If

        ' After the order name, focus goes to the first argument field.
        ' Under Mono the focus is moved once the move under way is done (see cboControl_Validated).
        If TabNext Then BeginInvoke(New MethodInvoker(Sub() cboControl1.Focus()))
        ' Reset so the next Validated starts from True even if no GotFocus comes in between.
        TabOut = True
    End Sub

    ''' <summary>
    ''' Runs for all 34 argument fields; which argument a field edits comes only from its Tag.
    ''' </summary>
    Private Sub cboControl_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cboControl1.Validating, cboControl2.Validating, _
                                                                                                                        cboControl3.Validating, cboControl4.Validating, _
                                                                                                                        cboControl5.Validating, cboControl6.Validating, _
                                                                                                                        cboControl7.Validating, cboControl8.Validating, _
                                                                                                                        cboControl9.Validating, cboControl10.Validating, _
                                                                                                                        cboControl11.Validating, cboControl12.Validating, _
                                                                                                                        cboControl13.Validating, cboControl14.Validating, _
                                                                                                                        cboControl15.Validating, cboControl16.Validating, _
                                                                                                                        cboControl17.Validating, cboControl18.Validating, _
                                                                                                                        cboControl19.Validating, cboControl20.Validating, _
                                                                                                                        cboControl21.Validating, cboControl22.Validating, _
                                                                                                                        cboControl23.Validating, cboControl24.Validating, _
                                                                                                                        cboControl25.Validating, cboControl26.Validating, _
                                                                                                                        cboControl27.Validating, cboControl28.Validating, _
                                                                                                                        cboControl29.Validating, cboControl30.Validating, _
                                                                                                                        cboControl31.Validating, cboControl32.Validating, _
                                                                                                                        cboControl33.Validating, cboControl34.Validating

        ' Leading zeros are dropped from numeric text before validation. For example "007" becomes
        ' "07" and then "7", and "000" stops at "0" because a lone "0" is kept; "-05" is left as
        ' it is since its first character is "-".
        If IsNumeric(sender.Text) Then
            Do While Strings.Left(sender.Text, 1) = "0" And Not sender.Text = "0"
                sender.Text = Strings.Right(sender.Text, sender.Text.Length - 1)
            Loop
        End If

        ' Tag is the index into both Arguments and Formats, so every argument field needs a Tag
        ' that is valid for both.
        If Not ParentOrder.IsArgValid(sender.Tag, sender.Text, ParentOrder.Formats(sender.Tag), True) Then
            ' Under Mono the focused field is checked again each time the window is activated, so
            ' also when the message closes: until a key is released it is refused without another
            ' message (see Helper.Refuse).
            Refuse(sender.Text & " is not a valid value for this field.")
            ' A refused value stays in the box with its leading zeros already removed, because the
            ' stripping above rewrote the text before the check.
            e.Cancel = True
            sender.Select(0, sender.Text.Length)
        End If

    End Sub

    ''' <summary>
    ''' Commits an accepted argument to the order and, if the field was left with Tab, moves focus
    ''' itself.
    ''' </summary>
    Private Sub cboControl_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboControl1.Validated, cboControl2.Validated, _
                                                                                                          cboControl3.Validated, cboControl4.Validated, _
                                                                                                          cboControl5.Validated, cboControl6.Validated, _
                                                                                                          cboControl7.Validated, cboControl8.Validated, _
                                                                                                          cboControl9.Validated, cboControl10.Validated, _
                                                                                                          cboControl11.Validated, cboControl12.Validated, _
                                                                                                          cboControl13.Validated, cboControl14.Validated, _
                                                                                                          cboControl15.Validated, cboControl16.Validated, _
                                                                                                          cboControl17.Validated, cboControl18.Validated, _
                                                                                                          cboControl19.Validated, cboControl20.Validated, _
                                                                                                          cboControl21.Validated, cboControl22.Validated, _
                                                                                                          cboControl23.Validated, cboControl24.Validated, _
                                                                                                          cboControl25.Validated, cboControl26.Validated, _
                                                                                                          cboControl27.Validated, cboControl28.Validated, _
                                                                                                          cboControl29.Validated, cboControl30.Validated, _
                                                                                                          cboControl31.Validated, cboControl32.Validated, _
                                                                                                          cboControl33.Validated, cboControl34.Validated

        ' Taken before TabOut is reset at the end of the handler, as in cboOrder_Validated.
        Dim TabNext As Boolean = TabOut And TabPressed

        ' The text is replaced with CheckCasing's result first, so both the change test and the
        ' stored argument use that form rather than what was typed.
        sender.Text = CheckCasing(sender.Text)

        ' Unchanged values skip the sheet flag and both refreshes.
        If Not ParentOrder.Arguments(sender.Tag) = sender.Text Then
            ParentOrder.ParentSheet.HasChanges = True
            ParentOrder.Arguments(sender.Tag) = sender.Text

            ' Formats are refreshed starting from the next argument, blocks starting from this
            ' one. For example, editing the field with Tag 3 calls UpdateFormats(4) and then
            ' UpdateBlocks(3). Later fields' Validating passes Formats to IsArgValid, so they are
            ' checked against the refreshed formats.
            ParentOrder.UpdateFormats(sender.Tag + 1)
            ParentOrder.UpdateBlocks(sender.Tag)
        End If

        ' Under Mono, Validated runs before the focus has moved, and that move then undoes a Select
        ' made here, or a Select here checks this field again from inside its own check. So the
        ' focus is moved once the move under way is done.
        If TabNext Then BeginInvoke(New MethodInvoker(Sub()
            ' The lambda captures sender, so the move is worked out from the field that was
            ' validated and not from whatever has focus when it runs; with Shift held, focus goes
            ' to the previous control in tab order.
            If ShiftPressed Then
                GetNextControl(sender, False).Select()
            Else
                ' Tab only goes to the next control when it is visible; otherwise focus wraps
                ' around to the order picker.
                If GetNextControl(sender, True).Visible Then
                    GetNextControl(sender, True).Select()
                Else
                    cboOrder.Select()
                End If
            End If
        End Sub))
        ' Same reset as in cboOrder_Validated.
        TabOut = True


    End Sub

    ''' <summary>
    ''' Covers the 34 argument fields and cboOrder, so the picker takes part in the same TabOut
    ''' cycle.
    ''' </summary>
    Private Sub cboControl_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboControl1.LostFocus, cboControl2.LostFocus, _
                                                                                        cboControl3.LostFocus, cboControl4.LostFocus, _
                                                                                        cboControl5.LostFocus, cboControl6.LostFocus, _
                                                                                        cboControl7.LostFocus, cboControl8.LostFocus, _
                                                                                        cboControl9.LostFocus, cboControl10.LostFocus, _
                                                                                        cboControl11.LostFocus, cboControl12.LostFocus, _
                                                                                        cboControl13.LostFocus, cboControl14.LostFocus, _
                                                                                        cboControl15.LostFocus, cboControl16.LostFocus, _
                                                                                        cboControl17.LostFocus, cboControl18.LostFocus, _
                                                                                        cboControl19.LostFocus, cboControl20.LostFocus, _
                                                                                        cboControl21.LostFocus, cboControl22.LostFocus, _
                                                                                        cboControl23.LostFocus, cboControl24.LostFocus, _
                                                                                        cboControl25.LostFocus, cboControl26.LostFocus, _
                                                                                        cboControl27.LostFocus, cboControl28.LostFocus, _
                                                                                        cboControl29.LostFocus, cboControl30.LostFocus, _
                                                                                        cboControl31.LostFocus, cboControl32.LostFocus, _
                                                                                        cboControl33.LostFocus, cboControl34.LostFocus, cboOrder.LostFocus
        ' A flip, not an assignment. TabOut is True after GotFocus, so a LostFocus that comes
        ' before Validated makes it False and that Validated then does not move focus. A LostFocus
        ' that comes after Validated flips the reset True to False until the next GotFocus.
        TabOut = Not TabOut
    End Sub

    ''' <summary>
    ''' Also handles cboOrder, so entering the picker resets TabOut like any argument field.
    ''' </summary>
    Private Sub cboControl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboControl1.GotFocus, cboControl2.GotFocus, _
                                                                                        cboControl3.GotFocus, cboControl4.GotFocus, _
                                                                                        cboControl5.GotFocus, cboControl6.GotFocus, _
                                                                                        cboControl7.GotFocus, cboControl8.GotFocus, _
                                                                                        cboControl9.GotFocus, cboControl10.GotFocus, _
                                                                                        cboControl11.GotFocus, cboControl12.GotFocus, _
                                                                                        cboControl13.GotFocus, cboControl14.GotFocus, _
                                                                                        cboControl15.GotFocus, cboControl16.GotFocus, _
                                                                                        cboControl17.GotFocus, cboControl18.GotFocus, _
                                                                                        cboControl19.GotFocus, cboControl20.GotFocus, _
                                                                                        cboControl21.GotFocus, cboControl22.GotFocus, _
                                                                                        cboControl23.GotFocus, cboControl24.GotFocus, _
                                                                                        cboControl25.GotFocus, cboControl26.GotFocus, _
                                                                                        cboControl27.GotFocus, cboControl28.GotFocus, _
                                                                                        cboControl29.GotFocus, cboControl30.GotFocus, _
                                                                                        cboControl31.GotFocus, cboControl32.GotFocus, _
                                                                                        cboControl33.GotFocus, cboControl34.GotFocus, cboOrder.GotFocus
        ' Entering the order picker or any argument field makes the next Validated move focus by
        ' itself again.
        TabOut = True
    End Sub
End Class
