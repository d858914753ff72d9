' Turns child elements of scraped XML nodes into typed card records and adds them to the ScrapLst
' collections: demand base, demand list, limit, point and trade entries. Generic data-set rows go
' into whichever set tagAppendDataSet last selected, so that call must come before tagAddDataRow,
' because both share m_smDataSet. Certificate auto-login is driven through a single nSignALogin
' instance, which tagAutoLoginRelease tears down before any replacement is created. The remaining
' routines thin out duplicate rows in a data set and duplicate approve entries by trade number.
Imports System.Collections.Generic
Imports System.Xml
Imports System.Windows.Forms
Imports TalbeRix.Win32API
Imports TalbeRix.mdCommon
Imports velraTra
Imports tordaBex
Imports norvevoSignALogin

Partial Public Class Navigater 
    Implements IDisposable 


#Region "Scrap Lists Parsing"

    ''' <summary>
    ''' Builds one cDemandBaseList from the element's children and stamps it with the owner and card
    ''' fields already held in ScrapLst. An element with no children adds nothing, and the function
    ''' still returns True.
    ''' </summary>
    Private Function tagAddDemandBase(ByVal pnode As XmlNode) As Boolean
        Dim i As Integer
        Dim cTmp As cDemandBaseList
        Dim NODEList As XmlNodeList
        Dim numOfpnode As Integer

        NODEList = pnode.ChildNodes
        '
        numOfpnode = NODEList.Count
        If numOfpnode > 0 Then
            ' The stop check runs once per element, before any record is built, and only when
            ' there is something to parse.
            If IsWorkStop Then OnErrorHandle(900, "", "")

            cTmp = New cDemandBaseList

            With cTmp
                .Use_Name = ScrapLst.Owner4
                .Jumin_No = ScrapLst.Owner1
                .Card_Company = ScrapLst.Account5
                .Card_No = ScrapLst.Account1


                ' Children are matched by element name. Any unrecognised child is handed to
                ' _RunNodeType instead of being dropped, so nested processing nodes inside a
                ' record still run.
                For i = 0 To numOfpnode - 1
                    Select Case NODEList.Item(i).Name
                        Case "demandday" : .Demand_Day = ReadScrapValue(NODEList.Item(i))
                        Case "advance" : .Advance = String2MoneyData(ReadScrapValue(NODEList.Item(i)))
                        Case "unpaid" : .Unpaid = String2MoneyData(ReadScrapValue(NODEList.Item(i)))
                        Case "unpaid_fee" : .Unpaid_Fee = String2MoneyData(ReadScrapValue(NODEList.Item(i)))
                        Case "amount" : .Amount = String2MoneyData(ReadScrapValue(NODEList.Item(i)))
                        Case "allotment" : .Allotment = String2MoneyData(ReadScrapValue(NODEList.Item(i)))
                        Case "cash" : .Cash = String2MoneyData(ReadScrapValue(NODEList.Item(i)))
                        Case "foreign" : .Foreign = String2MoneyData(ReadScrapValue(NODEList.Item(i)))
                        Case "membership_fee" : .Membership_Fee = String2MoneyData(ReadScrapValue(NODEList.Item(i)))
                        Case "revolving" : .revolving = String2MoneyData(ReadScrapValue(NODEList.Item(i)))
                        Case "revolving_fee" : .revolving_Fee = String2MoneyData(ReadScrapValue(NODEList.Item(i)))
                        Case "fee" : .Fee = String2MoneyData(ReadScrapValue(NODEList.Item(i)))
                        Case Else : _RunNodeType(NODEList.Item(i))
                    End Select
                Next

                ' The key comes from the current collection size. With two entries already
                ' present, the new key is "dmbase3".
                .Key = "dmbase" & Format(ScrapLst.DemandBaseLists.Count + 1, "")
            End With

            ScrapLst.DemandBaseLists.Add(cTmp.Key, cTmp)

            cTmp = Nothing

        End If

        NODEList = Nothing

        Return True
    End Function


    ''' <summary>
    ''' Same pattern as tagAddDemandBase, but for itemised demand lines. Some fields are normalised
    ''' before storage.
    ''' </summary>
    Private Function tagAddDemandLists(ByVal pnode As XmlNode) As Boolean
        Dim i As Integer
        Dim cTmp As cDemandList
        Dim NODEList As XmlNodeList
        Dim numOfpnode As Integer

        NODEList = pnode.ChildNodes
        '
        numOfpnode = NODEList.Count
        If numOfpnode > 0 Then
            If IsWorkStop Then OnErrorHandle(900, "", "")

            cTmp = New cDemandList

            With cTmp
                .Use_Name = ScrapLst.Owner4
                .Jumin_No = ScrapLst.Owner1
                .Card_Company = ScrapLst.Account5
                .Card_No = ScrapLst.Account1

                For i = 0 To numOfpnode - 1
                    Select Case NODEList.Item(i).Name
                        Case "demandday" : .Demand_Day = ReadScrapValue(NODEList.Item(i))
                        Case "division" : .Division = ReadScrapValue(NODEList.Item(i))
                        Case "use_day"
                            ' Both dashes and dots become slashes, so "a-b.c" is stored as
                            ' "a/b/c". The normalised text, not the raw text, is then published
                            ' under the name Use_Day through SetVarLists.
                            .Use_Day = Replace(Replace(ReadScrapValue(NODEList.Item(i)), "-", "/"), ".", "/")
                            SetVarLists("Use_Day", .Use_Day, VariantType.String)
                        ' Shop names are passed through HanLeft with a limit of 48 before they
                        ' reach the record.
                        Case "member_shop" : .Member_Shop = HanLeft(ReadScrapValue(NODEList.Item(i)), 48)
                        Case "use_amount" : .Use_Amount = String2MoneyData(ReadScrapValue(NODEList.Item(i)))
                        Case "demand_amount" : .Demand_Amount = String2MoneyData(ReadScrapValue(NODEList.Item(i)))
                        Case "fee" : .Fee = String2MoneyData(ReadScrapValue(NODEList.Item(i)))
                        Case "balance_amount" : .Balance_Amount = String2MoneyData(ReadScrapValue(NODEList.Item(i)))
                        ' Every occurrence of "0/0" is removed, so a term read as "0/0" is stored
                        ' as an empty string.
                        Case "allotment_term" : .Allotment_Term = Replace(ReadScrapValue(NODEList.Item(i)), "0/0", "")
                        Case Else : _RunNodeType(NODEList.Item(i))
                    End Select
                Next
                '
                .Key = "dmlist" & Format(ScrapLst.DemandLists.Count + 1, "")
            End With
            ScrapLst.DemandLists.Add(cTmp.Key, cTmp)
            cTmp = Nothing
        End If

        NODEList = Nothing

        Return True
    End Function

    ''' <summary>
    ''' Builds a cLimitList of total, cash, payment and installment figures. Unlike the other record
    ''' builders, it copies no owner or card fields from ScrapLst.
    ''' </summary>
    Private Function tagAddLimit(ByVal pnode As XmlNode) As Boolean
        Dim i As Integer
        Dim cTmp As cLimitList
        Dim NODEList As XmlNodeList
        Dim numOfpnode As Integer

        NODEList = pnode.ChildNodes
        '
        numOfpnode = NODEList.Count
        If numOfpnode > 0 Then
            If IsWorkStop Then OnErrorHandle(900, "", "")

            cTmp = New cLimitList

            With cTmp
                For i = 0 To numOfpnode - 1
                    Select Case NODEList.Item(i).Name
                        ' Every figure here goes through String2MoneyData, so the record holds
                        ' converted amounts rather than the scraped text.
                        Case "total_limit" : .Total_Limit = String2MoneyData(ReadScrapValue(NODEList.Item(i)))
                        Case "total_use" : .Total_Use = String2MoneyData(ReadScrapValue(NODEList.Item(i)))
                        Case "total_remain" : .Total_Remainder = String2MoneyData(ReadScrapValue(NODEList.Item(i)))
                            '
                        Case "cash_limit" : .Cash_Limit = String2MoneyData(ReadScrapValue(NODEList.Item(i)))
                        Case "cash_use" : .Cash_use = String2MoneyData(ReadScrapValue(NODEList.Item(i)))
                        Case "cash_remain" : .Cash_Remainder = String2MoneyData(ReadScrapValue(NODEList.Item(i)))

                            '
                        Case "pay_limit" : .Payment_Limit = String2MoneyData(ReadScrapValue(NODEList.Item(i)))
                        Case "pay_use" : .Payment_Use = String2MoneyData(ReadScrapValue(NODEList.Item(i)))
                        Case "pay_remain" : .Payment_Remainder = String2MoneyData(ReadScrapValue(NODEList.Item(i)))
                            '
                        Case "inst_limit" : .Installment_Limit = String2MoneyData(ReadScrapValue(NODEList.Item(i)))
                        Case "inst_use" : .Installmen_Use = String2MoneyData(ReadScrapValue(NODEList.Item(i)))
                        Case "inst_remaind" : .Installmen_Remainder = String2MoneyData(ReadScrapValue(NODEList.Item(i)))
                            '
                        Case Else : _RunNodeType(NODEList.Item(i))
                    End Select
                Next
                '
                .Key = "limit" & Format(ScrapLst.LimitLists.Count + 1, "")
                '
            End With
            '
            ScrapLst.LimitLists.Add(cTmp.Key, cTmp)
        End If

        ' Clearing the references here is harmless when nothing was built, because cTmp is then
        ' still Nothing.
        cTmp = Nothing
        NODEList = Nothing

        Return True
    End Function

    ''' <summary>
    ''' Builds a cPointList with the usual owner and card fields. The point name is trimmed through
    ''' HanLeft to 48 and the total is converted with String2MoneyData.
    ''' </summary>
    Private Function tagAddPoint(ByVal pnode As XmlNode) As Boolean
        Dim i As Integer
        Dim NODEList As XmlNodeList
        Dim numOfpnode As Integer
        Dim cTmp As cPointList

        NODEList = pnode.ChildNodes
        numOfpnode = NODEList.Count

        If numOfpnode > 0 Then
            If IsWorkStop Then OnErrorHandle(900, "", "")

            cTmp = New cPointList

            With cTmp
                .Use_Name = ScrapLst.Owner4
                .Jumin_No = ScrapLst.Owner1
                .Card_Company = ScrapLst.Account5
                .Card_No = ScrapLst.Account1

                For i = 0 To numOfpnode - 1
                    Select Case NODEList.Item(i).Name
                        Case "pointname" : .Point_Name = HanLeft(ReadScrapValue(NODEList.Item(i)), 48)
                        Case "pointday" : .Point_Day = ReadScrapValue(NODEList.Item(i))
                        Case "point" : .Point_Total = String2MoneyData(ReadScrapValue(NODEList.Item(i)))
                        Case Else : _RunNodeType(NODEList.Item(i))
                    End Select
                Next

                ' The "point" prefix plus count+1 gives each point entry its own running key.
                .Key = "point" & Format(ScrapLst.PointLists.Count + 1, "")
            End With

            ScrapLst.PointLists.Add(cTmp.Key, cTmp)
            cTmp = Nothing
        End If

        NODEList = Nothing

        Return True
    End Function

    ''' <summary>
    ''' Builds one cTradeList. Most fields are also pushed to SetVarLists as they are read, so later
    ''' processing can refer to the latest trade values by name.
    ''' </summary>
    Private Function tagAddTradeLists(ByVal pnode As XmlNode) As Boolean
        Dim i As Integer
        Dim NODEList As XmlNodeList
        Dim numOfpnode As Integer
        Dim cTmp As cTradeList

        NODEList = pnode.ChildNodes
        numOfpnode = NODEList.Count
        If numOfpnode > 0 Then
            If IsWorkStop Then OnErrorHandle(900, "", "")

            cTmp = New cTradeList

            With cTmp
                For i = 0 To numOfpnode - 1


                    Select Case NODEList.Item(i).Name
                        Case "tradedate"
                            ' Same dash and dot to slash rewrite as the demand list use day,
                            ' applied before the value is published as tradedate.
                            .TradeDate = Replace(Replace(ReadScrapValue(NODEList.Item(i)), "-", "/"), ".", "/")
                            SetVarLists("tradedate", .TradeDate, VariantType.String)

                        Case "tradetime" : .TradeTime = ReadScrapValue(NODEList.Item(i))
                        Case "traderemark"
                            .Remark = HanLeft(ReadScrapValue(NODEList.Item(i)), 48)
                            SetVarLists("traderemark", .Remark, VariantType.String)
                        Case "tradecontent"
                            .Content = HanLeft(ReadScrapValue(NODEList.Item(i)), 48)
                            SetVarLists("tradecontent", .Content, VariantType.String)
                        Case "tradecustom"
                            .Custom = HanLeft(ReadScrapValue(NODEList.Item(i)), 48)

                            SetVarLists("tradecustom", .Custom, VariantType.String)

                        ' The money value is published as a string through CStr of the converted
                        ' amount. The raw scraped text is not what gets stored.
                        Case "tradelmoney"
                            .clMoney = String2MoneyData(ReadScrapValue(NODEList.Item(i)))
                            SetVarLists("tradelmoney", CStr(.clMoney), VariantType.String)

                        Case "tradermoney"
                            .crMoney = String2MoneyData(ReadScrapValue(NODEList.Item(i)))

                            SetVarLists("tradermoney", CStr(.crMoney), VariantType.String)
                        Case "traderemain" : .RemainMoney = String2MoneyData(ReadScrapValue(NODEList.Item(i)))
                        Case Else : _RunNodeType(NODEList.Item(i))
                    End Select
                Next
                ' The key is "tradelists" followed by count+1. The first trade added becomes
                ' "tradelists1".
                .Key = "tradelists" & Format(ScrapLst.TradeLists.Count + 1, "")
            End With
            ScrapLst.TradeLists.Add(cTmp.Key, cTmp)
            cTmp = Nothing
        End If

        NODEList = Nothing

        Return True
    End Function

#End Region


#Region "DataSet Parsing"

    ''' <summary>
    ''' Selects the target data set by the element's name attribute and keeps it in m_smDataSet for
    ''' later tagAddDataRow calls. It returns False when the lookup throws or yields Nothing, and in
    ''' that case m_smDataSet may be left as Nothing.
    ''' </summary>
    Private Function tagAppendDataSet(ByVal pnode As XmlNode) As Boolean
        Dim sSetName As String

        sSetName = CStr(ReadNodeAttrNameValue(pnode, "name", VariantType.String))
        '
        '
        '
        Try
            m_smDataSet = ScrapLst.ScrapDataStore.Item(sSetName)
            Return (Not m_smDataSet Is Nothing)
        Catch ex As Exception
            Return (False)
        End Try
    End Function

    ''' <summary>
    ''' Fills one row of m_smDataSet from the element's col children. Each column's index and type
    ''' attributes decide where the value goes and how it is converted.
    ''' </summary>
    Private Function tagAddDataRow(ByVal pnode As XmlNode) As Boolean
        Dim iCol As Integer
        Dim iIdx As Long
        Dim iDIdx As Long
        Dim strCol As String
        Dim strColType As String
        Dim NODEList As XmlNodeList
        Dim iColCount As Long
        Dim cRow() As String
        ''
        ''
        ''
        If IsWorkStop Then OnErrorHandle(900, "", "")
        ' Only direct children named col are selected. An element with none returns True without
        ' adding a row.
        NODEList = pnode.SelectNodes("col")
        iColCount = NODEList.Count
        If iColCount <= 0 Then Return (True)

        Try
            cRow = m_smDataSet.NewRow
            For iIdx = 1 To iColCount
                strCol = NODEList.Item(iIdx - 1).Name
                Select Case strCol
                    Case "col"
                        ' The index attribute is 1-based and the row array is 0-based, so
                        ' index="3" writes cRow(2).
                        iDIdx = CLng(ReadNodeAttrNameValue(NODEList.Item(iIdx - 1), "index", VariantType.Long))
                        iDIdx = iDIdx - 1
                        strColType = CStr(ReadNodeAttrNameValue(NODEList.Item(iIdx - 1), "type", VariantType.String))
                        Select Case strColType
                            ' "currency" is converted to money. "spacestring" is narrowed only,
                            ' with no length cut. Any other type is narrowed, passed through
                            ' InvalidData and cut by HanLeft to 48.
                            Case "currency" : cRow(iDIdx) = String2MoneyData(ReadScrapValue(NODEList.Item(iIdx - 1)))
                            Case "spacestring" : cRow(iDIdx) = Full2HalfString(ReadScrapValue(NODEList.Item(iIdx - 1)), VbStrConv.Narrow)
                            Case Else : cRow(iDIdx) = HanLeft(InvalidData(Full2HalfString(ReadScrapValue(NODEList.Item(iIdx - 1)), VbStrConv.Narrow)), 48)
                        End Select

                    Case Else : _RunNodeType(NODEList.Item(iIdx - 1))
                End Select
            Next
            ' The row key uses RowCount before the add, without +1. A set holding five rows gets
            ' the key "row5".
            m_smDataSet.AddRow(cRow, "row" & Format(m_smDataSet.RowCount, ""))
            Return (True)
        Catch ex As Exception
            ' Any failure, such as an index outside the new row or a missing data set, returns
            ' False, and the row is not added.
            Return (False)
        End Try
    End Function

