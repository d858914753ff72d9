''' <summary>
''' Declares a class whose body here holds no members or handlers.
''' </summary>
Public Class frmScrapMon

End Class
