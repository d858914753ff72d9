' Stand-in for Microsoft.JScript.GlobalObject (the JScript URI functions used by TalbeRix).
Namespace Microsoft.JScript
    Public Class GlobalObject
        Private Shared Function Enc(ByVal s As String, ByVal keep As String) As String
            Dim sb As New System.Text.StringBuilder
            ' An unpaired surrogate is encoded as U+FFFD here, where JScript's encodeURI and
            ' encodeURIComponent throw a URIError.
            For Each b As Byte In System.Text.Encoding.UTF8.GetBytes(If(s, ""))
                Dim c As Char = ChrW(b)
                If b < 128 AndAlso (Char.IsLetterOrDigit(c) OrElse keep.IndexOf(c) >= 0) Then sb.Append(c) Else sb.Append("%" & b.ToString("X2"))
            Next
            Return sb.ToString()
        End Function
        Public Shared Function encodeURIComponent(ByVal uriComponent As String) As String
            Return Enc(uriComponent, "-_.!~*'()")
        End Function
        Public Shared Function encodeURI(ByVal uri As String) As String
            Return Enc(uri, "-_.!~*'();/?:@&=+$,#")
        End Function
        Public Shared Function decodeURIComponent(ByVal encodedURI As String) As String
            Dim s As String = If(encodedURI, ""), ms As New System.IO.MemoryStream, sb As New System.Text.StringBuilder
            Dim utf As New System.Text.UTF8Encoding(False, True)
            Dim i As Integer = 0
            While i < s.Length
                If s(i) = "%"c Then
                    If i + 3 > s.Length Then Throw New UriFormatException("URIError")
                    ms.WriteByte(Convert.ToByte(s.Substring(i + 1, 2), 16)) : i += 3
                Else
                    If ms.Length > 0 Then sb.Append(utf.GetString(ms.ToArray())) : ms.SetLength(0)
                    sb.Append(s(i)) : i += 1
                End If
            End While
            If ms.Length > 0 Then sb.Append(utf.GetString(ms.ToArray()))
            Return sb.ToString()
        End Function
    End Class
End Namespace
