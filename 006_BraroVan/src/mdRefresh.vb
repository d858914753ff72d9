' Gathers the accounts chosen for a refresh, prepares their login data and opens the trade-list
' dialog that fetches and saves their ledgers. GetTradeLists first resets the staging tables, then
' MakeLists reads the account, organ, certificate, owner and yearly-sum data into REFRESHINFO
' entries keyed "rkey" plus the account number. CheckRefreshInfo then checks each organ's service
' status and refresh method, marks unusable entries and prompts for any credential still holding
' the "temp" placeholder. The placeholder is written by MakeLists for every empty credential and
' turned back into an empty string by setAccountInfo and setOrganInfo before encryption.
' getItemClassType is a separate lookup from an item's lower-level name to its class type.
#Region "Imports"

Imports braroVanAccount.ucAccountMain
Imports braroVanOrganRefer.cOrganRefer
Imports zenvoDor.dlgTradeLists
Imports velraTra.ScrapSheet
Imports braroVanOrgan.cOrgan

#End Region



Module mdRefresh

#Region "itemclass 에서 classidx값을 가져온다"

    ''' <summary>
    ''' itemclass 에서 classidx값을 가져온다
    ''' </summary>
    ''' <param name="strItem"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Function getItemClassType(ByVal strItem As String) As Integer
        ' Finds the class type by walking itemlower to itemupper to itemclass, keyed on the
        ' lower-level name. Single quotes in the name are doubled for the SQL literal.
        Dim mRS As New ADODB.Recordset
        Dim strSQL As String
        Dim result As Integer

        strSQL = "SELECT ic.classtype FROM (itemclass AS ic LEFT JOIN  itemupper AS iu ON (ic.classidx=iu.classidx)) LEFT JOIN itemlower AS il ON (iu.upperidx=il.upperidx) WHERE il.lowername='" & Replace(strItem, "'", "''") & "'"

        ' Stays 0 when the query fails or matches no row; otherwise only the first row's classtype
        ' is used.
        result = 0
        If OpenQueryRecord(gFile.MBookCon, mRS, strSQL) = True Then
            If mRS.RecordCount > 0 Then
                mRS.MoveFirst()
                result = mRS.Fields("classtype").Value
            End If
            mRS.Close()
        End If
        mRS = Nothing
        Return result
    End Function

#End Region

