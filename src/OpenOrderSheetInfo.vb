''' <summary>
''' Adds the saved database rows, one per order, that the open-sheet constructor turns into orders.
''' </summary>
Public Class OpenOrderSheetInfo
    Inherits NewOrderSheetInfo
    Public Table() As DataRow
End Class
