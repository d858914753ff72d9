Partial Class ucItemAllView

End Class
