' Lists the signing certificates found in the NPKI folder tree as text, one line per certificate.
' The base folder depends on the Windows major version. Each subfolder that has a User folder is
' searched, and every User subfolder holding SignCert.der is read. Each line holds the
' certificate's name, issuer, expiry and type, separated by tabs, followed by its folder path. Any
' exception anywhere in the scan replaces the whole result with "error".
Imports System.Security.Cryptography.X509Certificates

Module mdSignLists

    Private Const SIGNFILENAME As String = "SignCert.der"

    Friend Function getUseSignLists() As String
        Dim strRet As String = ""
        Dim isVista As Boolean = isVistaOver()
        Try
            Dim userPath As String
            Dim pFolder() As String
            Dim uPath() As String

            userPath = getUserPath(isVista)

            If IO.Directory.Exists(userPath) Then
                ' GetDirectories returns full paths, and the later "\User\" appends rely on that.
                pFolder = IO.Directory.GetDirectories(userPath & "\") 'end with "\"
            Else
                pFolder = New String() {}
            End If

            Dim idx As Long
            Dim i, j As Integer
            Dim strFullSignFile As String

            idx = pFolder.Length
            For i = 0 To idx - 1
                If IsCertSignUserPath(pFolder(i)) Then
                    uPath = IO.Directory.GetDirectories(pFolder(i) & "\User\")
                    For j = 0 To uPath.Length - 1
                        strFullSignFile = uPath(j) & "\" & SIGNFILENAME
                        If IO.File.Exists(strFullSignFile) Then
                            ' The certificate fields end in a tab, so the folder path becomes the
                            ' fifth column.
                            strRet += LoadUserSignKeyValue(strFullSignFile) & uPath(j) & vbNewLine
                        End If
                    Next
                End If
            Next
        Catch ex As Exception
            strRet = "error"
        End Try
        getUseSignLists = strRet

    End Function

    Private Function LoadUserSignKeyValue(ByVal strFileName As String) As String
        Dim pCert As X509Certificate = X509Certificate.CreateFromSignedFile(strFileName)
        LoadUserSignKeyValue = ReadCertListsInfo(pCert)
    End Function

    Private Function ReadCertListsInfo(ByRef pCertX As X509Certificate) As String
        Dim strRet As String

        '이름	    인증기관	만료일	    종류
        strRet = ExtractCertName(pCertX.Subject) & vbTab
        strRet += ExtractPublish(pCertX.Subject) & vbTab
        strRet += ExtractCertExpDate(pCertX.GetExpirationDateString) & vbTab
        ' Each of the four fields ends in a tab, including the last, which lets the caller append
        ' the path directly.
        strRet += ExtractCertType(pCertX.Subject) & vbTab

        ReadCertListsInfo = strRet
    End Function

    Private Function ExtractCertExpDate(ByVal strValue As String) As String
        Dim strRet As String

        If Trim(strValue) = "" Then
            ' A blank or unparsable expiry string is reported as today's date.
            strRet = Format(Now, "yyyy-MM-dd")
        Else
            ' Only the text before the first space, the date part, is kept; any time part is
            ' dropped.
            Dim sArr() As String = Split(strValue, " ")
            strRet = Replace(sArr(0), ".", "-") ' "2010.11.05" --> "2010-11-05"
            Try
                strRet = Format(CDate(strRet), "yyyy-MM-dd")
            Catch ex As Exception
                strRet = Format(Now, "yyyy-MM-dd")
            End Try
        End If
        ExtractCertExpDate = strRet
    End Function

    Private Function ExtractCertName(ByVal strSubject As String) As String
        Dim sArr() As String = Split(strSubject, ",")
        ' Mid from 4 drops the first three characters of the first Subject part, so "CN=abc" gives
        ' "abc".
        ExtractCertName = Mid(Format(sArr(0), ""), 4)
    End Function

    Private Function ExtractCertType(ByVal strSubject As String) As String
        Dim sArr() As String = Split(strSubject, ",")
        ' The third-from-last Subject part is used. Its leading space plus "OU=" makes five
        ' characters, so " OU=personal" becomes "personal". A Subject with fewer than three parts
        ' makes the index negative, and the scan reports "error".
        Dim varTemp As String = LCase(Mid(Format(sArr(UBound(sArr) - 2), ""), 5))
        If InStr(1, LCase(varTemp), "personal") > 0 Then
            ExtractCertType = "개인용"
        ElseIf InStr(1, LCase(varTemp), "esero") > 0 Then
            ExtractCertType = "세무용"
        Else
            ExtractCertType = varTemp
        End If
    End Function

    Private Function ExtractPublish(ByVal strSubject As String) As String
        Dim sArr() As String = Split(strSubject, ",")
        ' The second-to-last part, such as " O=yessign", loses its space and "O=" and is compared
        ' in lower case. Unknown issuers are returned in their original case.
        Dim sTemp As String = LCase(Mid(Format(sArr(UBound(sArr) - 1), ""), 4))
        If sTemp = "signkorea" Then
            ExtractPublish = "증권전산"
        ElseIf sTemp = "yessign" Then
            ExtractPublish = "금융결제원"
        Else
            ExtractPublish = Mid(Format(sArr(UBound(sArr) - 1), ""), 4)
        End If
    End Function

    Private Function getUserPath(ByVal isWinVista As Boolean) As String
        Dim strResult As String

        If isWinVista Then
            ' No separator is added here, so ...\AppData\Local becomes ...\AppData\LocalLow\NPKI.
            strResult = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + "Low\NPKI"
        Else
            strResult = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) + "\NPKI"
        End If
        getUserPath = strResult
    End Function

    Private Function isVistaOver() As Boolean
        Dim VerInfo As OperatingSystem = Environment.OSVersion

        ' Windows XP reports major version 5 and Vista reports 6, so 6 and above take the per-user
        ' path.
        isVistaOver = (VerInfo.Version.Major > 5)
    End Function

    Private Function IsCertSignUserPath(ByVal strDeptPath As String) As Boolean
        ' A folder counts only if it has a User subfolder directly beneath it.
        Dim dirInfo As New IO.DirectoryInfo(strDeptPath & "\User")
        IsCertSignUserPath = dirInfo.Exists
        dirInfo = Nothing
    End Function


End Module
