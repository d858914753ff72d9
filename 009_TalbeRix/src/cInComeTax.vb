''' <summary>
''' Looks up income tax for a year and amount through an HTTP GET on m_Con, created in the
''' constructor, and parses the reply with Val into a Double. A failed connection gives -9999999999,
''' and a reply without a leading number gives 0. Dispose only sets the disposed flag.
''' </summary>
Public Class cInComeTax
    Implements IDisposable

#Region " IDisposable Support "
    Private disposedValue As Boolean        ' 중복 호출을 검색하려면
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region
    Private m_Con As ixneLia.CxmlConnect
    Public Sub New()
        m_Con = New ixneLia.CxmlConnect
    End Sub
    Public Function getIncomeTax(ByVal iYear As Integer, ByVal dMoney As Double) As Double
        Dim retTax As Double
        Dim strRet As String = ReadWebPage(iYear, dMoney)
        retTax = Val(strRet)
        Return retTax
    End Function
    Private Function ReadWebPage(ByVal iYear As Integer, ByVal dMoney As Double) As String
        Dim Success As Boolean = False
        Dim readString As String = ""
        With m_Con
            .conHost = "http://www.taxservice.example"
            .conPath = "/web_prgs/incomeTaxRate.php"
            .conMethod = "GET"
            ' The amount is formatted by Double.ToString, so it follows the current culture.
            .conGetData = "inputYear=" & iYear.ToString() & "&inputMoney=" & dMoney.ToString
            .conIsAsync = False
            Success = .Connect
        End With
        If Success = True Then
            readString = m_Con.XMLString
        Else
            readString = "-9999999999"
        End If
        Return readString
    End Function
End Class
