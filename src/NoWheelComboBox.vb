Public Class NoWheelComboBox
    Inherits ComboBox

    Dim _selectedIndex As Integer = 0
    Dim _onMouseWheel As Boolean = False

    Protected Overrides Sub OnMouseWheel(ByVal e As System.Windows.Forms.MouseEventArgs)
        _onMouseWheel = True
        _selectedIndex = Me.SelectedIndex
        ' A zero delta lets the event through without scrolling.
        Dim mwe As New MouseEventArgs(e.Button, _
         e.Clicks, e.X, e.Y, 0)
        MyBase.OnMouseWheel(mwe)
        ' A wheel that changed nothing (on the first or last item) leaves no change to put back: the
        ' flag ends once the wheel's message is done, so it can't revert the user's next pick.
        BeginInvoke(New MethodInvoker(Sub() _onMouseWheel = False))
    End Sub

    Protected Overrides Sub OnSelectedIndexChanged(ByVal e As System.EventArgs)
        If _onMouseWheel = True Then
            ' Put back any index the wheel changed; the flag covers one change only.
            If Me.SelectedIndex <> _selectedIndex Then
                Me.SelectedIndex = _selectedIndex
            End If
            _onMouseWheel = False
        End If
        MyBase.OnSelectedIndexChanged(e)
    End Sub

End Class