#End Region


#Region "Cert Login"

    ''' <summary>
    ''' The IsShow argument is ignored. Passing True means a "moasign" certificate window also
    ''' triggers auto-login from this event.
    ''' </summary>
    Private Sub m_Connect_ShowCertWin(ByVal IsShow As Boolean) Handles m_Connect.ShowCertWin
        tagAutoLogin(True)
    End Sub

    ''' <summary>
    ''' Starts a certificate auto-login using the first winstructure element in m_Dom. Every path
    ''' returns True, including skipped and failed logins.
    ''' </summary>
    Private Function tagAutoLogin(ByVal bMoaSign As Boolean) As Boolean
        Dim xNode As XmlNode

        ' Auto-login is skipped unless it is enabled and both a certificate name and a password
        ' are set.
        If ScrapLst.CertIsAutoLogin = False Then Return (True)
        If ScrapLst.CertName = "" Then Return (True)
        If ScrapLst.CertPass = "" Then Return (True)

        xNode = m_Dom.SelectSingleNode("//winstructure")
        If xNode Is Nothing OrElse xNode.OuterXml = "" Then
            xNode = Nothing
            Return (True)
        End If

        ' The name attribute is compared in lower case. A "moasign" window proceeds only when the
        ' caller passes True, as the ShowCertWin handler does.
        If LCase(ReadNodeAttrNameValue(xNode, "name", VariantType.String).ToString) = "moasign" Then
            If bMoaSign = False Then Return (True)
        End If
        ' Any earlier login object is stopped and disposed first, so at most one instance is held
        ' at a time.
        If nSignALogin Is Nothing = False Then
            tagAutoLoginRelease()
        End If

        nSignALogin = New norvevoSignALogin.cnSingALogin
        nSignALogin.CertWinString = xNode.OuterXml   '전체 OuterXml nodeName 까지
        nSignALogin.CertName = ScrapLst.CertName
        nSignALogin.CertPass = ScrapLst.CertPass
        nSignALogin.CertPublish = ScrapLst.CertPublish
        nSignALogin.CertValidDate = ScrapLst.CertExpiredDate
        nSignALogin.CertType = ScrapLst.CertType
        ' The instance starts with its stop flag cleared and WorkType 0. tagAutoLoginRelease later
        ' sets the stop flag if the work has not ended.
        nSignALogin.IsStopWori = False

        nSignALogin.WorkType = 0

        Try
            ' Errors from goLogin are shown in a message box titled "tagAutoLogin()" and are not
            ' passed on to the caller.
            nSignALogin.goLogin()
        Catch ex As Exception
            MsgBox(ex.Message, , "tagAutoLogin()")
        End Try
        Return (True)
    End Function

    ''' <summary>
    ''' Asks an unfinished login to stop, then disposes it. Clearing nSignALogin lets tagAutoLogin
    ''' see that no instance is held.
    ''' </summary>
    Private Function tagAutoLoginRelease() As Boolean

        Try
            If nSignALogin Is Nothing Then Return (True)
            ' The stop flag is set only while IsWorkEnd is False, and always before Dispose.
            If nSignALogin.IsWorkEnd = False Then nSignALogin.IsStopWori = True

            nSignALogin.Dispose()
            nSignALogin = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, , "tagAutoLoginRelease()")
        End Try

        Return (True)
    End Function

