' Lets a user overwrite the date, lower account item, remark or memo of several trade rows at
' once. Load sets the images, builds the item lookup and picks the remark label, and a one-shot
' timer then fills the editors from the first row. Saving checks that at least one field is
' ticked, writes the chosen values into the caller's DataRows, and then runs a single UPDATE on
' tradeinfo keyed by the rows' tiidx values. dlgIsDataSaved carries the outcome back to the
' caller. dlgMFile, dlgDataRows and the account properties must be set before the form is shown,
' because Load reads them.
#Region "임포트"
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Data
Imports ADODB

Imports System.Windows.Forms
#End Region

Public Class dlgBatchEdit

    '공개 속성
#Region "속성 선언"
    ''' <summary>
    ''' Supplies the connection (MBookCon), the book id (MBookID) and the image folder
    ''' (MBookImagePath) that every query and image load uses.
    ''' </summary>
    Private _dlgMFile As sylaVio.cMBFile
    ''' <summary>
    ''' The rows being edited, changed in place. DisplayData reads index 0, so at least one row is
    ''' expected.
    ''' </summary>
    Private _dlgDataRows() As DataRow
    Private _dlgAccountName As String
    Private _dlgAccountIDX As String
    ''' <summary>
    ''' The account type picks the remark label in setMakeForm and is passed on to
    ''' InitProfitItemLists.
    ''' </summary>
    Private _dlgAccountType As Integer
    Private _dlgAccountPart As Integer
    Private _dlgTradeIDX As String = ""
    ''' <summary>
    ''' Stays False unless btSave runs and DataSave returns True.
    ''' </summary>
    Private _dlgIsDataSaved As Boolean = False
    ''' <summary>
    ''' Filters the item lookup: 0 means no filter, -1 excludes iuidx MBookID_1, and any other value
    ''' excludes MBookID_2.
    ''' </summary>
    Private _dlgItemType As Integer = 0
    Public Property dlgMFile As sylaVio.cMBFile
        Get
            Return _dlgMFile
        End Get
        Set(ByVal value As sylaVio.cMBFile)
            _dlgMFile = value
        End Set
    End Property
    Public Property dlgDataRows() As DataRow()
        Get
            Return _dlgDataRows
        End Get
        Set(ByVal value() As DataRow)
            _dlgDataRows = value
        End Set
    End Property
    Public Property dlgAccountName As String
        Get
            Return _dlgAccountName
        End Get
        Set(ByVal value As String)
            _dlgAccountName = value
        End Set
    End Property
    Public Property dlgAccountIDX As String
        Get
            Return _dlgAccountIDX
        End Get
        Set(ByVal value As String)
            _dlgAccountIDX = value
        End Set
    End Property
    Public Property dlgAccountType As Integer
        Get
            Return _dlgAccountType
        End Get
        Set(ByVal value As Integer)
            _dlgAccountType = value
        End Set
    End Property
    Public Property dlgAccountPart As Integer
        Get
            Return _dlgAccountPart
        End Get
        Set(ByVal value As Integer)
            _dlgAccountPart = value
        End Set
    End Property
    Public Property dlgTradeIDX As String
        Get
            Return _dlgTradeIDX
        End Get
        Set(ByVal value As String)
            _dlgTradeIDX = value
        End Set
    End Property
    Public Property dlgIsDataSaved As Boolean
        Get
            Return _dlgIsDataSaved
        End Get
        Set(ByVal value As Boolean)
            _dlgIsDataSaved = value
        End Set
    End Property
    Public Property dlgItemType As Integer
        Get
            Return _dlgItemType
        End Get
        Set(ByVal value As Integer)
            _dlgItemType = value
        End Set
    End Property
#End Region

    '전표화면
#Region "화면 관련"
    ''' <summary>
    ''' The order matters: the lookup source must exist before DisplayData assigns glueItem's value.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles MyBase.Load
        '------------------------------
        '화면 로드시
        '------------------------------

        '이미지 설정 한다.
        Call SetFormImage()

        '폼에서 사용하는 계정과목 콤보 자료원 만들기
        Call InitItems()

        '폼 설정
        Call setMakeForm(dlgAccountType, dlgAccountPart)

        '데이터 로드를 위해서 시작 타이머 켜 준다.
        Me.tmrStart.Enabled = True

    End Sub
    ''' <summary>
    ''' The timer is disabled first so DisplayData runs only once, after the form has finished
    ''' loading.
    ''' </summary>
    Private Sub tmrStart_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrStart.Tick

        '타이머 한번만 동작하게 한다.
        Me.tmrStart.Enabled = False

        'DataRow 설정값을 보여준다.
        Call DisplayData()
    End Sub
#End Region

    '도구메뉴 이벤트 처리: 

    'bt_add_min_pop
    'bt_mod_min_pop
    'bt_del_min_pop
#Region "도구 메뉴 이벤트"
    Private Sub btBkItemAdd_Click(ByVal sender As System.Object, _
                          ByVal e As System.EventArgs) Handles btItemAdd.Click
        '--------------------------------
        '계정과목 추가 버튼 클릭시
        '--------------------------------

    End Sub
    Private Sub btSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSave.Click
        '-------------------------------
        '데이터 저장 도구 메뉴 클릭시 저장
        '-------------------------------

        Call txtFocus.Focus()

        If InValidData() = False Then Exit Sub

        ' The dialog closes whether or not the save succeeded, so the caller must check this flag.
        dlgIsDataSaved = DataSave()

        ' Closing a modal dialog does not dispose it, so the caller can still read dlgIsDataSaved.
        Me.Close()

    End Sub
    Private Sub btClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btClose.Click
        '-------------------------------
        'bt_close_pop 버튼 클릭시
        '-------------------------------

        dlgIsDataSaved = False
        ' Nothing is written to the rows or the database on this path.
        Me.Close()

    End Sub
    ''' <summary>
    ''' Returns True when the input is acceptable. At least one checkbox must be ticked, and a
    ''' ticked date needs non-blank text.
    ''' </summary>
    Private Function InValidData() As Boolean
        '----------------------------------------
        '필요한 경우 입력 및 선택 데이터 체크
        '----------------------------------------
        Dim chkCount As Integer

        If isDate.Checked = False And isLowerName.Checked = False And isRemark.Checked = False And isMemo.Checked = False Then
            MsgBox("일괄 저장할 부분에 체크를 해 주세요.", MsgBoxStyle.Information, "mirezo")
            isDate.Focus()
            Return False
        ElseIf isDate.Checked = True AndAlso Trim("" & txtDate.Text) = "" Then
            MsgBox("날짜를 입력 혹은 선택하세요.", MsgBoxStyle.Information, "날짜")
            txtDate.Focus()
            Return False
        Else

            chkCount = 0
            If isLowerName.Checked = True Then
                
            End If

            Return True

        End If

    End Function
    ''' <summary>
    ''' getFormData runs first, so the in-memory rows are changed before the query runs. The return
    ''' value is the result of ExecuteNonQuery.
    ''' </summary>
    Private Function DataSave() As Boolean
        '------------------------------
        '저장 버튼 클릭시 동작할 룰틴
        '------------------------------
        Dim SQL As String
        Dim IN_SQL As String

        If getFormData() = False Then Return False

        ' For example, with date and remark ticked and rows A1 and A2, this gives "UPDATE
        ' tradeinfo SET tidate=#d#,tiremark='x' WHERE tiidx IN ('A1','A2')". InValidData
        ' guarantees that the SET list is not empty.
        SQL = "UPDATE tradeinfo SET " & getUpdateContext() & " WHERE tiidx IN (" & getUpdateINString() & ")"

        Return ExecuteNonQuery(dlgMFile.MBookCon, SQL, "멀티편집")

    End Function

    ''' <summary>
    ''' Each tiidx is quoted, with inner quotes doubled, and prefixed by a comma. For rows A1 and
    ''' O'B the result is "'A1','O''B'". An empty array gives "".
    ''' </summary>
    Private Function getUpdateINString() As String

        getUpdateINString = ""
        For i As Integer = 0 To dlgDataRows.Length - 1
            getUpdateINString &= ",'" & Replace("" & dlgDataRows(i)("tiidx"), "'", "''") & "'"
        Next
        ' Drops the leading comma left by the loop.
        If getUpdateINString.Length > 1 Then getUpdateINString = getUpdateINString.Substring(1, getUpdateINString.Length - 1)

    End Function

    Private Function getUpdateContext() As String

        getUpdateContext = ""

        If isDate.Checked = True Then
            ' A #-delimited date literal. ToShortDateString follows the current culture's format.
            getUpdateContext &= ",tidate=#" & CDate(txtDate.EditValue).ToShortDateString & "#"
        End If

        If isLowerName.Checked = True Then
            ' Choosing the "지정안함" entry writes an empty ilidx.
            getUpdateContext &= ",ilidx='" & Replace("" & glueItem.EditValue, "'", "''") & "'"
        End If

        If isRemark.Checked = True Then
            getUpdateContext &= ",tiremark='" & Replace(Trim("" & txtRemark.EditValue), "'", "''") & "'"
        End If

        If isMemo.Checked = True Then
            getUpdateContext &= ",timemo='" & Replace(Trim("" & txtMemo.EditValue), "'", "''") & "'"
        End If

        If getUpdateContext.Length > 1 Then getUpdateContext = getUpdateContext.Substring(1, getUpdateContext.Length - 1)

    End Function

    ''' <summary>
    ''' Copies the ticked values into every row so the caller sees them without reloading. If an
    ''' exception occurs, it is shown and False is returned, which stops the save. Rows assigned
    ''' before the failure keep their new values.
    ''' </summary>
    Private Function getFormData() As Boolean
        '----------------------------------------
        '화면 데이터 수집
        '----------------------------------------
        Try


            If isDate.Checked = True Then
                For i As Integer = 0 To dlgDataRows.Length - 1
                    dlgDataRows(i)("tidate") = CDate(txtDate.EditValue).ToShortDateString
                    ' The holiday name is looked up for the new date and stored in dayname, the
                    ' same for each row.
                    dlgDataRows(i)("dayname") = ReadHolidayName(dlgMFile.MBookCon, CDate(txtDate.EditValue))
                Next
            End If

            If isLowerName.Checked = True Then
                For i As Integer = 0 To dlgDataRows.Length - 1
                    If glueItem.EditValue = "" Then
                        dlgDataRows(i)("ilidx") = ""
                        dlgDataRows(i)("ilname") = ""
                    Else
                        dlgDataRows(i)("ilidx") = glueItem.EditValue
                        ' The display name is read from the lookup's own DataSource by matching
                        ' ilidx.
                        dlgDataRows(i)("ilname") = getGridLookUpValue(glueItem.Properties.DataSource, "ilidx", glueItem.EditValue, "ilname")
                    End If
                Next
            End If

            If isRemark.Checked = True Then
                For i As Integer = 0 To dlgDataRows.Length - 1
                    dlgDataRows(i)("tiremark") = "" & txtRemark.EditValue
                Next
            End If

            If isMemo.Checked = True Then
                For i As Integer = 0 To dlgDataRows.Length - 1
                    dlgDataRows(i)("timemo") = "" & txtMemo.EditValue
                Next
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "데이터 수집")
            Return False
        End Try

        Return True

    End Function
