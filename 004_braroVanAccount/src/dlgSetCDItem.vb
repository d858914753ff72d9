''' <summary>
''' Declares a class accessible only within its own assembly; this declaration adds no members.
''' </summary>
Friend Class dlgSetCDItem

End Class
