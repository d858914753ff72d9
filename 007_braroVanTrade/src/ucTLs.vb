Partial Class ucTLs

End Class
