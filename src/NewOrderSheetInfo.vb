''' <summary>
''' Holds the values an OrderSheet constructor copies onto a new sheet; Length gives the number of
''' imported orders.
''' </summary>
Public Class NewOrderSheetInfo
    Public Account As Integer
    Public Game As Short
    Public Country As String
    Public CountryCode As String
    Public Turn As Short
    Public Tech As String
    Public Length As Short
End Class
