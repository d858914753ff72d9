''' <summary>
''' Declares the ucExpenseCheckLists class; this declaration adds no members.
''' </summary>
Class ucExpenseCheckLists

End Class
