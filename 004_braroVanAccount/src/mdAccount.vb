' Helpers for the account screens. They run lookups against the account, accounttype and ownerinfo
' tables through mdDB on an ADODB connection, check account names and numbers for duplicates, map
' fixed codes to labels, and fill DevExpress combo and lookup editors. Owner and certificate lists
' are built as DataTables and bound as DataSource, and their column captions and visibility are
' set by position, so the SELECT column order and the column settings must change together.
' Account numbers and owner IDs are stored encrypted per user, and getDecryptData decrypts them
' with the user id as key. The organ list takes two calls: InitOrganLists binds an empty table,
' and setOrganLists later appends rows to that same table.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports System.Data.OleDb
Imports braroVanOrganRefer
Imports System.Runtime.InteropServices
Imports ADODB

Module mdAccount

#Region "레코드 개수 가져오기"
    ' *****************************************************************************
    ' [가져온 레코드 개수]
    ' *****************************************************************************
    Friend Function getAccountCount(ByRef con As Connection) As Long
        ' getAccountCount returns the highest aiidx, not a row count. The IIF turns the NULL that
        ' MAX gives on an empty table into 0, so the result is 0 when there are no accounts. The
        ' LEFT JOIN keeps every account row, so it does not change the maximum.
        Dim strSQL As String = ""
        Dim vBuf As Long = 0

        strSQL = "SELECT IIF(ISNULL(MAX(ai.aiidx)),0,MAX(ai.aiidx)) AS cnt " _
               & "FROM account AS ai LEFT JOIN ownerinfo AS oi ON (ai.owidx=oi.owidx)"
        vBuf = CLng(mdDB.FindFieldValue(con, strSQL, "cnt"))

        Return (vBuf)
    End Function
#End Region


#Region "계좌유형 문자열"
    ' *****************************************************************************
    ' [계좌유형 문자열]
    ' *****************************************************************************
    Friend Function getAccountPartName(ByVal iPart As Integer) As String
        ' Account part codes 1 to 8 each get a label, and any other value, including 0 or a
        ' negative, falls through to the business-use label.
        Dim strPart As String

        Select Case iPart
            Case 1
                strPart = "현금"
            Case 2
                strPart = "은행"
            Case 3
                strPart = "신용카드"
            Case 4
                strPart = "증권"
            Case 5
                strPart = "보험"
            Case 6
                strPart = "기타기관"
            Case 7
                strPart = "자산장부"
            Case 8
                strPart = "부채장부"
            Case Else
                strPart = "사업자용"
        End Select

        Return strPart
    End Function
#End Region


#Region "계좌유형 문자열로부터 계좌유혀 index 가져오기"
    ' *****************************************************************************
    ' [계좌유형 문자열로부터 계좌유혀 index 가져오기]
    ' *****************************************************************************
    Friend Function getAccountTypeIDX(ByRef con As ADODB.Connection, _
                                      ByVal iAccountPart As Integer, _
                                      ByVal iAccountType As Integer, _
                                      ByVal iAccountBizType As Integer) As Long
        ' Finds the accounttype row for the given codes: iAccountPart is matched against the
        ' attype column and iAccountType against the atpart column.
        Dim strSQL As String = "SELECT atidx FROM accounttype " _
                             & "WHERE attype=" & iAccountPart.ToString & " AND " _
                             & "atpart=" & iAccountType.ToString
        Dim strIDX As Long
        Dim vBuf As Object

        vBuf = mdDB.FindFieldValue(con, strSQL, "atidx")
        ' A Nothing result from FindFieldValue becomes 0, so callers must read 0 as no matching
        ' type. Any other value goes through Int32 before it is widened to the Long return.
        If (vBuf Is Nothing) Then
            strIDX = 0
        Else
            strIDX = Convert.ToInt32(vBuf)
        End If

        Return (strIDX)
    End Function
#End Region


