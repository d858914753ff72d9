Module mdMain
    ''' <summary>
    ''' End stops the process at once. Args is ignored.
    ''' </summary>
    Public Sub Main(ByVal Args() As String)
        End
    End Sub
End Module
