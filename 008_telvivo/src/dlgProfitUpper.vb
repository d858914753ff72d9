''' <summary>
''' Declares a class, visible only inside its assembly, that defines no members here.
''' </summary>
Friend Class dlgProfitUpper

End Class
