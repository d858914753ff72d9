Partial Public Class fmExpenseOver

End Class
