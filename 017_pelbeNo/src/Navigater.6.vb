' Handles script tags and variable lookups for the Navigater script engine. tagVar and tagWriteLog
' take an XML script node, read its name attribute and expand its inner text through
' TagInScriptValue. They then store that text as a string variable or write it to a log file.
' ReadVariable maps a variable name, ignoring case, to a value taken from ScrapLst fields, the
' HTTP state in m_Connect, mdSign settings or the clock, and passes unknown names to
' ReadVariable_New. A blank required value sets a negative code that is reported through
' OnErrorHandle after the lookup, but the value is still returned.
Imports System.Xml
Imports TalbeRix.cConvertString
Imports velraTra
Imports tordaBex

Partial Public Class Navigater : Implements IDisposable

    ''' <summary>
    ''' Defines a script variable: the name comes from the node's name attribute and the value is
    ''' the node text after TagInScriptValue has expanded any embedded references.
    ''' </summary>
    Private Function tagVar(ByVal pnode As XmlNode) As Boolean
        Dim strName As String = CStr(ReadNodeAttrNameValue(pnode, "name", VariantType.String))
        Dim strValue As String = TagInScriptValue(pnode.InnerText)
        Dim blnResult As Boolean

        ' The name and expanded value are written to the script log only when IsAdmin is set, so
        ' other runs leave no trace of the variable.
        If IsAdmin Then
            mdCommon.WriteScriptLog("script", "varName : " & strName & ", varValue = " & strValue & vbCrLf)
        End If

        ' The value is always stored as a string type, and the caller gets SetVarLists' Boolean
        ' result unchanged.
        blnResult = SetVarLists(strName, strValue, VariantType.String)
        Return blnResult
    End Function

    ''' <summary>
    ''' Writes the expanded node text to a file named after the name attribute plus ".log".
    ''' </summary>
    Private Function tagWriteLog(ByVal pnode As XmlNode) As Boolean
        Dim strName As String = CStr(ReadNodeAttrNameValue(pnode, "name", VariantType.String))
        Dim strValue As String = TagInScriptValue(pnode.InnerText)
        ' The folder is fixed at c:\pblog. With a name attribute of "step1", for example, the text
        ' is sent to step1.log there, and WriteLog's result becomes the tag's result.
        Return m_CVT.WriteLog("c:\pblog", strName & ".log", strValue)
    End Function

    ''' <summary>
    ''' Resolves a script variable name to a value. Names with no case here fall through to
    ''' ReadVariable_New.
    ''' </summary>
    Private Function ReadVariable(ByVal strVName As String) As Object
        Dim lngErrCode As Long = 0
        ' The name is recorded as the current step before any lookup, so m_CurrentStep already
        ' holds it if OnErrorHandle runs below.
        m_CurrentStep = strVName
        Dim objValue As Object

        ' Matching ignores case because the name is lower-cased first, so "AccountNumber" and
        ' "accountnumber" pick the same case.
        Select Case LCase(strVName)
            Case "5yearago"
                ' Format with an empty pattern just turns the number into text, so this gives the
                ' current year minus 5 as a string. The lastyear case does the same with 1.
                objValue = Format(Year(Now) - 5, "")
            Case "accountclass"
                objValue = ScrapLst.RefreshType1
                ' Only some cases check for a blank value. Each such case sets its own negative
                ' code, and the cases with no check return whatever the field holds, even if it is
                ' empty.
                If Trim("" & objValue) = "" Then lngErrCode = -100
            Case "accountbalance"
                objValue = ScrapLst.Account7
            Case "accountnumber"
                objValue = ScrapLst.Account1
                If Trim("" & objValue) = "" Then lngErrCode = -101
            Case "accountpwd"
                objValue = ScrapLst.Account2
                If Trim("" & objValue) = "" Then lngErrCode = -108
            Case "cardnumber"
                objValue = ScrapLst.Account1
                If Trim("" & objValue) = "" Then lngErrCode = -112
            Case "cardnumber_r3"
                objValue = Right(ScrapLst.Account1, 3)
                If Trim("" & objValue) = "" Then lngErrCode = -103
            Case "cardnumbers_r4"
                ' Joins the last four characters of eleven account fields with commas. A field
                ' shorter than four characters is kept whole, and an empty field leaves an empty
                ' slot between two commas.
                objValue = Right(ScrapLst.Account1, 4) & "," & Right(ScrapLst.Account11, 4) & "," & Right(ScrapLst.Account12, 4) & "," & _
                           Right(ScrapLst.Account13, 4) & "," & Right(ScrapLst.Account14, 4) & "," & Right(ScrapLst.Account15, 4) & "," & _
                           Right(ScrapLst.Account16, 4) & "," & Right(ScrapLst.Account17, 4) & "," & Right(ScrapLst.Account18, 4) & "," & _
                           Right(ScrapLst.Account19, 4) & "," & Right(ScrapLst.Account20, 4)
                ' The commas are removed before the blank test, because the joined string is never
                ' empty by itself; the code is set only when every field is empty.
                If Trim(Replace("" & objValue, ",", "")) = "" Then lngErrCode = -103
            Case "cardnumbers_r3"
                objValue = Right(ScrapLst.Account1, 3) & "," & Right(ScrapLst.Account11, 3) & "," & Right(ScrapLst.Account12, 3) & "," & _
                           Right(ScrapLst.Account13, 3) & "," & Right(ScrapLst.Account14, 3) & "," & Right(ScrapLst.Account15, 3) & "," & _
                           Right(ScrapLst.Account16, 3) & "," & Right(ScrapLst.Account17, 3) & "," & Right(ScrapLst.Account18, 3) & "," & _
                           Right(ScrapLst.Account19, 3) & "," & Right(ScrapLst.Account20, 3)
                If Trim(Replace("" & objValue, ",", "")) = "" Then lngErrCode = -103
            Case "cardpwd"
                objValue = ScrapLst.Account2
                If Trim("" & objValue) = "" Then lngErrCode = -115
            Case "changeddomain"
                objValue = m_Connect.HttpInfo.NewHost
            Case "cvcno"
                objValue = ScrapLst.Account4
                If Trim("" & objValue) = "" Then lngErrCode = -114
            Case "enddate"
                objValue = ScrapLst.Date2
                If Trim("" & objValue) = "" Then lngErrCode = -105
            Case "enddate_approve"
                objValue = ScrapLst.Date2
                If Trim("" & objValue) = "" Then lngErrCode = -105
            Case "enddate_demand"
                objValue = ScrapLst.Date4
                If Trim("" & objValue) = "" Then lngErrCode = -107
            Case "enddate_dash"
                ' Splits an eight-character value at positions 4 and 6. For example, ABCDEFGH
                ' becomes ABCD-EF-GH; the rslash variant uses slashes instead of dashes.
                objValue = Left(ScrapLst.Date2, 4) & "-" & Mid(ScrapLst.Date2, 5, 2) & "-" & Right(ScrapLst.Date2, 2)
                If Trim("" & objValue) = "" Then lngErrCode = -105
            Case "enddate_rslash"
                objValue = Left(ScrapLst.Date2, 4) & "/" & Mid(ScrapLst.Date2, 5, 2) & "/" & Right(ScrapLst.Date2, 2)
                If Trim("" & objValue) = "" Then lngErrCode = -105
            Case "endday"
                ' Day, month and year are cut from the same fixed positions: the last two, the
                ' middle two and the first four characters.
                objValue = Right(ScrapLst.Date2, 2)
                If Trim("" & objValue) = "" Then lngErrCode = -105
            Case "endmonth"
                objValue = Mid(ScrapLst.Date2, 5, 2)
                If Trim("" & objValue) = "" Then lngErrCode = -105
            Case "endyear"
                objValue = Left(ScrapLst.Date2, 4)
                If Trim("" & objValue) = "" Then lngErrCode = -105
            Case "family1"
                objValue = ScrapLst.Account11
            Case "family2"
                objValue = ScrapLst.Account12
            Case "family3"
                objValue = ScrapLst.Account13
            Case "family4"
                objValue = ScrapLst.Account14
            Case "family5"
                objValue = ScrapLst.Account15
            Case "family6"
                objValue = ScrapLst.Account5
            Case "family7"
                objValue = ScrapLst.RefreshType2
            Case "family8"
                objValue = ScrapLst.RefreshType3
            Case "family9"
                objValue = ScrapLst.ServiceName
            Case "family10"
                objValue = ScrapLst.Account20
            Case "getdata"
                objValue = m_Connect.HttpInfo.getData
            Case "host"
                objValue = m_Connect.HttpInfo.host
            Case "ini60servertime"
                ' These values are read from the sign settings held in m_fSign. The
                ' getSignAttrValue cases also pass m_EncModuleName together with an attribute key.
                objValue = mdSign.IniReadServerTime(m_fSign)
            Case "ini60randomtime"
                objValue = mdSign.IniReadRandomTime(m_fSign)
            Case "inicacert"
                objValue = mdSign.getSignAttrValue(m_fSign, m_EncModuleName, "cacert")
            Case "inirandomurl"
                objValue = mdSign.getSignAttrValue(m_fSign, m_EncModuleName, "randomurl")
            Case "initimeurl"
                objValue = mdSign.getSignAttrValue(m_fSign, m_EncModuleName, "timeurl")
            Case "isdomainchanged"
                objValue = m_Connect.HttpInfo.IsHostChanged
            Case "lastyear"
                objValue = Format(Year(Now) - 1, "")
            Case "now"
                ' Today's date is returned as eight digits, year first, in the same layout the
                ' date slicing cases above expect.
                objValue = Format(Now, "yyyyMMdd")
            Case "organname"
                objValue = ScrapLst.Account5
            Case "path"
                objValue = m_Connect.HttpInfo.path
            Case "postdata"
                objValue = m_Connect.HttpInfo.postData
            Case "refreshdays"
                objValue = MakeRefreshDate()
            Case "startdate"
                objValue = ScrapLst.Date1
                If Trim("" & objValue) = "" Then lngErrCode = -104
            Case "startdate_approve"
                objValue = ScrapLst.Date1
                If Trim("" & objValue) = "" Then lngErrCode = -104
            Case "startdate_demand"
                objValue = ScrapLst.Date3
                If Trim("" & objValue) = "" Then lngErrCode = -106
            Case "startdate_dash"
                objValue = Left(ScrapLst.Date1, 4) & "-" & Mid(ScrapLst.Date1, 5, 2) & "-" & Right(ScrapLst.Date1, 2)
                If Trim("" & objValue) = "" Then lngErrCode = -104
            Case "startdate_rslash"
                objValue = Left(ScrapLst.Date1, 4) & "/" & Mid(ScrapLst.Date1, 5, 2) & "/" & Right(ScrapLst.Date1, 2)
                If Trim("" & objValue) = "" Then lngErrCode = -104
            Case "startyear"
                objValue = Left(ScrapLst.Date1, 4)
                If Trim("" & objValue) = "" Then lngErrCode = -104
            Case "startmonth"
                objValue = Mid(ScrapLst.Date1, 5, 2)
                If Trim("" & objValue) = "" Then lngErrCode = -104
            Case "startday"
                objValue = Right(ScrapLst.Date1, 2)
                If Trim("" & objValue) = "" Then lngErrCode = -104
            Case "siteid"
                objValue = ScrapLst.Owner2
                If Trim("" & objValue) = "" Then lngErrCode = -109
            Case "sitepwd"
                objValue = ScrapLst.Owner3
                If Trim("" & objValue) = "" Then lngErrCode = -110
            Case "usersid"
                objValue = ScrapLst.Owner1
                If Trim("" & objValue) = "" Then lngErrCode = -111
            Case "xgateaddr"
                objValue = mdSign.getSignAttrValue(m_fSign, m_EncModuleName, "xgateaddr")
            Case "xmlsize"
                ' Returns the length of the last response string, not its content; xmlstring
                ' returns the content itself.
                objValue = Len(m_Connect.ResponseString)
            Case "xmlstring"
                objValue = m_Connect.ResponseString
            Case Else
                ' The name is lower-cased again before it is passed on, so ReadVariable_New
                ' receives the same form this Select matched against.
                objValue = ReadVariable_New(LCase(strVName))
        End Select

        ' The error is reported only once, after the lookup finishes, and only when a checked case
        ' found a blank value.
        If lngErrCode <> 0 Then
            OnErrorHandle(CInt(lngErrCode), "", "")
        End If

        ' The value is returned even when an error code was set, so the caller may receive an
        ' empty or partly empty string.
        Return objValue
    End Function

End Class