#Region "자동으로 가져올 거래 원장을 찾는다"

    ''' <summary>
    ''' 자동으로 가져올 거래 원장을 찾는다
    ''' </summary>
    ''' <remarks></remarks>
    Friend Function GetTradeLists(ByVal pAccLists As Dictionary(Of String, ACCOUNTREFRESHIDXS), _
                                  ByRef pOwn As System.Windows.Forms.IWin32Window, ByVal IsAutoRun As Boolean) As Boolean
        Dim result As Boolean

        ' Staging must be reset before new lists are built; if deleting the temporary rows fails,
        ' no dialog is created.
        If ClearRefreshTable(gFile.MBookID) = False Then Return False

        Dim dlgList As New zenvoDor.dlgTradeLists     '원장 리스트에 보낸다
        dlgList.dlgMFile = gFile
        dlgList.dlgIsAutoRun = IsAutoRun
        dlgList.dlgRWorkLists = New Dictionary(Of String, REFRESHINFO)
        ' CheckRefreshInfo may show an input dialog per account before the list dialog opens, and it
        ' marks unusable accounts with RefreshStatus -20.
        If Not MakeLists(dlgList.dlgRWorkLists, pAccLists) OrElse Not CheckRefreshInfo(dlgList.dlgRWorkLists, pOwn) Then
            dlgList.Close()
            dlgList.Dispose()
            dlgList = Nothing
            Return False
        End If

        'refresh 할 계좌가 1개일 때, 조회할 수 없는 상태이면 바로 메세지 출력한다. 
        Dim accIdxs As Dictionary(Of String, ACCOUNTREFRESHIDXS).ValueCollection
        Dim winfo As REFRESHINFO
        ' With a single account, an unusable status is shown at once in a message box instead of
        ' opening an almost empty list dialog.
        If dlgList.dlgRWorkLists.Count = 1 Then
            accIdxs = pAccLists.Values
            ' The entry is found by rebuilding the "rkey" key from the only value in pAccLists.
            winfo = dlgList.dlgRWorkLists("rkey" & accIdxs.ElementAtOrDefault(0).IDX.ToString)
            If winfo.riWorkList.RefreshStatus = enmStatus.enm_NoAvailable Then
                MsgBox(winfo.riWorkList.OnStatusMessage, MsgBoxStyle.Information, "조회 불가")
                dlgList.Close()
                dlgList.Dispose()
                dlgList = Nothing
                Return False
            End If
        End If

        dlgList.ShowDialog(pOwn)
        ' The caller's result is whether the list dialog reports that it saved data, not whether
        ' the lists were built.
        result = dlgList.dlgIsSaved
        ' The work list is cleared and released before the dialog is disposed, so nothing keeps
        ' the entries alive afterwards.
        dlgList.dlgRWorkLists.Clear()
        dlgList.dlgRWorkLists = Nothing
        dlgList.Close()
        dlgList.Dispose()
        dlgList = Nothing

        Return result
    End Function

    ''' <summary>
    ''' Returns True once the loop ends. Failures are recorded on each entry's RefreshStatus and
    ''' OnStatusMessage instead of in the return value.
    ''' </summary>
    Private Function CheckRefreshInfo(ByRef pInfos As Dictionary(Of String, REFRESHINFO), _
                                      ByRef pOwn As System.Windows.Forms.IWin32Window) As Boolean
        Dim result As Boolean = False

        Dim oser As New braroVanOrganRefer.cOrganRefer
        Dim winfo As KeyValuePair(Of String, REFRESHINFO)
        Dim dlgInput As dlgInputData
        For Each winfo In pInfos
            ' Reset for every account so that a prompt is raised only by this account's own
            ' missing data.
            result = False
            ' GetOrganStatus loads the support and requirement flags used below for this organ and
            ' owner type. When it fails, the entry becomes unusable with the organ's error
            ' message.
            If oser.GetOrganStatus(gFile.ServiceName, winfo.Value.riOwnerType, winfo.Value.riWorkList.Account5) Then
                With winfo.Value
                    Select Case .riWorkList.RefreshType2
                        Case "cert"
                            If oser.IsSupportCert Then
                                ' True when any credential the organ needs for certificate login
                                ' is still the "temp" placeholder set by MakeLists. For example, a
                                ' required certificate password with an empty stored organ
                                ' password gives True.
                                result = (oser.IsRequireCertID And winfo.Value.riWorkList.Owner2.Trim = "temp") Or _
                                         (oser.IsRequireCertPWD And winfo.Value.riWorkList.Owner3.Trim = "temp") Or _
                                         (oser.IsRequireCertAccPWD And winfo.Value.riWorkList.Account2.Trim = "temp")
                            Else
                                .riWorkList.RefreshStatus = enmStatus.enm_NoAvailable
                                .riWorkList.OnStatusMessage = oser.MsgSupportCert
                            End If
                            '자동로그인 여부
                            .riWorkList.CertIsAutoLogin = oser.IsAutoLogin
                            '스크립트 명
                            .riWorkList.ScriptName = "http://scripts.example/install/script/app/" & oser.ScriptNameCert
                        ' ID login checks the same three credentials against the organ's ID-login
                        ' requirements.
                        Case "id"
                            If oser.IsSupportID Then
                                result = (oser.IsRequireID And winfo.Value.riWorkList.Owner2.Trim = "temp") Or _
                                         (oser.IsRequireIDPWD And winfo.Value.riWorkList.Owner3.Trim = "temp") Or _
                                         (oser.IsRequireIDAccPWD And winfo.Value.riWorkList.Account2.Trim = "temp")
                            Else
                                .riWorkList.RefreshStatus = enmStatus.enm_NoAvailable
                                .riWorkList.OnStatusMessage = oser.MsgSupportID
                            End If
                            '스크립트 명
                            .riWorkList.ScriptName = "http://scripts.example/install/script/app/" & oser.ScriptNameID
                        ' Handles "speed" and any other method value, including an unmatched one
                        ' from Choose in MakeLists. Quick login can also require the account
                        ' number itself.
                        Case Else
                            If oser.IsSupportQuick Then
                                result = (oser.IsRequireQuickID And winfo.Value.riWorkList.Owner2.Trim = "temp") Or _
                                         (oser.IsRequireQuickPWD And winfo.Value.riWorkList.Owner3.Trim = "temp") Or _
                                         (oser.IsRequireQuickAccPWD And winfo.Value.riWorkList.Account2.Trim = "temp") Or _
                                         (oser.IsRequireQuickAccNumber And winfo.Value.riWorkList.Account1.Trim = "temp")
                            Else
                                .riWorkList.RefreshStatus = enmStatus.enm_NoAvailable
                                .riWorkList.OnStatusMessage = oser.MsgSupportQuick
                            End If
                            '스크립트 명
                            .riWorkList.ScriptName = "http://scripts.example/install/script/app/" & oser.ScriptNameQuick
                    End Select
                End With
                '결과에 따라 입력창을 띄운다
            Else
                'not service status
                With winfo.Value
                    .riWorkList.RefreshStatus = enmStatus.enm_NoAvailable
                    .riWorkList.OnStatusMessage = oser.MsgError
                End With
            End If
            ' The input dialog edits the entry's ScrapSheet directly, so values typed there are
            ' what the save functions below store.
            If result = True Then
                dlgInput = New dlgInputData
                dlgInput.dlgList = winfo.Value.riWorkList
                dlgInput.dlgRef = oser
                '조회 계좌 이름 설정
                dlgInput.dlgAccountName = winfo.Value.riAccountName
                dlgInput.ShowDialog(pOwn)
                ' A dlgStep of 0 is taken as a cancel. The account stays in the list but is marked
                ' unusable with a message asking for the data to be entered.
                If dlgInput.dlgStep = 0 Then       ' if Cancel Button Pressing
                    winfo.Value.riWorkList.RefreshStatus = enmStatus.enm_NoAvailable
                    winfo.Value.riWorkList.OnStatusMessage = "조회에 필요한 정보가 부족합니다. 계정 편집을 통해 입력하세요."
                Else
                    ' Account number and password are saved only when the organ ID and password
                    ' were saved first.
                    If setOrganInfo(winfo.Value) <> "" Then
                        setAccountInfo(winfo.Value)
                    End If
                End If
                dlgInput.Close()
                dlgInput.Dispose()
                dlgInput = Nothing
            End If

            ' Runs for every entry, whether or not it was prompted. It removes all dashes from the
            ' account number, so "123-45-6" becomes "123456".
            winfo.Value.riWorkList.Account1 = Replace(winfo.Value.riWorkList.Account1, "-", "", 1, -1)
        Next

        oser = Nothing
        Return True
    End Function

    ''' <summary>
    ''' Stores the account number and account password, encrypted with the book ID, on one account
    ''' row. A "temp" placeholder is stored as an empty value.
    ''' </summary>
    Private Function setAccountInfo(ByVal rinfo As REFRESHINFO) As Boolean
        Dim strSQL As String
        strSQL = "UPDATE account SET ainumber='" & Replace(getEncryptData(gFile.MBookID, IIf(rinfo.riWorkList.Account1 = "temp", "", rinfo.riWorkList.Account1)), "'", "''") & _
                               "',aipwd='" & Replace(getEncryptData(gFile.MBookID, IIf(rinfo.riWorkList.Account2 = "temp", "", rinfo.riWorkList.Account2)), "'", "''") & _
                               "' WHERE aiidx='" & Replace(rinfo.riWorkList.InETC1, "'", "''") & "_" & rinfo.riWorkList.AccountIDX.ToString & "'"
        Return ExecuteNonQuery(gFile.MBookCon, strSQL, "계좌정보 저장")
    End Function

    ''' <summary>
    ''' Returns an empty string when the organ record could not be loaded; otherwise it returns
    ''' whatever SaveOrganInfo returns. The caller treats a non-empty value as a successful save.
    ''' </summary>
    Private Function setOrganInfo(ByVal rinfo As REFRESHINFO) As String
        Dim org As New braroVanOrgan.cOrgan
        Dim result As String = "" '하나라도 저장이 안되면 저장 실패로 생각한다.
        org.mFile = gFile
        With org
            If .LoadOrganInfo(rinfo.riOrganIDX) <> "" Then
                ' The "temp" placeholder is changed back to an empty string before the organ ID
                ' and password are encrypted.
                .OrganID = getEncryptData(gFile.MBookID, IIf(rinfo.riWorkList.Owner2 = "temp", "", rinfo.riWorkList.Owner2))
                .OrganPWD = getEncryptData(gFile.MBookID, IIf(rinfo.riWorkList.Owner3 = "temp", "", rinfo.riWorkList.Owner3))
                result = .SaveOrganInfo(3)
            End If
        End With
        Return result
    End Function

    ''' <summary>
    ''' CreateList 에서 사용하는 AccountID문자열을 만든다.
    ''' </summary>
    ''' <param name="pAccLists"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function getExtractIDXs(ByVal pAccLists As Dictionary(Of String, ACCOUNTREFRESHIDXS)) As String
        Dim akv As KeyValuePair(Of String, ACCOUNTREFRESHIDXS)
        Dim result As String = ""
        For Each akv In pAccLists
            result &= "'" & akv.Value.AccountIDX & "',"
        Next akv
        ' Removes only the trailing comma added by the last loop pass.
        If result.Length >= 1 Then result = result.Substring(0, result.Length - 1)
        Return result
    End Function

    ''' <summary>
    '''  pWLists 조회리스트를 만든다.(최종리스트)
    ''' </summary>
    ''' <param name="pWLists"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function MakeLists(ByRef pWLists As Dictionary(Of String, REFRESHINFO), _
                               ByVal pAccLists As Dictionary(Of String, ACCOUNTREFRESHIDXS)) As Boolean
        Dim strSQL As String = ""
        Dim mRS As ADODB.Recordset = Nothing
        Dim accidxtext As String
        Dim I As Integer = 0
        Dim wRInfo As REFRESHINFO
        Dim cols() As String

        accidxtext = getExtractIDXs(pAccLists)

        '계좌정보와 조직정보를 읽는다.
        strSQL = "SELECT acc.aiidx,acc.atidx,att.attype,att.attypename,att.atpart,att.atpartname,acc.ainame,acc.ainumber,acc.aipwd,acc.airefreshmethod,acc.airefreshterm,IIF(ISNULL(acc.airefreshdate),'',acc.airefreshdate) AS refreshdate,"
        strSQL &= "acc.aibalancepos,acc.aiexceptnumber,IIF(ISNULL(tsum.accountsum),VAL(0),tsum.accountsum) AS [accountsum],org.oiidx,org.oiname,IIF(ISNULL(org.oiid),'',org.oiid) AS [oiid]," & vbCrLf
        strSQL &= "IIF(ISNULL(org.oipwd),'',org.oipwd) AS [oipwd],org.sgnidx,IIF(ISNULL(org.sgnname),'',org.sgnname) AS [sgnname],IIF(ISNULL(org.sgnpwd),'',org.sgnpwd) AS [sgnpwd],"
        strSQL &= "IIF(ISNULL(org.sgnpublish),'',org.sgnpublish) AS [sgnpublish],IIF(ISNULL(org.sgntype),'',org.sgntype) AS [sgntype],IIF(ISNULL(org.sgnexpireddate),'',org.sgnexpireddate) AS [sgnexpireddate],own.owidx,own.owtype,own.owname,own.owsid" & vbCrLf
        strSQL &= "FROM ((((SELECT * FROM account WHERE aiidx IN (" & accidxtext & ")) AS acc"
        strSQL &= " LEFT JOIN (SELECT oi.oiidx,oi.oiname,oiid,oipwd,oi.sgnidx,sgnname,sgnpwd,sgnpublish,sgntype,sgnexpireddate FROM (SELECT * FROM organinfo WHERE uid='" & Replace(gFile.MBookID, "'", "''") & "') AS oi" & vbCrLf
        strSQL &= " LEFT JOIN (SELECT * FROM signinfo WHERE uid='" & Replace(gFile.MBookID, "'", "''") & "') AS sgn ON (oi.sgnidx=sgn.sgnidx)) AS org ON acc.oiidx=org.oiidx)"
        strSQL &= " LEFT JOIN ownerinfo AS own ON acc.owidx=own.owidx)" & vbCrLf
        strSQL &= " LEFT JOIN ("
        ' Signs each trade: a null tilmoney adds 0, a non-zero tilmoney adds titotalmoney, and a
        ' zero tilmoney subtracts it. So a total of 100 counts as +100 or -100.
        strSQL &= "  SELECT tlst.aiidx,SUM(IIF(ISNULL(tlst.tilmoney),0,IIF(tlst.tilmoney<>0,tlst.titotalmoney,-tlst.titotalmoney))) AS accountsum"
        strSQL &= "  FROM (SELECT * FROM tradeinfo WHERE aiidx IN (" & accidxtext & "))  AS tlst LEFT JOIN account ON tlst.aiidx=account.aiidx" & vbCrLf
        ' Account types in this list sum only trades dated in the current calendar year; all other
        ' types sum every trade.
        strSQL &= "  WHERE (account.atidx IN (10,20,21,22,23,24,25,26,27,41)" & _
                  " AND (tlst.tidate BETWEEN #" & DateSerial(Year(Now), 1, 1).ToShortDateString & _
                  "# AND #" & DateSerial(Year(Now), 12, 31).ToShortDateString & "#))" & _
                  " OR NOT(account.atidx IN (10,20,21,22,23,24,25,26,27,41))"
        strSQL &= "  GROUP BY tlst.aiidx"
        strSQL &= ") AS tsum ON acc.aiidx=tsum.aiidx)" & vbCrLf
        strSQL &= " LEFT JOIN accounttype AS att ON acc.atidx=att.atidx "
        ' This order sets riKey, so entries are numbered by account type, then part, then account
        ' name.
        strSQL &= "ORDER BY att.attype,att.atpart,acc.ainame"

        If Not OpenReadOnlyRecord(gFile.MBookCon, mRS, strSQL) Then Return False
        ' No matching account is treated as failure, and the recordset is closed before returning.
        If mRS.RecordCount = 0 Then mRS.Close() : Return False

        mRS.MoveFirst()
        While Not mRS.EOF
            wRInfo = New REFRESHINFO
            With wRInfo
                .riWorkList = New velraTra.ScrapSheet
                .riAccountBizType = mRS.Fields("atidx").Value
                .riAccountType = mRS.Fields("attype").Value
                .riAccountPart = mRS.Fields("atpart").Value
                .riAccountPartName = mRS.Fields("atpartname").Value
                .riAccountTypeName = mRS.Fields("attypename").Value
                .riOwnerType = mRS.Fields("owtype").Value
                .riOrganIDX = mRS.Fields("oiidx").Value
                .riOwnerIDX = mRS.Fields("owidx").Value
                .riAccountName = Trim("" & mRS.Fields("ainame").Value)
                '순번
                .riKey = I
                With .riWorkList
                    .RefreshType1 = (mRS.Fields("attype").Value).ToString & (mRS.Fields("atpart").Value).ToString  '조직종류(qnf)+계정종류
                    .AccountIDX = getExtractKeyNumber(mRS.Fields("aiidx").Value)
                    .Account5 = Trim("" & mRS.Fields("oiname").Value)
                    .Account8 = Trim("" & mRS.Fields("ainame").Value)
                    .BalancePosition = mRS.Fields("aibalancepos").Value
                    .Account6 = mRS.Fields("accountsum").Value
                    ' Account7 starts equal to the computed sum in Account6.
                    .Account7 = .Account6
                    .RefreshDate = Trim("" & mRS.Fields("refreshdate").Value)
                    .RefreshStatus = enmStatus.enm_Ready
                    .ScriptName = ""
                    .InETC1 = gFile.MBookID
                    .Owner2 = getDecryptData(gFile.MBookID, Trim("" & mRS.Fields("oiid").Value))
                    ' Empty credentials become "temp", the placeholder that CheckRefreshInfo tests
                    ' to decide whether to prompt.
                    If .Owner2 = "" Then .Owner2 = "temp"
                    .Owner3 = getDecryptData(gFile.MBookID, Trim("" & mRS.Fields("oipwd").Value))
                    If .Owner3 = "" Then .Owner3 = "temp"
                    .Owner4 = Trim("" & mRS.Fields("owname").Value)
                    .Owner1 = getDecryptData(gFile.MBookID, Trim("" & mRS.Fields("owsid").Value)).Replace("-", "").Replace(" ", "").Replace("/", "")
                    .Account1 = getDecryptData(gFile.MBookID, Trim("" & mRS.Fields("ainumber").Value)).Replace(" ", "").Replace("/", "")
                    If .Account1 = "" Then .Account1 = "temp"
                    .Account2 = getDecryptData(gFile.MBookID, Trim("" & mRS.Fields("aipwd").Value))
                    If .Account2 = "" Then .Account2 = "temp"

                    ' Appending four colons guarantees at least five parts after the split, so
                    ' cols(0) to cols(4) always exist. A stored "12-3:45" yields "123", "45" and
                    ' three empty strings.
                    cols = (getDecryptData(gFile.MBookID, Trim("" & mRS.Fields("aiexceptnumber").Value)) & "::::").Split(":"c)
                    .Account11 = cols(0).Replace("-", "").Replace(" ", "").Replace("/", "")
                    .Account12 = cols(1).Replace("-", "").Replace(" ", "").Replace("/", "")
                    .Account13 = cols(2).Replace("-", "").Replace(" ", "").Replace("/", "")
                    .Account14 = cols(3).Replace("-", "").Replace(" ", "").Replace("/", "")
                    .Account15 = cols(4).Replace("-", "").Replace(" ", "").Replace("/", "")

                    .Account4 = "temp"
                    ' The values 1, 2 and 3 map to "cert", "id" and "speed". Any other value makes
                    ' Choose return Nothing.
                    .RefreshType2 = Choose(mRS.Fields("airefreshmethod").Value, "cert", "id", "speed")
                    '조직 상태관련
                    .RefreshType3 = mRS.Fields("owtype").Value
                    .ServiceName = gFile.ServiceName
                    '공인인증서
                    .CertName = getDecryptData(gFile.MBookID, Trim("" & mRS.Fields("sgnname").Value))
                    .CertPass = getDecryptData(gFile.MBookID, Trim("" & mRS.Fields("sgnpwd").Value))
                    .CertPublish = Trim("" & mRS.Fields("sgnpublish").Value)
                    .CertType = Trim("" & mRS.Fields("sgntype").Value)
                    .CertExpiredDate = Trim("" & mRS.Fields("sgnexpireddate").Value)
                    .CertIsAutoLogin = True
                    ' Looks up the caller's request under the key "refresh" plus the account
                    ' number; a missing key throws. Separators are removed, so a yyyy-mm-dd or
                    ' yyyy/mm/dd value becomes yyyymmdd.
                    .Date1 = Replace(Replace(pAccLists("refresh" & .AccountIDX.ToString).Date1, "-", ""), "/", "")
                    .Date2 = Replace(Replace(pAccLists("refresh" & .AccountIDX.ToString).Date2, "-", ""), "/", "")
                    ' Date3 and Date4 start as copies of Date1 and Date2.
                    .Date3 = .Date1
                    .Date4 = .Date2
                End With
                ' Keys use the same "rkey" plus account number form that GetTradeLists looks up.
                pWLists.Add("rkey" & wRInfo.riWorkList.AccountIDX.ToString, wRInfo)
            End With
            mRS.MoveNext()
            I += 1
        End While
        mRS.Close()
        mRS = Nothing
        Return True
    End Function

#End Region

#Region "조회준비 테이블을 초기화 한다."

    ''' <summary>
    ''' Resets the staging state for one book before a new refresh.
    ''' </summary>
    Private Function ClearRefreshTable(ByVal uID As String) As Boolean
        Dim result As Boolean
        Dim strSQL As String
        '모두 저장됨으로 변경한다
        strSQL = "UPDATE tradeinfoon SET tiisnew=False WHERE uid='" & Replace(uID, "'", "''") & "' AND tiisnew=True"
        ' Rows still flagged as new are marked as already saved, and the outcome of this update is
        ' not checked.
        ExecuteNonQuery(gFile.MBookCon, strSQL, "원장수정(신규->저장됨)")
        '임시 테이블에서 삭제한다
        strSQL = "DELETE * FROM tradeinfotmp WHERE uid='" & Replace(uID, "'", "''") & "'"
        ' Only the delete of the temporary ledger rows decides the return value.
        result = ExecuteNonQuery(gFile.MBookCon, strSQL, "임시테이블 삭제")
        Return result
    End Function

#End Region

End Module
