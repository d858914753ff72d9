Module mdMain
    ''' <summary>
    ''' Environment.Exit stops the process at once. Args is ignored.
    ''' </summary>
    Public Sub Main(ByVal Args() As String)
        Environment.Exit(0)
    End Sub
End Module