#Region "계좌 중복 체크"
    ' *****************************************************************************
    ' [계좌 중복 체크]
    '******************************************************************************
    Friend Function IsDuplicateName(ByRef con As Connection, _
                                    ByVal iAccountIDX As String, _
                                    ByVal strAccName As String, _
                                    ByVal uid As String) As Boolean
        Dim strSQL As String

        ' Lists the name of every account that belongs to this uid's owners, except the account
        ' being edited, so keeping an account's current name is not reported as a duplicate.
        ' Single quotes are doubled so the values stay inside the SQL string literals. The <>
        ' filter on acc.aiidx also drops owners with no accounts, because their NULL aiidx fails
        ' the comparison.
        strSQL = "SELECT acc.ainame FROM (SELECT * FROM ownerinfo WHERE uid='" & Replace(uid, "'", "''") & "') AS own LEFT JOIN (SELECT * FROM account WHERE uid='" & Replace(uid, "'", "''") & "') AS acc ON (own.owidx=acc.owidx)" & vbNewLine
        strSQL = strSQL & "WHERE acc.aiidx<>'" & Replace(iAccountIDX, "'", "''") & "'"
        Dim rs As New Recordset
        Dim bFind As Boolean = False
        If (mdDB.OpenQueryRecord(con, rs, strSQL) = True) Then
            If (rs.RecordCount > 0) Then
                rs.MoveFirst()
                Do While (rs.EOF = False)
                    ' Both sides lose all spaces before the comparison, so "My Bank" and "MyBank"
                    ' count as the same name. The "" & prefix turns a NULL ainame into an empty
                    ' string.
                    If (Replace(strAccName, " ", "") = Replace("" & rs.Fields("ainame").Value, " ", "")) Then
                        bFind = True
                        Exit Do
                    End If
                    rs.MoveNext()
                Loop
            End If
            ' The recordset is closed only when it was opened, which is the only path where it is
            ' open.
            rs.Close()
        End If
        rs = Nothing

        Return (bFind)
    End Function
#End Region


#Region "계좌번호 중복 체크"
    ' *****************************************************************************
    ' [계좌번호 중복 체크]
    '******************************************************************************
    Friend Function IsDuplicateNumber(ByRef con As Connection, ByVal strKey As String, ByVal iAccountIDX As String, ByVal strAccountNumber As String) As Boolean
        Dim rs As New Recordset
        Dim bFind As Boolean = False
        Dim strSQL As String
        Dim strNumber As String = ""

        ' Uses the same query shape as IsDuplicateName, but strKey is both the uid filter and the
        ' decryption key for the stored numbers.
        strSQL = "SELECT acc.ainumber FROM (SELECT * FROM ownerinfo WHERE uid='" & Replace(strKey, "'", "''") & "') AS own LEFT JOIN (SELECT * FROM account WHERE uid='" & Replace(strKey, "'", "''") & "') AS acc ON (own.owidx=acc.owidx)" & vbNewLine
        strSQL = strSQL & "WHERE acc.aiidx<>'" & Replace(iAccountIDX, "'", "''") & "'"
        If (mdDB.OpenQueryRecord(con, rs, strSQL) = True) Then
            If (rs.RecordCount > 0) Then
                rs.MoveFirst()
                Do While (rs.EOF = False)
                    ' Stored numbers are encrypted, so each row is decrypted here and compared in
                    ' code; the match cannot be done in SQL.
                    strNumber = getDecryptData(strKey, Trim("" & rs.Fields("ainumber").Value))
                    ' Hyphens, spaces and dots are stripped from both sides, so "123-45.67" and
                    ' "123 4567" both become "1234567" and match.
                    strNumber = Replace(Replace(Replace(strNumber, "-", ""), " ", ""), ".", "")
                    If (strNumber = Replace(Replace(Replace(strAccountNumber, "-", ""), " ", ""), ".", "")) Then
                        bFind = True
                        Exit Do
                    End If
                    rs.MoveNext()
                Loop
            End If
            rs.Close()
        End If
        rs = Nothing

        Return (bFind)
    End Function
