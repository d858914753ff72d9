' Stands in for the scraping scripts and the test bank site (answers nothing yet).
Module ScrapSite
    Public Function Serve(ByVal ctx As System.Net.HttpListenerContext) As Boolean
        Return False
    End Function
End Module
