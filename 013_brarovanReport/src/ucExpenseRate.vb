''' <summary>
''' Declares the class without adding any members, fields or behavior here.
''' </summary>
Class ucExpenseRate

End Class