#End Region

#Region "Set Variable"

    ''' <summary>
    ''' Only "approvenumber" triggers any work. Any other case string returns True without doing
    ''' anything.
    ''' </summary>
    Private Function tagDuplicateCheck(ByVal strCase As String) As Boolean
        Select Case strCase
            Case "approvenumber" : Return (RemoveDupApproveLists())

            Case Else : Return (True)

        End Select
    End Function

    ''' <summary>
    ''' Removes rows from the named data set whose iCol value appears more than once in the set's
    ''' all-row text. It returns False for a negative column.
    ''' </summary>
    Private Function tagDuplicateRemove(ByVal strSetName As String, ByVal iCol As Integer) As Boolean
        Dim iRow As Integer
        Dim stParse As cTxtParser
        Dim cSet As smDataSet
        Dim cAllRow As String
        Dim strColVal As String
        '
        If iCol < 0 Then Return (False)
        stParse = New cTxtParser
        cSet = ScrapLst.ScrapDataStore.Item(strSetName)
        ' A column equal to ColumnCount passes this check. Only a larger iCol returns False.
        If cSet.ColumnCount < iCol Then
            stParse = Nothing
            Return (False)
        End If

        cAllRow = cSet.GetAllRowStr
        '
        For iRow = cSet.RowCount - 1 To 0 Step -1
            strColVal = cSet.GetColumnStr(iRow, iCol)
            If Trim(strColVal) <> "" Then
                ' The value is searched with SplitColumnKey on both sides across the whole text,
                ' so a match in any column counts. If rows 0, 2 and 4 share a value, row 4 sees 3
                ' matches and is removed, then row 2 sees 2 and is removed, and row 0 sees 1 and
                ' is kept.
                If stParse.TextTagCount(cAllRow, cSet.SplitColumnKey & strColVal & cSet.SplitColumnKey) > 1 Then
                    cSet.Remove(iRow)
                    ' The text is rebuilt after each removal so the next count reflects the rows
                    ' that remain.
                    cAllRow = cSet.GetAllRowStr
                End If
            End If
        Next

        stParse = Nothing

        Return (True)
    End Function

