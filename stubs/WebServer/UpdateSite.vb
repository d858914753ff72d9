' Stands in for the update server that Start.exe reads: serves the files of update/ beside WebServer.exe by their name.
Module UpdateSite
    Private ReadOnly Folder As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "update")

    Public Function Serve(ByVal ctx As HttpListenerContext) As Boolean
        Dim f = Path.Combine(Folder, Path.GetFileName(ctx.Request.Url.AbsolutePath))
        If ctx.Request.Url.Host.ToLowerInvariant() <> "www.update.example" OrElse Not File.Exists(f) Then Return False
        Dim b = File.ReadAllBytes(f)
        ctx.Response.ContentType = "application/octet-stream"
        ctx.Response.ContentLength64 = b.Length
        ctx.Response.OutputStream.Write(b, 0, b.Length)
        ctx.Response.Close()
        Console.WriteLine("200 " & ctx.Request.HttpMethod & " " & ctx.Request.Url.ToString())
        Return True
    End Function
End Module