#End Region


#Region "계좌유형 설정"
    ' *****************************************************************************
    ' [계좌유형 설정]
    ' *****************************************************************************
    Friend Sub setAccountType(ByRef itm As ComboBoxItemCollection, ByVal iPart As Integer)
        ' The list is cleared first, so changing the part replaces the items instead of adding to
        ' them. Reordering the Add calls in a case changes each item's index in the combo.
        itm.Clear()

        Select Case iPart
            Case 1
                itm.Add("현금출납장")
            Case 2
                itm.Add("보통예금")
                itm.Add("적금")
                itm.Add("정기예금")
                itm.Add("은행대출")
                itm.Add("펀드")
                itm.Add("외화예금")
                itm.Add("기타예금")
            Case 3
                itm.Add("신용카드")
            Case 4
                itm.Add("체크카드")
                itm.Add("기타선불카드")
            Case 5
                itm.Add("CMA")
                itm.Add("위탁계좌")
                itm.Add("수익증권(펀드)")
            Case 6
                itm.Add("저축성보험")
                itm.Add("저축성보험(변액)")
                itm.Add("보장성보험")
                itm.Add("보험대출")
            Case 7
                itm.Add("빌려준돈")
                itm.Add("임차보증금")
                itm.Add("부동산")
                itm.Add("외상매출장")
            Case 8
                itm.Add("빌린돈")
                itm.Add("임대보증금")
                itm.Add("카드론")
                itm.Add("외상매입장")
            Case 9
                itm.Add("비자산")
            ' Case Else covers every value outside 1 to 9.
            Case Else
                itm.Add("사업자용")
        End Select
    End Sub
#End Region


