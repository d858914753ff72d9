Partial Class ucCashFlow

End Class
