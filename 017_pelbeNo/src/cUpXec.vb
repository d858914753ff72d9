' Wraps a late-bound COM control, created from a ProgID in IsXecureInstalled, and forwards to it
' security options, licence and secure-input values, block encryption and decryption, CMS and PFX
' signing, product info and ID-number setting. The control lives in m_upXec, so IsXecureInstalled
' must run before any other member; until then every forwarding call is made on Nothing and fails.
' DecryptPage picks a private helper from a type string. Each helper finds encrypted fragments
' with cTxtParser, passes them to the private block decoders and writes the result back through a
' ByRef string. Dispose drops the references to the control and the converter.
Option Explicit On 

Imports TalbeRix

Public Class cUpXec
    Implements IDisposable

    ''' <summary>
    ''' Sent as the first argument to BlockEnc, BlockEncEx, blockDecEx and signDataCMS, so it must
    ''' be set before those calls; it defaults to an empty string.
    ''' </summary>
    Friend Property XGateAddr As String = ""
    Friend Property AcceptCert As String = ""
    ''' <summary>
    ''' Passed as the last argument of BlockEncEx, and used by XecSignDataCMS in place of an empty
    ''' strIssue.
    ''' </summary>
    Friend Property CaName As String = ""
    Friend Property ServerCert As String = ""

    ''' <summary>
    ''' Late-bound control instance; member names on it are resolved only at run time, so a
    ''' misspelled call fails when it runs, not when it compiles.
    ''' </summary>
    Private m_upXec As Object
    ''' <summary>
    ''' Replaced with a new converter on every DecryptMessage call, and cleared in Dispose.
    ''' </summary>
    Private m_Cvt As cConvertString


#Region "UpXec Property"

    ''' <summary>
    ''' Write-only properties push values straight into the control, and this class keeps no copy
    ''' that could be read back.
    ''' </summary>
    Friend WriteOnly Property XecSecOption() As String
        Set(ByVal strSecOption As String)
            m_upXec.SecOption = strSecOption
        End Set
    End Property

    Friend WriteOnly Property XecLicense() As String
        Set(ByVal strLicense As String)
            m_upXec.License = strLicense
        End Set
    End Property

    ''' <summary>
    ''' Note that the value goes to the control's SecureInput property, not to a property named
    ''' after the key.
    ''' </summary>
    Friend WriteOnly Property XecSecKey() As String
        Set(ByVal strSecKey As String)
            m_upXec.SecureInput = strSecKey
        End Set
    End Property
#End Region

#Region "UpXec Method"

    Friend Function IsXecureInstalled() As Boolean

        ' CreateObject throws when the ProgID is not registered; the empty Catch swallows that, so
        ' the result is decided by the Nothing check below.
        Try
            m_upXec = CreateObject("up_activex.UpMSIECtrl.1")
        Catch exp As Exception
        End Try

        ' If a later call fails to create the object, the earlier instance stays in m_upXec and
        ' the result is still True.
        Return (Not m_upXec Is Nothing)

    End Function

    Friend Function XecBlockEnc(ByVal strPath As String, _
                                  ByVal strPostData As String, _
                                   ByVal strMethod As String) As String

        Return m_upXec.BlockEnc(XGateAddr, strPath, strPostData, strMethod)

    End Function

    Friend Function XecBlockEncEx(ByVal strPath As String, _
                                 ByVal strPostData As String, _
                                  ByVal strMethod As String) As String

        ' Same call shape as XecBlockEnc with CaName added at the end.
        Return m_upXec.BlockEncEx(XGateAddr, strPath, strPostData, strMethod, CaName)

    End Function

    '- 복호화(데이터 복호화에 사용) -------------------------------------------
    Friend Function XecBlockDecConstant(ByVal strEncData As String, _
                                ByVal strCharSet As String) As String
        ' Unlike XecBlockDecEx, no gateway address is sent.
        Return m_upXec.blockDecConstant(strEncData, strCharSet)
    End Function


    Friend Function XecBlockDecEx(ByVal strEncData As String, _
                                   ByVal strCharSet As String) As String
        Return m_upXec.blockDecEx(XGateAddr, strEncData, strCharSet)
    End Function
    '- notice -----------------------------------------------------------------
    '서명(sign) : SignDataCMS 리턴값 바로 앞에 "0" 추가
    '   ex. strEnc = XecSignDataCMS(...)
    '       strEnc = "0" + strEnc
    'strIssue : "" 복호화 도메인없을 경우 사용
    '- 서명 ------------------------------------------------------------------
    Friend Function XecSignDataCMS(ByVal iMedia As Long, _
                                   ByVal strIssue As String, _
                               ByVal strCert As String, _
                               ByVal strPass As String, _
                               ByVal strData As String, _
                    Optional ByVal iOption As Integer = 0) As String
        ' IIf evaluates both branches, which costs nothing here because both are plain strings;
        ' for example, strIssue "" with CaName "CA1" sends "CA1".
        Return m_upXec.signDataCMS(XGateAddr, iMedia, IIf(strIssue = "", CaName, strIssue), strCert, strPass, strData, iOption)
    End Function


    '- 전자 서명(PFX, P12(pkcs12)) --------------------------------------------------------
    Friend Function XecSignDataWithPFX(ByVal strPlain As String, _
                                       ByVal strPath As String, _
                                       ByVal strPass As String, _
                                       ByVal iOption As Long, _
                                       ByVal iAdd As Long) As String
        Return m_upXec.signDataWithPFX(strPlain, strPath, strPass, iOption, iAdd)
    End Function

    '- 제품정보 --------------------------------------------------------------
    Friend Function XecVidInfo() As String
        Return m_upXec.getVidInfo()
    End Function


    '- 주민번호 --------------------------------------------------------------
    Friend Function XecSetIDNum(ByVal strSID As String) As Long
        ' The control's return value is converted to Long by late binding.
        Return m_upXec.SetIDNum(strSID)
    End Function

    ''' <summary>
    ''' Works on a copy in sRet that each helper rewrites by reference, and the helpers' Boolean
    ''' results are ignored. Unmatched types go to DecryptTagValue with "utf_" and "tag_" removed to
    ''' give the tag name; for example, "utf_tag_body" decodes tag "body" on the UTF path and
    ''' "tag_body" decodes it on the plain path.
    ''' </summary>
    Friend Function DecryptPage(ByVal strSource As String, _
                                ByVal strType As String, _
                                ByVal strCharSet As String) As String


        Dim sRet As String = strSource

        Select Case strType
            Case "all"
                DecryptALL(sRet)
            Case "cdatavalue"
                Decrypt_CDataValue(sRet)
            Case "data"
                DecryptMessage(sRet, "data")
            Case "html"
                DecryptHTML(sRet)
            Case "message"
                DecryptMessage(sRet, "message")
            Case "utf_all"
                ' 65001 is the UTF-8 code page and is passed down to upXecBlockDec2.
                DecryptUTF_ALL(sRet, 65001)
            Case "utf_html"
                DecryptUTF(sRet, 65001)
            Case "utf_msg"
                DecryptUTF_MSG(sRet, 65001)
            Case "eycn"
                DecryptEYCN(sRet)
            Case Else
                ' InStr is 1-based and returns 0 when the text is absent, so this matches "utf"
                ' anywhere in the type, case-sensitively, not only as a prefix.
                If InStr(1, strType, "utf") >= 1 Then
                    DecryptTagValue(sRet, Replace(Replace(strType, "utf_", ""), "tag_", ""), True)
                Else
                    DecryptTagValue(sRet, Replace(Replace(strType, "utf_", ""), "tag_", ""), False)
                End If

        End Select

        Return sRet

    End Function


    ''' <summary>
    ''' Xecure 1.x bug-fixed
    ''' </summary>
    Private Function upXecBlockDec(ByVal str1 As String, ByVal str2 As String) As String


        Dim sRet As String = ""

        Return sRet

    End Function

    ''' <summary>
    ''' Xecure 2.x
    ''' </summary>
    Private Function upXecBlockDec2(ByVal str1 As String, ByVal str2 As String) As String
        Return ""
    End Function
    ''' <summary>
    ''' 사이트 모두를 암호화 한 경우에 사이트 전체를 복호화
    ''' </summary>
    Private Function DecryptALL(ByRef strSource As String) As Boolean

        Dim sRet As String = ""

        Dim strTmp1 As String = strSource

        ' The markers are removed first, then CRLF before a lone LF, so that a CRLF pair
        ' disappears whole and leaves no stray CR behind.
        strTmp1 = Replace(strTmp1, "//#DWR-INSERT", "")
        strTmp1 = Replace(strTmp1, "//#DWR-REPLY", "")
        strTmp1 = Replace(strTmp1, vbCrLf, "")
        strTmp1 = Replace(strTmp1, vbLf, "")

        strSource = sRet

        Return True


    End Function


    '- <![CDATA[
    'var s = "839A9413D1B2DB39EB108E7ACB72432C1A39C67F80A21471C4269DC2EEC637C7B85D" +
    '"0197348CFB84DFD19E1EA3221ECF4D36E55FF17C0C705678A16932918B18B91587D8C4C7EE" +
    '"458B1B62AA36B02641C975FE5594ECA6FADBB1E6C5B7458BC937399A45C71563EC6ABNN44F"
    '//]]:---------------------------------------------------------------------------------------------
    Private Function Decrypt_CDataValue(ByRef strSource As String) As Boolean

        Dim oParser As New cTxtParser
        Dim sDecData, sEncData As String
        Dim iStart As Long

        Dim sEncValue As String = ""

        oParser.Source = strSource
        iStart = 1

        ' iStart is passed as CInt(iStart), which is a temporary, so the parser cannot change
        ' iStart and each search starts at position 1 again.
        sEncData = oParser.GetEncryptStringPlus(sEncValue, "![CDATA[" & vbLf & "var s = ", "//]]", CInt(iStart), "'")

        While sEncData <> ""
            sDecData = upXecBlockDec(sEncData, "")
            If sDecData <> "" Then
                ' Replace swaps every occurrence of the matched text. The parser is then reloaded
                ' with the changed source, so the next search runs over the updated page; the loop
                ' ends when nothing is found or the decoder returns an empty string.
                strSource = Replace(strSource, sEncValue, sDecData)
                oParser.Source = strSource
            Else
                'blockDec을 수행하지 못한 경우 복호화를 중지한다.
                Exit While
            End If

            sEncData = oParser.GetEncryptStringPlus(sEncValue, "![CDATA[" & vbLf & "var s = ", "//]]", CInt(iStart), "'")
        End While

        oParser = Nothing

        Return True

    End Function

    ''' <summary>
    ''' <TAG>value</TAG> 형태의 데이터를 복호화
    ''' </summary>
    Private Function DecryptTagValue(ByRef strSource As String, ByVal strType As String, ByVal IsUTF As Boolean) As Boolean

        Dim sEncData, sDecData As String

        Dim oParser As New cTxtParser

        oParser.Source = strSource
        ' Only the single value returned here is decoded and replaced.
        sEncData = oParser.GetTagValue(strType, 0, 0)

        If IsUTF Then
            ' The integer 65001 is converted implicitly to the string "65001" for the String
            ' parameter.
            sDecData = upXecBlockDec2(sEncData, 65001)
        Else
            sDecData = upXecBlockDec(sEncData, "")
        End If

        ' If sEncData is empty, Replace with an empty search string returns the source unchanged.
        strSource = Replace(strSource, sEncData, sDecData)

        oParser = Nothing

        Return True

    End Function


    Private Function DecryptEYCN(ByRef strSoruce As String) As Boolean

        Dim sDecData As String
        ' Every "@*EYCN" marker is removed, and the remaining text is decoded as one block and
        ' replaces the whole source.
        Dim strTmp1 As String = Replace(strSoruce, "@*EYCN", "")

        sDecData = upXecBlockDec(strTmp1, "")

        strSoruce = sDecData

        Return True

    End Function


    ''' <summary>
    ''' data=%dfdssf%&foo=bar
    ''' 위와 같은 형태의 value에서 
    ''' data=value 인 value값을 추출하여 
    ''' 전자서명을 복호화한후 sSource에 대입한다.
    ''' </summary>
    Private Function DecryptMessage(ByRef strSource As String, ByVal strKey As String) As Boolean

        Dim sEncData, sDecData As String
        Dim cTmp As New cTxtParser

        m_Cvt = New TalbeRix.cConvertString

        ' As the summary describes, the value of strKey is taken from "&"-separated pairs; for
        ' "data=AB&foo=bar" with key "data", the value is "AB". It is decoded from the URL-style
        ' form before decryption.
        sEncData = cTmp.GetParamValue(strSource, strKey, "&")
        sEncData = m_Cvt.DecodingString(sEncData, "escapeurl1")
        sDecData = upXecBlockDec(sEncData, "")

        ' The whole source becomes the decrypted value, so the other pairs are dropped.
        strSource = sDecData

        cTmp = Nothing

        Return True

    End Function


    '- 페이지 복호화 : HTML ---------------------------------------------------

#Region "페이지 복호화 : HTML"
    Private Function DecryptHTML(ByRef strSource As String) As Boolean
        Dim oParser As New cTxtParser
        Dim sDecData, sEncData, sEncValue As String

        Dim iStart As Long

        sEncValue = ""

        ' The rename happens before the parser sees the source, so searches use "var smenc = " and
        ' the renamed text stays in the result.
        strSource = Replace(strSource, "var s = ", "var smenc = ")
        oParser.Source = strSource

        iStart = 1

        sEncData = oParser.GetEncryptStringXecure(sEncValue, "var smenc = ", "document.write(", CInt(iStart), "'")
        ' Replace is case-sensitive by default, so only the exact spellings "</SCRIPT>" and
        ' "<script>" are removed.
        sEncData = Replace(sEncData, "</SCRIPT>", "")
        sEncData = Replace(sEncData, "<script>", "")

        Do

            If sEncData = "" Then
                Exit Do
            Else
                ' Strips string-concatenation syntax around each piece. For example, s+="CD";
                ' becomes CD"; and then CD. The """; pattern is removed before "; so that it is
                ' taken out whole.
                sEncData = Replace(sEncData, "s+=""", "")
                sEncData = Replace(sEncData, """"";", "")
                sEncData = Replace(sEncData, """;", "")

                sDecData = upXecBlockDec(sEncData, "")
                If sDecData <> "" Then
                    strSource = Replace(strSource, sEncValue, sDecData)
                    oParser.Source = strSource
                Else
                    Exit Do
                End If
            End If
            sEncData = oParser.GetEncryptStringXecure(sEncValue, "var smenc = ", "document.write(", CInt(iStart), "'")
            sEncData = Replace(sEncData, "</SCRIPT>", "")
            sEncData = Replace(sEncData, "<script>", "")
        Loop While iStart > 0

        oParser = Nothing

        Return True

    End Function
#End Region
    '- unicode true: utf8 -----------------------------------------------------
    Private Function DecryptUTF_ALL(ByRef strSource As String, ByVal iEncCode As Long) As Boolean

        Dim sDecData As String
        Dim strTmp1 As String = strSource

        strTmp1 = Replace(strTmp1, "//#DWR-INSERT", "")
        strTmp1 = Replace(strTmp1, "//#DWR-REPLY", "")
        strTmp1 = Replace(strTmp1, vbCrLf, "")
        strTmp1 = Replace(strTmp1, vbLf, "")

        ' The whole joined text is decoded as one block with the given code page, and the result
        ' replaces the entire source.
        sDecData = upXecBlockDec2(strTmp1, iEncCode)

        strSource = sDecData

        Return True

    End Function

    Private Function DecryptUTF_MSG(ByRef strSrouce As String, ByVal iEncCode As Long) As Boolean

        Dim oParser As New cTxtParser

        Dim sDecData, sEncData As String

        Dim sDecValue As String = ""

        oParser.Source = strSrouce

        ' Searches from position 1 for text between XecureWebData": and "}, so only the first such
        ' value is decoded.
        sEncData = oParser.GetEncryptStringPlus(sDecValue, "XecureWebData"":", """}", 1, """")

        ' With no match the source is left as it is and True is still returned.
        If sEncData = "" Then
            Return True
        End If

        sDecData = upXecBlockDec2(sEncData, iEncCode)

        ' sDecValue holds the matched text handed back by the parser, which is replaced by the
        ' decoded value.
        strSrouce = Replace(strSrouce, sDecValue, sDecData)

        oParser = Nothing

        Return True

    End Function

    Private Function DecryptUTF(ByRef strSource As String, ByVal iEncCode As Long) As Boolean

        Dim oParser As New cTxtParser
        Dim sDecData, sEncData As String

        Dim iStart As Long

        Dim sEncValue As String = ""

        oParser.Source = strSource

        iStart = 1

        ' Same loop as DecryptHTML, but with no "var s = " rename and no stripping of
        ' concatenation syntax, and decoding uses the given code page.
        sEncData = oParser.GetEncryptStringPlus(sEncValue, "var s = ", "document.write(", CInt(iStart), "'")
        sEncData = Replace(sEncData, "</SCRIPT>", "")
        sEncData = Replace(sEncData, "<script>", "")

        Do
            If sEncData = "" Then
                Exit Do
            Else
                sDecData = upXecBlockDec2(sEncData, iEncCode)
                If sDecData <> "" Then
                    strSource = Replace(strSource, sEncValue, sDecData)
                    oParser.Source = strSource
                Else
                    Exit Do
                End If
            End If

            sEncData = oParser.GetEncryptStringPlus(sEncValue, "var s = ", "document.write(", CInt(iStart), "'")
            sEncData = Replace(sEncData, "</SCRIPT>", "")
            sEncData = Replace(sEncData, "<script>", "")
        Loop While iStart > 0

        oParser = Nothing

        Return True
    End Function

#End Region

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' Both references are cleared whether or not disposing is True, and setting disposedValue
        ' makes any later call do nothing.
        If Not Me.disposedValue Then
            If disposing Then
            End If

            m_Cvt = Nothing
            ' This drops only this class's reference; no explicit COM release is made here.
            m_upXec = Nothing
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' Visual Basic adds this code to allow proper disposal of this resource.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        ' Tells the garbage collector not to run finalization for this instance after explicit
        ' disposal.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

#End Region
End Class