#End Region

#Region "출력 관련"
    ''' <summary>
    ''' Only the first row's values are shown as the starting point. Values in the other rows are
    ''' not compared.
    ''' </summary>
    Private Sub DisplayData()
        txtDate.EditValue = dlgDataRows(0)("tidate")
        glueItem.EditValue = "" & dlgDataRows(0)("ilidx")
        txtRemark.EditValue = "" & dlgDataRows(0)("tiremark")
        txtMemo.EditValue = "" & dlgDataRows(0)("timemo")

    End Sub
    ''' <summary>
    ''' Each control's Tag holds the base file name of its image. The buttons start with the
    ''' "_up.png" variant.
    ''' </summary>
    Private Sub SetFormImage()
        '-------------------------------
        '폼 설정 타이틀 이미지 설정
        '-------------------------------

        '아이콘을 설정한다.
        Me.Icon = New System.Drawing.Icon(dlgMFile.MBookImagePath & "\service.ico")
        Me.Text = "닥터북"

        '타이틀 및 버튼 이미지
        pnTitle.BackgroundImage = System.Drawing.Image.FromFile(dlgMFile.MBookImagePath & "/title/" & pnTitle.Tag)
        btSave.BackgroundImage = System.Drawing.Image.FromFile(dlgMFile.MBookImagePath & "/btn/" & btSave.Tag & "_up.png")
        btClose.BackgroundImage = System.Drawing.Image.FromFile(dlgMFile.MBookImagePath & "/btn/" & btClose.Tag & "_up.png")
    End Sub
    ''' <summary>
    ''' Image.FromFile creates a new image on every press, so the previous one is disposed to
    ''' release it. sender is used late-bound.
    ''' </summary>
    Private Sub bt_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btSave.MouseDown, btClose.MouseDown
        Dim oldImage As System.Drawing.Image = sender.BackgroundImage
        sender.BackgroundImage = System.Drawing.Image.FromFile(dlgMFile.MBookImagePath & "/btn/" & sender.tag & "_dn.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub
    Private Sub bt_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btSave.MouseUp, btClose.MouseUp
        Dim oldImage As System.Drawing.Image = sender.BackgroundImage
        sender.BackgroundImage = System.Drawing.Image.FromFile(dlgMFile.MBookImagePath & "/btn/" & sender.tag & "_up.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub
    ''' <summary>
    ''' riLueUpper is filled first because setProfitItemHeader attaches it to the iuidx column.
    ''' </summary>
    Private Function InitItems() As Boolean
        '-----------------------------------------
        '화면에 사용할 항목 콤보 자료원 만들기
        '-----------------------------------------
        Dim newRow As DataRow
        Dim strSQL As String
        Dim dtTable As DataTable

        '수익, 비용대분류 콤보 리스트 자료원 만든다.
        Call InitProfitItemLists(dlgMFile.MBookCon, riLueUpper, dlgMFile.MBookID, dlgAccountType)

        '첫번째 그리드룩업 자료원 테이블 만들기
        dtTable = New DataTable("profititem")

        '계정과목 목록 조회
        strSQL = "SELECT iuidx,ilidx,ilname FROM itemlower WHERE uid='" & Replace(dlgMFile.MBookID, "'", "''") & "' " & _
                      IIf(dlgItemType = 0, "", IIf(dlgItemType = -1, "AND iuidx<>'" & Replace(dlgMFile.MBookID, "'", "''") & "_1'", "AND iuidx<>'" & Replace(dlgMFile.MBookID, "'", "''") & "_2'")) & _
                      " ORDER BY ilorder"
        GridDataBound(dlgMFile.MBookCon, dtTable, strSQL)

        glueItem.Properties.DataSource = dtTable
        '계정과목 기본 - 선택하지 않음
        newRow = dtTable.NewRow
        newRow("iuidx") = ""
        newRow("ilidx") = ""
        newRow("ilname") = "지정안함"
        ' The blank "지정안함" row is added after the query, so it sits at the end of the table with
        ' an empty iuidx.
        dtTable.Rows.Add(newRow)

        glueItem.Properties.DisplayMember = "ilname"
        glueItem.Properties.ValueMember = "ilidx"
        ' Columns are generated from the DataSource set above, and setProfitItemHeader looks them
        ' up by name.
        glueItemView.PopulateColumns()
        glueItemView.OptionsBehavior.AutoExpandAllGroups = True

        '계정과목 헤더 처리
        Return setProfitItemHeader()

    End Function
    ''' <summary>
    ''' Groups the popup by iuidx. The column is hidden but shown in group rows through riLueUpper,
    ''' and it sorts by the raw value.
    ''' </summary>
    Private Function setProfitItemHeader() As Object
        '----------------------------------------
        '항목 콤보 헤더 설정
        '----------------------------------------
        With glueItemView.Columns("iuidx")
            .ColumnEdit = riLueUpper
            .Caption = "구분"
            .GroupIndex = 0
            .SortMode = DevExpress.XtraGrid.ColumnSortMode.Value
            .SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
            .Visible = False
        End With

        glueItemView.Columns("ilname").Caption = "계정과목"
        glueItemView.Columns("ilidx").Visible = False

        Return True

    End Function


    Private Sub setMakeForm(ByVal iAccountType As Integer, ByVal iAccuntPart As Integer)
        ' Choose is 1-based and returns Nothing when the index is out of range, which leaves the
        ' label empty. For example, type 3 gives "가맹점명", and type 6 with part 4 gives "상호" through
        ' the inner Choose.
        lblRemark.Text = Choose(iAccountType, "적요", "적요", "가맹점명", "적요", "적요", Choose(iAccuntPart, "가맹점명", "가맹점명", "", "상호", "상호", "상호", "상호", "", "", "", ""), "적요", "적요")
    End Sub
#End Region


End Class
