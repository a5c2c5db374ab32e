''' <summary>
''' Stacks each order of the sheet as a single or double row block in pnlOrderList, marking the
''' block's number label orange when the order fails validation.
''' </summary>
Public Class OrderList

    Sub DisplaySheet(ByVal MyOrderSheet As OrderSheet)
        ' Clearing first makes each call rebuild the list instead of adding to what is already
        ' shown.
        pnlOrderList.Controls.Clear()
        Dim MyOrder As Order
        Dim iTopCounter As Int16
        Dim NormalColor As Color
        For Each MyOrder In MyOrderSheet.Orders
            Dim MyOrderUC As UserControl
            If Not MyOrder.DoubleOrder Then
                MyOrderUC = MyOrder.MyListBlockSingle
            Else
                MyOrderUC = MyOrder.MyListBlockDouble
            End If
            ' Rows are 17 pixels tall, and a double order takes two rows.
            MyOrderUC.Top = iTopCounter * 17
            pnlOrderList.Controls.Add(MyOrderUC)

            ' NormalColor is never assigned, so valid orders get Color.Empty.
            If MyOrder.Validate Then
                ' Only the first nested lblNumber found is recoloured, and a block without one
                ' throws.
                MyOrderUC.Controls.Find("lblNumber", True)(0).BackColor = NormalColor
            Else
                MyOrderUC.Controls.Find("lblNumber", True)(0).BackColor = Color.Orange
            End If

            ' Example: single, double, single orders get tops 0, 17 and 51.
            If Not MyOrder.DoubleOrder Then
                iTopCounter += 1
            Else
                iTopCounter += 2
            End If
        Next
    End Sub

End Class