#End Region



    ''' <summary>
    ''' Approve entries are keyed "approve1" to "approveN". For each trade number, only the
    ''' highest-numbered entry survives. The function always returns True.
    ''' </summary>
    Private Function RemoveDupApproveLists() As Boolean
        Dim i As Integer
        Dim j As Integer
        Dim ckNumber As String
        Dim cTrade As velraTra.cApproveList

        ckNumber = ""

        ' The bound is read once at loop start. If approve1 and approve3 share a trade number,
        ' step 3 removes approve1, leaving approve2 and approve3.
        For i = ScrapLst.ApproveLists.Count To 2 Step -1

            ' An entry already removed as a duplicate of a later one is skipped.
            If Not ScrapLst.ApproveLists.TryGetValue("approve" & CStr(i), cTrade) Then Continue For

            For j = i - 1 To 1 Step -1

                ' ContainsKey guards against keys already removed by an earlier outer step, since
                ' removals leave gaps in the numbering.
                If ScrapLst.ApproveLists.ContainsKey("approve" & CStr(j)) AndAlso cTrade.TradeNumber = ScrapLst.ApproveLists.Item("approve" & CStr(j)).TradeNumber Then
                    ScrapLst.ApproveLists.Remove("approve" & CStr(j))
                End If

            Next

        Next

        Return (True)
    End Function


End Class
