''' <summary>
''' Declares a public form class with no members of its own.
''' </summary>
Public Class dlgIntro2

End Class
