''' <summary>
''' Declares a class, reachable only within its assembly, whose body declares no members.
''' </summary>
Friend Class ucExpenseSumRate

End Class