#Region "계좌 소유자 콤보박스 설정"
    ' *****************************************************************************
    ' [계좌 소유자 콤보박스 설정]
    ' *****************************************************************************
    Friend Function InitOwnerLists(ByRef con As ADODB.Connection, ByVal IsBizOwner As Boolean, ByRef lue As RepositoryItemLookUpEdit) As Boolean
        ' This overload lists every ownerinfo row with no uid filter, sorted by name. The SQL
        ' computes ownertype: owtype 1 gives the individual label and any other value gives the
        ' business label.
        Dim rs As New ADODB.Recordset
        Dim da As New OleDb.OleDbDataAdapter
        Dim strSQL As String
        Dim dt As New DataTable("owner")
        Dim iFillCount As Integer = -1

        strSQL = "SELECT owidx,owname,owsid,IIF(owtype=1,'개인','사업자') AS [ownertype] FROM ownerinfo ORDER BY owname "

        If (mdDB.OpenReadOnlyRecord(con, rs, strSQL) = True) Then
            ' The DataTable is filled from the ADODB recordset.
            iFillCount = ADODB.Fill(dt, rs)
            lue.DataSource = dt

            ' PopulateColumns makes one lookup column per DataTable column, in SELECT order, so
            ' Item(0) to Item(3) are owidx, owname, owsid and ownertype. owidx is hidden but stays
            ' the ValueMember, so the editor stores the index while it shows the name.
            lue.PopulateColumns()
            lue.Columns.Item(0).Visible = False
            lue.Columns.Item(1).Caption = "소유자 명"
            lue.Columns.Item(2).Caption = "식별번호"
            lue.Columns.Item(3).Caption = "유형"
            lue.DisplayMember = "owname"
            lue.ValueMember = "owidx"
        End If
        ' The close is guarded by the open-state bit because the recordset may never have opened
        ' when OpenReadOnlyRecord failed.
        If ((rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0) Then rs.Close()
        rs = Nothing
        da = Nothing

        ' Returns True whenever Fill ran, even with zero owners. It returns False only when the
        ' recordset could not be opened, and then the editor's DataSource is left as it was.
        Return (iFillCount >= 0)
    End Function

    Friend Function InitOwnerLists(ByRef con As ADODB.Connection, ByRef lue As RepositoryItemLookUpEdit, ByVal strDecryptID As String) As Boolean
        Dim rs As New ADODB.Recordset
        Dim da As New OleDb.OleDbDataAdapter
        Dim strSQL As String
        Dim dt As New DataTable("owner")
        Dim iFillCount As Integer = -1

        ' This overload returns only the given uid's owners and sorts by owtype before name, so
        ' owners are grouped by type. owtype is also selected as a fifth column, which is hidden
        ' below.
        strSQL = "SELECT owidx,owname,owsid,IIF(owtype=1,'개인','사업자') AS [ownertype],owtype FROM ownerinfo WHERE uid='" & Replace(strDecryptID, "'", "''") & "' ORDER BY owtype,owname"
        If (mdDB.OpenReadOnlyRecord(con, rs, strSQL) = True) Then
            iFillCount = ADODB.Fill(dt, rs)
            ' owsid is stored encrypted with the uid as key, so it is decrypted inside the
            ' DataTable before binding and the identification column shows readable values.
            FieldDecrypt(dt, strDecryptID, "owsid")

            lue.DataSource = dt
            lue.PopulateColumns()
            lue.Columns.Item(0).Visible = False
            lue.Columns.Item(1).Caption = "소유자 명"
            lue.Columns.Item(2).Caption = "식별번호"
            lue.Columns.Item(3).Caption = "유형"
            ' Item(4) is the raw owtype column, which exists only for the sort.
            lue.Columns.Item(4).Visible = False
            lue.DisplayMember = "owname"
            lue.ValueMember = "owidx"
        End If
        If ((rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0) Then rs.Close()
        rs = Nothing
        da = Nothing

        Return (iFillCount >= 0)
    End Function
#End Region


#Region "인증서 목록 설정"
    ' *****************************************************************************
    ' [인증서 목록 설정]
    ' *****************************************************************************
    Friend Function InitSignLists(ByVal strCertLists As String, ByRef glue As RepositoryItemGridLookUpEdit) As Boolean
        Dim dt As New DataTable("signlists")
        Dim cols(4) As DataColumn
        Dim i As Integer
        Dim vLines() As String
        Dim nr As DataRow
        Dim vItems() As String

        dt = New DataTable("signlists")
        ' Columns are added between BeginInit and EndInit. If creation fails, the code shows a
        ' message and returns False before any row is added or the editor is touched.
        dt.BeginInit()
        Try
            cols(0) = mdGrid.NewDataColumn("certname", "인증서 이름", "System.String")
            cols(1) = mdGrid.NewDataColumn("certpublish", "발급기관", "System.String")
            cols(2) = mdGrid.NewDataColumn("certvalid", "만료일자", "System.String")
            cols(3) = mdGrid.NewDataColumn("certtype", "구분", "System.String")
            cols(4) = mdGrid.NewDataColumn("certpath", "경로", "System.String")
            dt.Columns.AddRange(cols)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "인증서 테이블 생성")
            dt.EndInit()
            Return (False)
        End Try
        dt.EndInit()

        ' The input holds one certificate per CRLF line, with name, issuer, expiry, type and path
        ' separated by tabs. Lines with fewer than five fields are skipped, such as the empty line
        ' left by a trailing CRLF.
        vLines = Split(strCertLists, vbCrLf)

        ' The "사용안함" row with empty fields is always added first, so the list offers a
        ' no-certificate choice even when no certificate passes the expiry filter.
        nr = dt.NewRow()
        nr("certname") = "사용안함"
        nr("certpublish") = ""
        nr("certvalid") = ""
        nr("certtype") = ""
        nr("certpath") = ""
        dt.Rows.Add(nr)

        For i = 0 To vLines.Length - 1
            vItems = Split(vLines(i), vbTab)
            If (vItems.Length >= 5) Then
                ' The expiry is parsed by CDate2, and both dates are formatted as yyyy-MM-dd.
                ' Zero-padded year-month-day strings compare correctly as text, so a certificate
                ' that expires today is kept and one that has expired is dropped.
                If (Format(CDate2(vItems(2)), "yyyy-MM-dd") >= Format(Now, "yyyy-MM-dd")) Then
                    nr = dt.NewRow()
                    nr("certname") = vItems(0)
                    nr("certpublish") = vItems(1)
                    nr("certvalid") = vItems(2)
                    nr("certtype") = vItems(3)
                    nr("certpath") = vItems(4)
                    dt.Rows.Add(nr)
                End If
            End If
        Next i

        glue.DataSource = dt
        glue.DisplayMember = "certname"
        ' certname is both the display and the value member, so the editor's value is the
        ' certificate name, not its path. The path column stays in the table but is hidden.
        glue.ValueMember = "certname"
        glue.View.Columns("certpath").Visible = False
        glue.View.Columns("certname").Width = 300

        Return (True)
    End Function
#End Region


#Region "기관정보 초기화"
    ' *****************************************************************************
    ' [기관정보 초기화]
    ' *****************************************************************************
    Friend Sub InitOrganLists(ByRef lue As RepositoryItemLookUpEdit)
        ' InitOrganLists binds an empty two-column table. It must run before setOrganLists, which
        ' casts lue.DataSource back to a DataTable and adds rows to it.
        Dim dt As New DataTable("userinfo")
        Dim cols(2) As DataColumn

        cols(0) = mdGrid.NewDataColumn("organcode", "기관코드", "System.String")
        cols(1) = mdGrid.NewDataColumn("organname", "기관명칭", "System.String")
        dt.BeginInit()
        dt.Columns.AddRange(cols)
        dt.EndInit()

        lue.DataSource = dt
        lue.PopulateColumns()
        lue.Columns.Item(0).Visible = False
        lue.DisplayMember = "organname"
        ' organname is both the display and the value member, so the selected value is the name;
        ' organcode, column 0, is hidden.
        lue.ValueMember = "organname"
    End Sub

    Friend Sub setOrganLists(ByRef lue As RepositoryItemLookUpEdit, ByRef orgRefer As cOrganRefer)
        ' Rows are added without clearing the table first, so a second call lists the same organs
        ' twice.
        Dim dt As DataTable = CType(lue.DataSource, DataTable)
        Dim nr As DataRow
        Dim i As Integer

        ' ORLists is read here with indexes 1 to Count.
        For i = 1 To orgRefer.ORLists.Count
            nr = dt.NewRow()
            nr("organcode") = orgRefer.ORLists.item(i).orCode
            nr("organname") = orgRefer.ORLists.item(i).orName
            dt.Rows.Add(nr)
        Next i
    End Sub
#End Region

    Friend Function getBizTypeName(ByVal iBizNumber As Integer) As String
        Dim strKind As String

        ' Codes 1 to 10 each map to a business data kind, and any other value, including 0, gets
        ' the depreciation label.
        Select Case iBizNumber
            Case 1
                strKind = "현금영수증(지출증빙)"
            Case 2
                strKind = "현금(매출)"
            Case 3
                strKind = "e세로(매입)"
            Case 4
                strKind = "e세로(매출)"
            Case 5
                strKind = "사업자카드"
            Case 6
                strKind = "신용카드매출(여신금융협회)"
            Case 7
                strKind = "현금매출(VAT용)"
            Case 8
                strKind = "e세로(면세매입)"
            Case 9
                strKind = "e세로(면세매출)"
            Case 10
                strKind = "신용카드매출(여신금융-건별)"
            Case Else
                strKind = "자산관리(감가상각)"
        End Select

        Return (strKind)
    End Function

End Module
