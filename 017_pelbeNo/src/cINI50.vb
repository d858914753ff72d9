''' <summary>
''' Wraps a late-bound COM control that handles URL encoding, certificate loading, plugin-data
''' building and decryption. IsINI50Installed must succeed first, because it is the only place
''' m_Ini50 is created, and every other member calls straight into that object. The cipher property
''' is passed as the key argument to both MakeINIpluginData and each Decrypt call. DecryptPage
''' decrypts either the whole text or the fragments found by cTxtParser. Dispose asks the control to
''' ReSession before releasing it.
''' </summary>
Public Class cINI50
    Implements IDisposable

#Region " Member "
    '20030818추가
    '서명값 받아온 후 복호화 시 필요
    Friend Property cipher As String = ""

    ''' <summary>
    ''' A failed CreateObject is swallowed and leaves m_Ini50 as it was, so the result reflects
    ''' whether any instance is held.
    ''' </summary>
    Friend Function IsINI50Installed() As Boolean
        Try
            m_Ini50 = CreateObject("INISafeWeb.WebCtl.1")
        Catch ex As Exception
        End Try
        IsINI50Installed = Not (m_Ini50 Is Nothing)
    End Function

    ''' <summary>
    ''' These members are thin late-bound pass-throughs. They raise an error if m_Ini50 is Nothing
    ''' and return whatever the control returns.
    ''' </summary>
    Friend Function INI50UrlEncode(ByVal str As String) As String
        Return m_Ini50.URLEncode(str)
    End Function


    Friend Function INI50LoadCert(ByVal str As String) As Boolean
        Return m_Ini50.LoadCert(str)
    End Function

    Friend Function INI50SetLogPath(ByVal str As String) As Boolean
        Return m_Ini50.SetLogoPath(str)
    End Function

    Friend Function INI50SetProperty(ByVal strName As String, ByVal strValue As String) As Boolean
        Return m_Ini50.setProperty(strName, strValue)
    End Function

    Friend Function INI50MakeInIpluginData(ByVal iVf As Long, ByVal strParam As String, ByVal strRandURL As String) As String
        ' The stored cipher is inserted between iVf and strParam.
        Return m_Ini50.MakeINIpluginData(iVf, cipher, strParam, strRandURL)
    End Function

    Friend Sub INI50ReSession()
        m_Ini50.ReSession()
    End Sub

    '서명값 복호화
    Friend Function INI50Decrypt(ByVal strData As String, Optional ByVal iModuleNumber As Integer = 1) As String
        ' Any value other than 1, not just 2, takes the Decrypt2 path.
        If iModuleNumber = 1 Then
            Return m_Ini50.Decrypt(cipher, strData)
        Else 'Mpluent, CoSign(iModuleNumber:2) 
            Return m_Ini50.Decrypt2(cipher, strData)
        End If
    End Function

    ''' <summary>
    ''' Stays Nothing until IsINI50Installed succeeds, and Dispose sets it back to Nothing.
    ''' </summary>
    Private m_Ini50 As Object

    ''' <summary>
    ''' The helpers work on strVale by reference and their Boolean results are ignored. strType must
    ''' be exactly "html" or "all", and any other value returns the source unchanged.
    ''' </summary>
    Friend Function DecryptPage(ByVal strSource As String, ByVal strType As String) As String
        Dim strVale As String = strSource

        Select Case strType
            Case "html"
                DecryptHTML(strVale)
            Case "all"
                DecryptALL(strVale)
        End Select

        Return strVale

    End Function


    'HTML의 전체 암호화 데이타를 복호화
    Private Function DecryptALL(ByRef strSource As String) As Boolean

        Dim strReply As String
        Dim strString As String

        strString = strSource
        ' Turns the two-character text \n back into real CRLF line breaks before decrypting.
        strString = Replace(strString, "\n", vbCrLf)

        '20030818추가
        strReply = m_Ini50.Decrypt(cipher, strString)
        '20030818추가 끝

        If strReply <> "" Then strSource = strReply
        ' An empty reply counts as failure and leaves strSource as it was.
        DecryptALL = (strReply <> "")

    End Function

    '전체 HTML에서 암호화 부분을 찾아서 복호화
    Private Function DecryptHTML(ByRef strSource As String) As Boolean

        Dim iCount As Long
        Dim objParser As cTxtParser
        Dim strReply As String
        Dim strLine As String
        Dim strLineOriginal As String

        objParser = New cTxtParser


        strLineOriginal = ""
        objParser.Source = strSource
        iCount = 1
        ' Searches for fragments between the markers clientenc +=" and ";, passing iCount and the
        ' quote character to the parser. The loop ends when no fragment comes back or iCount drops
        ' to zero or below.
        strLine = objParser.GetEncryptStringPlus(strLineOriginal, "clientenc +=""", """;", iCount, "'")

        Do
            If strLine = "" Then Exit Do
            strLine = Replace(strLine, "\n", vbCrLf)

            '20030818추가
            strReply = m_Ini50.Decrypt(cipher, strLine)
            '20030818추가 끝

            If strReply <> "" Then
                ' Every occurrence of strLineOriginal is replaced. The parser is then given the
                ' updated text, so later searches run over the decrypted source, and fragments
                ' that fail to decrypt are left in place.
                strSource = Replace(strSource, strLineOriginal, strReply)
                objParser.Source = strSource
            End If
            strLine = objParser.GetEncryptStringPlus(strLineOriginal, "clientenc +=""", """;", iCount, "'")
        Loop While iCount > 0
        objParser = Nothing
        ' Returns True whether or not any fragment was decrypted.
        DecryptHTML = True

    End Function

#End Region

#Region " Dispose "

    ' 이 코드는 삭제할 수 없습니다. 이 코드를 변경하지 마십시오.
    Private disposedValue As Boolean

    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                ' ReSession runs only on an explicit Dispose, and any error from it, including
                ' when no control was created, is swallowed.
                Try
                    '20030818추가
                    m_Ini50.ReSession()
                Catch ex As Exception
                End Try
            End If
            m_Ini50 = Nothing
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' Visual Basic에서 삭제 가능한 클래스를 구현하기 위해 추가한 코드입니다.
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        ' 이 코드를 변경하지 마십시오.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

#End Region

End Class
