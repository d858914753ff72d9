''' <summary>
''' Wraps a late-bound COM encryption component and uses it to decrypt either a whole string or the
''' encrypted fragments embedded in page source. IsSacWebInstalled is the only code that creates the
''' component, so it must run before any encrypt or decrypt method, all of which call through
''' m_isSac. The key-name and public-key properties are shared state: an empty key name passed to an
''' encrypt or decrypt call falls back to isSacWebKeyName, and the hybrid encrypt calls always send
''' isSacWebPublicKey. DecryptPage picks a strategy from a type string and hands the text ByRef to a
''' private worker, which rewrites it in place using cTxtParser to locate fragments.
''' </summary>
Public Class cISacWeb
    Implements IDisposable

    ''' <summary>
    ''' Calls on this field are late-bound and resolved by member name at run time, so each name
    ''' used below must match a member of the created component.
    ''' </summary>
    Private m_isSac As Object   '<--- 강제로 object로 변환해야 Windows 7에서 정상 동작한다.

    '초기화 및 서명을 위한 변수
    Friend Property isSacWebPublicKey As String = ""
    Friend Property isSacWebPublicKey2 As String = ""
    Friend Property isSacWebKeyName As String = ""

    ''' <summary>
    ''' Picks the end-to-end ProgID when encType is "E2E" and the standard one otherwise, swallowing
    ''' any creation error; the second block retries the end-to-end ProgID whenever m_isSac is still
    ''' Nothing, so a caller asking for the standard component may get the end-to-end one.
    ''' </summary>
    Friend Function IsSacWebInstalled(Optional ByVal encType As String = "") As Boolean
        Try
            If encType = "E2E" Then
                m_isSac = CreateObject("ENCActiveX.IssacWebSE_EtoE.1")
            Else
                m_isSac = CreateObject("ENCActiveX.IssacWebSE.1")
            End If
        Catch ex As Exception
        End Try

        Try
            If m_isSac Is Nothing Then
                m_isSac = CreateObject("ENCActiveX.IssacWebSE_EtoE.1") 'Temp code
            End If
        Catch ex As Exception
        End Try

        ' True whenever an instance is held, including one left from an earlier call if both
        ' attempts here fail.
        Return Not (m_isSac Is Nothing)
    End Function

    ''' <summary>
    ''' An empty strKeyName falls back to isSacWebKeyName; the other methods taking a key name use
    ''' the same fallback.
    ''' </summary>
    Friend Function isSacWeb_Hybrid_Encrypt_s_utf8(ByVal strData As String, ByVal strKeyName As String) As String
        Dim strTempKeyName As String = strKeyName
        If strKeyName = "" Then strTempKeyName = isSacWebKeyName
        Return m_isSac.isSacWeb_Hybrid_Encrypt_s_utf8(strData, isSacWebPublicKey, strTempKeyName)
    End Function

    Friend Function isSacWeb_Decrypt_s_utf8(ByVal strData As String, ByVal strKeyName As String) As String
        Dim strTempKeyName As String = strKeyName
        If strKeyName = "" Then strTempKeyName = isSacWebKeyName
        Return m_isSac.issacweb_decrypt_s_utf8(strData, strTempKeyName)
    End Function

    Friend Function isSacWeb_Decrypt_s(ByVal strEncData As String, ByVal strKeyName As String) As String
        Dim strTempKeyName As String = strKeyName
        If strKeyName = "" Then strTempKeyName = isSacWebKeyName
        Return m_isSac.issacweb_decrypt_s(strEncData, strTempKeyName)
    End Function

    ''' <summary>
    ''' No key name is involved; the component receives only the data.
    ''' </summary>
    Friend Function isSacWeb_Decrypt_sf(ByVal strEncData As String) As String
        Return m_isSac.isSacWeb_Decrypt_sf(strEncData)
    End Function

    ''' <summary>
    ''' Passes both arguments straight through, with no key-name fallback and without the stored
    ''' public key.
    ''' </summary>
    Friend Function IsSacWeb_Get_Session_key_With_PubKey(ByVal strKeyName As String, ByVal strPublicKey As String) As String
        Return m_isSac.IsSacWeb_Get_Session_key_With_PubKey(strKeyName, strPublicKey)
    End Function

    Friend Function isSacWeb_hybrid_encrypt_s(ByVal strData As String, ByVal strKeyName As String) As String
        Dim strTempKeyName As String = strKeyName
        If strKeyName = "" Then strTempKeyName = isSacWebKeyName
        Return m_isSac.isSacWeb_hybrid_encrypt_s(strData, isSacWebPublicKey, strTempKeyName)
    End Function

    ''' <summary>
    ''' A strType matching no case, including a different letter case such as "ALL", leaves the text
    ''' unchanged. Each worker receives the copy strTargetSrc ByRef and writes its result back into
    ''' it; their Boolean results are ignored.
    ''' </summary>
    Friend Function DecryptPage(ByVal strSource As String, ByVal strKeyName As String, ByVal strType As String) As String
        Dim strTargetSrc As String = strSource

        Select Case strType
            Case "all"
                DecryptALL(strTargetSrc, strKeyName)
            Case "all_utf-8"
                DecryptALL(strTargetSrc, strKeyName, True)
            Case "decrypt_s"
                Decrypt_S(strTargetSrc, strKeyName)
            Case "decrypt_sf"
                Decrypt_SF(strTargetSrc, strKeyName)
            Case "html"
                Decrypt_HTML(strTargetSrc)
        End Select

        Return strTargetSrc
    End Function

    ''' <summary>
    ''' Treats the whole string as one ciphertext, using the UTF-8 variant when isUTF is True, and
    ''' always returns True.
    ''' </summary>
    Private Function DecryptALL(ByRef strSource As String, ByVal strKeyName As String, Optional ByVal isUTF As Boolean = False) As Boolean
        Dim strDecValue As String
        Dim strEncValue As String = strSource

        If (isUTF = True) Then
            strDecValue = isSacWeb_Decrypt_s_utf8(strEncValue, strKeyName)
        Else
            strDecValue = isSacWeb_Decrypt_s(strEncValue, strKeyName)
        End If

        strSource = strDecValue

        Return True
    End Function

    ''' <summary>
    ''' For each script tag the parser counts, reads the queryAcntCallback( ... ); argument list,
    ''' splits it on commas and decrypts every part except the last two. For example
    ''' "'a','b','c','d'" splits into four parts, UBound 3, so k runs 0 to 1 and only 'a' and 'b'
    ''' are decrypted.
    ''' </summary>
    Private Function Decrypt_HTML(ByRef strSoruce As String) As Boolean
        Dim i, j, k As Integer
        Dim objTxtParser As New cTxtParser
        objTxtParser.Source = strSoruce
        j = objTxtParser.TagCount("script", 0)

        For i = 0 To j - 1
            Dim str As String = objTxtParser.GetStringKeyRange("queryAcntCallback(", ");", i)
            Dim arWork As Object = Split(str, ",")

            For k = 0 To UBound(arWork) - 2
                ' ---> 원번호가 마지막에 존재하므로 처리해야 함.
                Dim strData As String
                Dim strEncData As String
                ' With quotes stripped, the bare ciphertext serves both as the decrypt input and
                ' as the search text; Replace then changes every occurrence in the whole source,
                ' not only the one inside this call.
                strData = Replace(arWork(k), "'", "")
                strEncData = m_isSac.isSacWeb_Decrypt_sf(strData)
                strSoruce = Replace(strSoruce, strData, strEncData)
                ' <--- 수정 20120905
            Next
        Next

        objTxtParser = Nothing

        Return True
    End Function

    ''' <summary>
    ''' Walks each issacweb_decrypt_s call: GetEncryptStringPlus returns the encrypted argument and
    ''' fills strValue with the matched call text, and the loop ends when no argument or no further
    ''' position is found.
    ''' </summary>
    Private Function Decrypt_S(ByRef strSource As String, ByVal strKeyName As String) As Boolean
        Dim curPos As Long
        Dim objTxtParser As New cTxtParser
        Dim strEncValue As String
        Dim strDecValue As String

        Dim strValue As String = ""
        objTxtParser.Source = strSource
        curPos = 1
        strEncValue = objTxtParser.GetEncryptStringPlus(strValue, "issacweb_decrypt_s", ")", CInt(curPos), "'")

        Do
            If strEncValue = "" Then Exit Do
            ' Strips double quotes, single quotes, opening parentheses and spaces, so only the
            ' ciphertext and any trailing key-name argument remain for the next lines to remove.
            strEncValue = Replace(Replace(Replace(Replace(strEncValue, """", ""), "'", ""), "(", ""), " ", "")
            'Kings 전체 암호화에만 쓰이는 문자열 제거
            strEncValue = Replace(strEncValue, ",keyname2", "")
            strEncValue = Replace(strEncValue, ",keyname1", "")
            strEncValue = Replace(strEncValue, ",EtoE_Kings_keyname", "")
            strDecValue = isSacWeb_Decrypt_s(strEncValue, strKeyName)

            ' An empty decryption leaves the call text as it is, and the search still moves past
            ' it.
            If strDecValue <> "" Then
                Dim strChange As String

                ' The ciphertext is swapped for a placeholder before the call text is upper-cased,
                ' so the decrypted value goes in with its own case while the rest of the call
                ' becomes upper case.
                strChange = UCase(Replace(strValue, strEncValue, "@!VALUE!@"))
                strChange = Replace(strChange, "@!VALUE!@", strDecValue)
                strSource = Replace(strSource, strValue, strChange)
                ' Reloading the parser makes the following searches run on the rewritten text.
                objTxtParser.Source = strSource
                '<--추가
            End If

            ' Searches from one past the current position; 0 means no further call and ends the
            ' loop.
            curPos = objTxtParser.Position("issacweb_decrypt_s", CInt(curPos + 1), 0)
            If curPos = 0 Then Exit Do
            strEncValue = objTxtParser.GetEncryptStringPlus(strValue, "issacweb_decrypt_s", ")", CInt(curPos), "'")

            If curPos <= 0 Then Exit Do
        Loop

        objTxtParser = Nothing

        Return True
    End Function

    ''' <summary>
    ''' Walks issacweb_decrypt_sf calls the same way as Decrypt_S, but strKeyName is unused and no
    ''' key-name suffixes are stripped.
    ''' </summary>
    Private Function Decrypt_SF(ByRef strSource As String, ByVal strKeyName As String) As Boolean
        Dim curPos As Long
        Dim objTxtParser As New cTxtParser
        Dim strEncValue As String
        Dim strDecValue As String

        Dim strValue As String = ""
        objTxtParser.Source = strSource
        curPos = 1
        strEncValue = objTxtParser.GetEncryptStringPlus(strValue, "issacweb_decrypt_sf", ")", CInt(curPos), "'")

        Do
            If strEncValue = "" Then Exit Do
            strEncValue = Replace(Replace(Replace(Replace(strEncValue, """", ""), "'", ""), "(", ""), " ", "")
            strDecValue = isSacWeb_Decrypt_sf(strEncValue)

            If strDecValue <> "" Then
                Dim strChange As String

                strChange = UCase(Replace(strValue, strEncValue, "@!VALUE!@"))
                strChange = Replace(strChange, "@!VALUE!@", strDecValue)
                strSource = Replace(strSource, strValue, strChange)
                objTxtParser.Source = strSource

            Else
                'decrypt 되지 않고 EEEE... 로 끝나는 경우 처리.

                Dim strChange As String

                ' Runs the same rewrite with an empty strDecValue, so the ciphertext is dropped
                ' from the call text and the rest of the call is upper-cased.
                strChange = UCase(Replace(strValue, strEncValue, "@!VALUE!@"))
                strChange = Replace(strChange, "@!VALUE!@", strDecValue)
                strSource = Replace(strSource, strValue, strChange)
                objTxtParser.Source = strSource

            End If

            curPos = objTxtParser.Position("issacweb_decrypt_sf", CInt(curPos + 1), 0)
            If curPos = 0 Then Exit Do
            strEncValue = objTxtParser.GetEncryptStringPlus(strValue, "issacweb_decrypt_sf", ")", CInt(curPos), "'")

            If curPos <= 0 Then Exit Do
        Loop

        objTxtParser = Nothing

        Return True
    End Function

#Region " IDisposable Support "
    ' 중복 호출을 검색하려면
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' disposedValue turns repeated calls into no-ops; the component reference is dropped
        ' whether or not disposing is True.
        If Not Me.disposedValue Then
            If disposing Then
            End If

            m_isSac = Nothing
        End If
        Me.disposedValue = True
    End Sub

    ' Visual Basic에서 추가한 코드입니다.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' 이 코드를 변경하지 마십시오.  위의 Dispose(ByVal disposing As Boolean)에 모든 정리 코드를 입력하십시오.
        Me.Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region


End Class
