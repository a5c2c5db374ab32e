Public Class Main
    ''' <summary>
    ''' WithEvents: assigning a new order moves the DoubleOrderChanged and FormatUpdated handlers to
    ''' that order.
    ''' </summary>
    Public WithEvents MyOrderSheet As OrderSheet
    Public WithEvents MyCurrentOrder As Order
    Private ebEditBlock As UserControl
    Private olOrderList As New OrderList
    Private blnEnterFunction As Boolean

#Region " Window Methods "

#Region " Form Methods "

    Private Sub Main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' Name:        Main_Load
        ' Inputs:      None
        ' Returns:     None
        ' Description: Loads list of orders into combobox, sets the current
        '                order, and sets a few statusbar items
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        Try
            Dim myMDIparent As MDIParent

            ' Initialize tooltip
            Dim ttpToolTip As New ToolTip
            ttpToolTip.SetToolTip(butInsert, "Insert Order")
            ttpToolTip.SetToolTip(butRemove, "Remove Order")

            ' Under Mono a tool strip sizes a text box to its text, which left the position box 1
            ' pixel wide; it keeps its designed width, as on Windows.
            bniPosition.TextBox.MinimumSize = New Size(40, 0)

            ' Default to first order
            UpdateScreen()
            ' Change form title
            Me.Controls.Add(olOrderList)
            ' The title is built after UpdateScreen, so MyOrderSheet must be assigned before the
            ' form loads.
            Me.Text = MyOrderSheet.Country & " " & MyOrderSheet.Game & " Turn " & MyOrderSheet.Turn
            ' Script order data as needed
            myMDIparent = Me.MdiParent
            ' This assumes MdiParent is an MDIParent. Any failure here is caught and shown in a
            ' message box.
            myMDIparent.sblCountry.Text = "Country: " & MyOrderSheet.Country
            myMDIparent.sblGame.Text = "Game: " & MyOrderSheet.Game
            myMDIparent.sblTurn.Text = "Turn: " & MyOrderSheet.Turn
            myMDIparent.sblTech.Text = "Tech: " & MyOrderSheet.Tech

        Catch err As Exception
            MessageBox.Show("An error occured while executing: Main.Main_Load(sender As Object, e as EventArgs)" & _
                     vbCrLf & "Type: " & err.GetType.ToString & _
                     vbCrLf & "Message: " & err.Message)
        End Try

    End Sub

    Private Sub Main_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' Name:        Main_Resize
        ' Inputs:      None
        ' Returns:     None
        ' Description: Sets controls to correct positions when window is
        '                resized
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        Try
            ' Resize can fire before the sheet and the current order are assigned, so both are
            ' checked for Nothing before DoubleOrder is read. The offsets must match the ones used
            ' in UpdateScreen.
            If IsNothing(MyOrderSheet) = False AndAlso IsNothing(MyCurrentOrder) = False AndAlso MyCurrentOrder.DoubleOrder = True Then
                olOrderList.Height = Me.Height - 487
                olOrderList.Width = Me.Width - 40
            Else
                olOrderList.Height = Me.Height - 287
                olOrderList.Width = Me.Width - 40
            End If

        Catch err As Exception
            MessageBox.Show(("An error occured while executing: Main.Main_Resize(sender As Object, e as EventArgs)" & _
                     vbCrLf & "Type: " & err.GetType.ToString & _
                     vbCrLf & "Message: " & err.Message))
        End Try

    End Sub

    Private Sub Main_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' Name:        Main_KeyDown
        ' Inputs:      None
        ' Returns:     None
        ' Description: Sets a global if the shift key is pressed
        ' Details:     http://www.vb-helper.com/howto_catch_shift_and_control_keys.html
        ' Details:     Read: for limitations while dealing with validation
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        If e.KeyCode = Keys.ShiftKey Then
            ' KeyPreview is set on the form, so key events reach these handlers before the focused
            ' control. ShiftPressed is a shared flag that other code can read.
            Helper.ShiftPressed = True
        End If

    End Sub

    Friend Sub Main_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' Name:        Main_KeyUp
        ' Inputs:      None
        ' Returns:     None
        ' Description: Reverses shift variable and trigers validation
        ' Details:     Read this post in order to understand how to handle
        '                validation with arrow keys if you ever use that.
        '                http://www.vb-helper.com/place_messages.txt
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        Try
            If e.KeyCode = Keys.ShiftKey Then
                Helper.ShiftPressed = False
            End If

            ' A failed validation leaves this flag set, and the next key release is swallowed here
            ' before Enter or Alt+R is acted on. The flag is cleared so that only one key is
            ' swallowed.
            If Helper.ValidationError = True Then
                e.Handled = True
                Helper.ValidationError = False
                Exit Sub
            End If

            If e.KeyCode = Keys.Enter Then
                If e.Alt = True Then
                    If ebEditBlock.ValidateChildren Then
                        ' Index is zero-based while order numbers start at 1, so on the last order
                        ' a new one is appended before stepping. For example, with 5 orders at
                        ' Index 4, order 6 is added (7 if one of them is double, as it holds two
                        ' numbers), and MoveNext then always has a target.
                        If MyOrderSheet.Index = MyOrderSheet.Orders.Count - 1 Then MyOrderSheet.Orders.Add(New Order(MyOrderSheet, MyOrderSheet.Orders.Count + MyOrderSheet.CountDoubleOrders() + 1))
                        MyOrderSheet.MoveNext()
                        ' After moving, focus returns to the order combobox of the newly built
                        ' edit block. Under Mono, Select gives the new block no focus; Focus does.
                        ebEditBlock.Controls.Find("cboOrder", True)(0).Focus()
                    End If
                    e.Handled = True
                Else
                    ' A plain Enter is turned into a Tab so that focus moves to the next field.
                    ' Under Mono, SendKeys does not reach the focused field, so the Tab is handed
                    ' on here.
                    MarkTab()
                    ProcessDialogKey(Keys.Tab)
                    e.Handled = True
                End If
            End If

            ' If the alt+r "repeat previous" is pressed
            If e.KeyCode = Keys.R And e.Alt = True And MyOrderSheet.Index > 0 Then
                ' The old block is taken off first: under Mono, removing the block that holds the
                ' focus checks it, and its order box would write its old order over the copy.
                Me.Controls.Remove(ebEditBlock)

                ' Avoid events from firing by manually setting values and calling "UpdateScreen"
                ' Set the orders equal to each other
                MyCurrentOrder.OrderCode = MyOrderSheet.Orders(MyOrderSheet.Index - 1).OrderCode

                ' Set all the arguments equal to each other
                ' NOTE: this will trigger updateblock and updateformats because they're containers
                For i As Short = 1 To 34
                    ' All 34 arguments are copied even for a single order, so Arguments must hold
                    ' indexes 1 to 34 on both orders.
                    MyCurrentOrder.Arguments(i) = MyOrderSheet.Orders(MyOrderSheet.Index - 1).Arguments(i).ToString
                    MyCurrentOrder.UpdateBlocks(i)
                Next

                ' Changes to arguments: trigger formatupdates, re-update display
                MyCurrentOrder.UpdateFormats(1)
                ' A repeat flags the sheet as changed, as Insert and Remove do.
                MyOrderSheet.HasChanges = True
                ' Rebuilds the edit block from the copied values so the screen shows them.
                UpdateScreen()

                ' Set the focus back to the first control (Focus, since Select gives it none under Mono)
                ebEditBlock.Controls.Find("cboOrder", True)(0).Focus()
                e.Handled = True


            End If

        Catch err As Exception
            MessageBox.Show(("An error occured while executing: Main.Main_KeyUp(sender As Object, e as KeyEventArgs)" & _
                             vbCrLf & "Type: " & err.GetType.ToString & _
                             vbCrLf & "Message: " & err.Message))
        End Try

    End Sub

    ''' <summary>
    ''' Under Mono an Alt+letter puts the main window's menu into keyboard mode, and the menu then
    ''' holds the keyboard, so the key-up of Alt+R and Alt+Enter would never reach Main_KeyUp. Their
    ''' key-down is kept from the menu. A Tab is marked while it is handled.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = (Keys.Alt Or Keys.R) OrElse keyData = (Keys.Alt Or Keys.Enter) Then Return True
        If (keyData And Not Keys.Shift) = Keys.Tab Then MarkTab()
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    ''' <summary>
    ''' Marks a Tab until the messages already waiting have been handled. Under Mono a field is also
    ''' checked when a click or the window's activation moves the focus, before its LostFocus, so
    ''' TabOut alone can't tell a Tab from those. That activation also clears the edit block's record
    ''' of its focused field, and the Tab would then start from the order box: it is set again.
    ''' </summary>
    Private Sub MarkTab()
        Helper.TabPressed = True
        BeginInvoke(New MethodInvoker(Sub() Helper.TabPressed = False))
        For Each Field As Control In ebEditBlock.Controls.Find("cboOrder", True)(0).Parent.Controls
            If Field.Focused Then ebEditBlock.ActiveControl = Field
        Next
    End Sub

    ''' <summary>
    ''' A Tab that finds no visible field after the focused one, in the edit block, puts the focus on
    ''' the block's help button; that checks the field, and its Validated handler then moves the
    ''' focus where it belongs. Under Mono such a Tab would go on to the order list, where a refused
    ''' field is checked again for each row and the list is left pointing at a control outside it.
    ''' A Tab from the position box goes there too: a refused number left the list pointing at the
    ''' box, and the next activation of the window threw.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
        If (keyData And Not Keys.Shift) = Keys.Tab AndAlso (ActiveControl Is ebEditBlock OrElse ebEditBlock.Contains(ActiveControl) OrElse bniPosition.Focused) Then
            ActiveControl = ebEditBlock.Controls.Find("butHelp", True)(0)
            Return True
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    Private Sub Main_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' Name:        Main_Closing
        ' Inputs:      None
        ' Returns:     None
        ' Description: If there's been changes to the orderfile, this will
        '                prompt you to save
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        Try
            ' A refused field or position number has cancelled the close: nothing is asked.
            If e.Cancel Then Exit Sub
            If Not MyOrderSheet Is Nothing Then
                If MyOrderSheet.HasChanges Then
                    If MessageBox.Show("Do you wish to save " & Text & "?", _
                                                                                  "Unsaved changes!", _
                                                                                  MessageBoxButtons.YesNo) = DialogResult.Yes Then
                        MyOrderSheet.Save()
                    End If
                    ' The sheet is disposed whether the user answers Yes or No, but only when
                    ' there were changes. The question itself never cancels the close.
                    MyOrderSheet.Dispose()
                End If
            End If
        Catch err As Exception
            MessageBox.Show(("An error occured while executing: Main.Main_Closing(sender As Object, e as FormClosingEventArgs)" & _
                             vbCrLf & "Type: " & err.GetType.ToString & _
                             vbCrLf & "Message: " & err.Message))
        End Try
    End Sub

    Private Sub Main_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' Name:        Main_Activated
        ' Inputs:      None
        ' Returns:     None
        ' Description: Replaces the statusbar fields with the current data
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        Try
            Dim myMDIparent As MDIParent

            ' Script order data as needed
            myMDIparent = Me.MdiParent
            myMDIparent.sblCountry.Text = "Country: " & MyOrderSheet.Country
            myMDIparent.sblGame.Text = "Game: " & MyOrderSheet.Game
            myMDIparent.sblTurn.Text = "Turn: " & MyOrderSheet.Turn
            myMDIparent.sblTech.Text = "Tech: " & MyOrderSheet.Tech

            ' Resets the tabout here so we can break it when leaving the screen and see the combobox selection highlighted again
            If Not IsNothing(ebEditBlock) Then
                ' Setting TabOut back on each activation lets the combobox selection show
                ' highlighted again after leaving the screen.
                If TypeOf ebEditBlock Is EditBlockSingle Then DirectCast(ebEditBlock, EditBlockSingle).TabOut = True
                If TypeOf ebEditBlock Is EditBlockDouble Then DirectCast(ebEditBlock, EditBlockDouble).TabOut = True
            End If

        Catch err As Exception
            MessageBox.Show(("An error occured while executing: Main.Main_Activated(sender As Object, e as EventArgs)" & _
                             vbCrLf & "Type: " & err.GetType.ToString & _
                             vbCrLf & "Message: " & err.Message))
        End Try

    End Sub

#End Region

#Region " Menu Methods "

    Private Sub mitOptions_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Options.ShowDialog(Me)
    End Sub

    Private Sub mitAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        About.Show()
    End Sub

    Private Sub mitRulebook_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Help.ShowHelpIndex(Me, "Victory!.chm")
    End Sub

#End Region

#Region " Buttons Methods "

    Private Sub bniMoveFirstItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bniMoveFirstItem.Click
        ' Navigation happens only if the edit block validates. Otherwise the position stays where
        ' it is.
        If ebEditBlock.ValidateChildren() = True Then
            MyOrderSheet.MoveFirst()
            ebEditBlock.Controls.Find("cboOrder", True)(0).Focus()
        End If
    End Sub

    Private Sub bniMovePreviousItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bniMovePreviousItem.Click
        If ebEditBlock.ValidateChildren() = True Then
            MyOrderSheet.MovePrevious()
            ebEditBlock.Controls.Find("cboOrder", True)(0).Focus()
        End If
    End Sub

    Private Sub bniMoveNextItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bniMoveNextItem.Click
        If ebEditBlock.ValidateChildren() = True Then
            MyOrderSheet.MoveNext()
            ebEditBlock.Controls.Find("cboOrder", True)(0).Focus()
        End If
    End Sub

    Private Sub bniMoveLastItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bniMoveLastItem.Click
        If ebEditBlock.ValidateChildren() = True Then
            MyOrderSheet.MoveLast()
            ebEditBlock.Controls.Find("cboOrder", True)(0).Focus()
        End If
    End Sub

    Private Sub bniPosition_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles bniPosition.Validating

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' Name:        bniPosition_Validating
        ' Inputs:      None (uses annonymous sender because I'm son lazy.)
        ' Returns:     None
        ' Description: seems self explanitory
        ' Details:     Points to check out later:
        '               "Note that if you are using KeyCode and KeyValue properties list, DelayedValidation is not applicable."
        '               - http://support.microsoft.com/kb/306022
        '              Inspiration from:
        '               - http://www.dreamincode.net/forums/index.php?showtopic=84928 (TextBox Validation)
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        If Not IsNumeric(sender.Text) OrElse CInt(sender.Text) < 1 OrElse CInt(sender.Text) > MyOrderSheet.Orders.Count + MyOrderSheet.CountDoubleOrders() + 1 Then
            ' Accepts 1 to the last order's number + 1, a double order holding two. With 10 orders,
            ' one of them double, 12 passes and 13 is rejected.
            ' Cancelling keeps focus in the box and selects the text for retyping.
            Helper.Refuse(sender.Text & " is not a valid order number.")
            e.Cancel = True
            sender.Select(0, sender.Text.Length)
            ' Under Mono, a click into the edit block that is refused here leaves the block pointing
            ' at the box, and the window's next activation then throws. Once that focus change is
            ' done the window points at the box itself, as it already does on Windows.
            BeginInvoke(New MethodInvoker(Sub() ActiveControl = bniPosition.Control))
        End If

    End Sub

    Private Sub bniPosition_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles bniPosition.Validated
        ' Under Mono, a click that leaves the box checks it from inside the edit block's focus change,
        ' before the window knows that the box has lost the focus, so a Focus made here checks the
        ' box again, without end. The move is made once the focus change under way is done, unless
        ' the window has been closed meanwhile (closing checks the box too).
        BeginInvoke(New MethodInvoker(Sub()
        If IsDisposed Then Exit Sub
        If ebEditBlock.ValidateChildren() = True Then
            ' An empty Text skips MoveTo, which keeps CInt from failing on "". Focus still returns
            ' to the order combobox.
            If Not sender.Text = "" Then ' I don't understand why but when you type a double digint number in, it valides (correctly) once for the first number, and then pssibly a blank string.
                MyOrderSheet.MoveTo(CInt(sender.Text))
            End If
            ebEditBlock.Controls.Find("cboOrder", True)(0).Focus()
        End If
        End Sub))
    End Sub


    Private Sub butInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butInsert.Click
        MyOrderSheet.Insert()
        ' Insert and Remove flag the sheet as changed so that closing prompts to save.
        MyOrderSheet.HasChanges = True
        UpdateScreen()
    End Sub

    Private Sub butRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butRemove.Click
        MyOrderSheet.Remove()
        MyOrderSheet.HasChanges = True
        UpdateScreen()
    End Sub

#End Region

#End Region

    ''' <summary>
    ''' Runs on IndexChanged and DoubleOrderChanged. It discards the old edit block and builds a new
    ''' one of the matching type, because a single and a double block have different control counts.
    ''' </summary>
    Public Sub UpdateScreen() Handles MyOrderSheet.IndexChanged, MyCurrentOrder.DoubleOrderChanged
        ' Remove the old editblock
        Me.Controls.Remove(ebEditBlock)
        ' It is disposed once the event under way is done, since that event can be its own
        ' (its Double or Single button).
        If ebEditBlock IsNot Nothing Then BeginInvoke(New MethodInvoker(AddressOf ebEditBlock.Dispose))

        ' Turn off the view while initilizing
        olOrderList.Visible = False

        ' Change currentorder to the current location (this, alone, will update the screen)
        MyCurrentOrder = MyOrderSheet.Orders.Item(MyOrderSheet.Index)

        ' Create an editblock depending on order type
        If MyCurrentOrder.DoubleOrder = False Then
            ' A single block is filled for controls 1 to 17 and a double block for 1 to 34. Each
            ' block must contain cboOrder, cboControlN and lblControlN, or Find(...)(0) throws.
            ebEditBlock = New EditBlockSingle(MyCurrentOrder)
            ebEditBlock.Controls.Find("cboOrder", True)(0).Text = MyCurrentOrder.OrderName

            ' Update format of all combobox arguments
            For i As Short = 1 To 17
                ' Mid passes characters 2 to 7 of the format string. For example, "ABCDEFGH" gives
                ' "BCDEFG".
                MyCurrentOrder.UpdateControl(DirectCast(ebEditBlock.Controls.Find("cboControl" & i, True)(0), ComboBox), _
                                             CType(ebEditBlock.Controls.Find("lblControl" & i, True)(0), Label), _
                                             Mid(MyCurrentOrder.Formats(i), 2, 6))
                ebEditBlock.Controls.Find("cboControl" & i, True)(0).Text = MyCurrentOrder.Arguments(i)
            Next
        Else
            ebEditBlock = New EditBlockDouble(MyCurrentOrder)
            ebEditBlock.Controls.Find("cboOrder", True)(0).Text = MyCurrentOrder.OrderName

            ' Update format of all combobox arguments
            For i As Short = 1 To 34
                MyCurrentOrder.UpdateControl(DirectCast(ebEditBlock.Controls.Find("cboControl" & i, True)(0), ComboBox), _
                                             CType(ebEditBlock.Controls.Find("lblControl" & i, True)(0), Label), _
                                             Mid(MyCurrentOrder.Formats(i), 2, 6))
                ebEditBlock.Controls.Find("cboControl" & i, True)(0).Text = MyCurrentOrder.Arguments(i)
            Next
        End If

        ' Set positional information
        bniPosition.Text = MyCurrentOrder.OrderNumber

        ' Sets position information of order list
        ' NOTE: hard coding stuff is bad, but I can't see a reason to make the sizes of these items relative while the program is running
        olOrderList.Left = 12
        olOrderList.Width = Me.Width - 40
        If MyCurrentOrder.DoubleOrder = False Then
            olOrderList.Top = 240
            ' The list bottom is the same for both layouts: 240 + (Height - 287) and 440 + (Height
            ' - 487) both give Height - 47. Main_Resize uses the same offsets, so change both
            ' together.
            olOrderList.Height = Me.Height - 287

            bnNavigator.Top = 210
            butInsert.Top = 209
            butRemove.Top = 209
        Else
            ' A double order's edit block is 200 pixels taller, so the list, navigator and buttons
            ' all move down 200.
            olOrderList.Top = 440
            olOrderList.Height = Me.Height - 487

            bnNavigator.Top = 410
            butInsert.Top = 409
            butRemove.Top = 409
        End If

        ' Sets up order editor block
        ebEditBlock.Top = 5
        ebEditBlock.Left = 14
        ' The block is added only after it has been positioned.
        Me.Controls.Add(ebEditBlock)

        ' Adds any numbers to listing
        olOrderList.DisplaySheet(MyOrderSheet)

        ' turn the top back on and scroll to the current Item
        olOrderList.Visible = True
        If MyCurrentOrder.DoubleOrder = False Then
            ' Scrolling happens after the list is made visible again, so the current order's list
            ' block is shown.
            olOrderList.pnlOrderList.ScrollControlIntoView(MyCurrentOrder.MyListBlockSingle)
        Else
            olOrderList.pnlOrderList.ScrollControlIntoView(MyCurrentOrder.MyListBlockDouble)
        End If

    End Sub

    ' To streamline front end updates
    Private Sub FormatUpdated(ByVal intNum As Short) Handles MyCurrentOrder.FormatUpdated
        ' By definition there are no full changes made here
        If intNum < 18 Or TypeOf ebEditBlock Is EditBlockDouble Then
            ' A single edit block has only cboControl1 to cboControl17. Higher numbers are skipped
            ' unless the block is double, since Find(...)(0) would throw for a missing control.
            MyCurrentOrder.UpdateControl(DirectCast(ebEditBlock.Controls.Find("cboControl" & intNum, True)(0), ComboBox), _
                                         CType(ebEditBlock.Controls.Find("lblControl" & intNum, True)(0), Label), _
                                         Mid(MyCurrentOrder.Formats(intNum), 2, 6))
        End If
    End Sub

    ''' <summary>
    ''' Only the list is redrawn here. The edit block is left as it is.
    ''' </summary>
    Private Sub UpdateList() Handles MyOrderSheet.OrderListChanged
        ' User has triggered repeat, trigger listview refresh in case that's going to be used
        olOrderList.DisplaySheet(MyOrderSheet)
    End Sub


End Class
