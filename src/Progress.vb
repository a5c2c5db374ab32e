''' <summary>
''' Shown through its default instance while OrderSheet builds a sheet; pbBar counts the orders made.
''' </summary>
Public Class Progress
End Class
