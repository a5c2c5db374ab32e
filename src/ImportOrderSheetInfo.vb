''' <summary>
''' Adds to the sheet fields the raw imported text that is cut into 576-character orders.
''' </summary>
Public Class ImportOrderSheetInfo
    Inherits NewOrderSheetInfo
    Public ImportString As String
End Class
