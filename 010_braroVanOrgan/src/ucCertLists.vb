''' <summary>
''' Shows a grid of certificates parsed from the text returned by getUseSignLists and lets the user
''' tick one row, whose values are then held in the ucSel* properties. ucLoadSignLists builds the
''' table, sets up the columns and fills the rows: a fixed "no certificate" row first, then each
''' entry that has not expired. It then focuses the ticked row. A click on the "isselect" cell moves
''' the tick, using m_SelRow to clear the previous row, copies the row's values and raises
''' ucCertChanged. ucSetFocusRowSignName and ucGetFocusedRowSignData read gcLists.DataSource, so
''' ucLoadSignLists must run before them.
''' </summary>
Public Class ucCertLists

    ''' <summary>
    ''' Raised only from setSelectData when IsEvent is True, which here means a user click;
    ''' ucGetFocusedRowSignData copies values without raising it.
    ''' </summary>
    Public Event ucCertChanged() '인증서가 변경 되면 화면사에 변경된 인증서정보를 전달

    '인증서를 선택한 정보
    Private _ucSelSignName As String = ""
    Private _ucSelSignpublish As String = ""
    Private _ucSelSignValid As String = ""
    Private _ucSelSignType As String = ""
    Private _ucSelSignPath As String = ""
    ''' <summary>
    ''' Setting the name and issuer before ucLoadSignLists makes DisplayData pre-tick the matching
    ''' row; setting the name before ucSetFocusRowSignName chooses the row to focus.
    ''' </summary>
    Public Property ucSelSignName() As String
        Get
            Return _ucSelSignName
        End Get
        Set(ByVal value As String)
            _ucSelSignName = value
        End Set
    End Property

    Public Property ucSelSignpublish() As String
        Get
            Return _ucSelSignpublish
        End Get
        Set(ByVal value As String)
            _ucSelSignpublish = value
        End Set
    End Property

    Public Property ucSelSignValid() As String
        Get
            Return _ucSelSignValid
        End Get
        Set(ByVal value As String)
            _ucSelSignValid = value
        End Set
    End Property

    Public Property ucSelSignType() As String
        Get
            Return _ucSelSignType
        End Get
        Set(ByVal value As String)
            _ucSelSignType = value
        End Set
    End Property

    Public Property ucSelSignPath() As String
        Get
            Return _ucSelSignPath
        End Get
        Set(ByVal value As String)
            _ucSelSignPath = value
        End Set
    End Property

    ''' <summary>
    ''' Grid row handle of the ticked row, or -1 after SetClearSelection, or when
    ''' setFocusedRowHandle finds no ticked row in a grid with more than one row.
    ''' </summary>
    Private m_SelRow As Integer = 0

    '인증서를 조회하여 화면에 출력한다.
    Public Function ucLoadSignLists() As Boolean
        ' Expected as CRLF-separated lines with tab-separated fields: name, issuer, expiry, type,
        ' path.
        Dim strUseSignLists As String = getUseSignLists()
        ' AndAlso stops at the first failure; setColumnHeader looks up grid columns that only
        ' exist after CreateDataTable has populated them.
        If CreateDataTable() AndAlso setColumnHeader() AndAlso DisplayData(strUseSignLists) Then
            setFocusedRowHandle()
            Return True
        End If
        Return False
    End Function
    '인증서가 변경되면 변경된 인증서 값을 알려주기위해서 값을 설정한다.
    Public Function ucGetFocusedRowSignData() As Boolean
        ' Returns the first ticked row found, copied without raising the event; False when no row
        ' is ticked.
        Dim dt As DataTable = gcLists.DataSource
        Dim r As DataRow
        For i As Integer = 0 To dt.Rows.Count - 1
            r = dt.Rows(i)
            If r("isselect") = 1 Then
                setSelectData(r, False)
                Return True
            End If
        Next
        Return False
    End Function
    '지정한 인증서를 선택한다.
    Public Function ucSetFocusRowSignName() As Boolean
        Dim rowIdx As Integer, dt As DataTable
        dt = Me.gcLists.DataSource
        ' Clearing first means that, when no name matches, nothing stays ticked and m_SelRow stays
        ' -1.
        m_SelRow = SetClearSelection()  '모든선택값을 클리어한다.
        For rowIdx = 0 To dt.Rows.Count - 1
            ' Only certname is compared, so with duplicate names the first matching row wins.
            If ucSelSignName = dt.Rows(rowIdx).Item("certname") Then
                '포커스를 변경한다.
                Me.gvLists.TopRowIndex = rowIdx - 2
                Me.gvLists.FocusedRowHandle = rowIdx
                Me.gvLists.SelectRow(rowIdx)
                Me.gvLists.SetFocusedRowCellValue("isselect", 1)
                '포커스 row위치정보를 설정한다.
                m_SelRow = rowIdx
                Return True
            End If
        Next
        Return False
    End Function

    Private Function SetClearSelection() As Integer
        '모든행을 선택하지 않은 상태로 만든다.
        Dim rowIdx As Integer
        Dim r As DataRow
        Dim dt As DataTable = gcLists.DataSource
        For rowIdx = 0 To dt.Rows.Count - 1
            r = dt.Rows(rowIdx)
            r("isselect") = 0
        Next
        ' Pushes the cleared values through to the grid.
        gvLists.UpdateCurrentRow()
        Return -1
    End Function
    Private Sub gvLists_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gvLists.Click
        Dim rowHandle As Integer = mdGrid.GetClickRowHandle(gvLists, e)
        If rowHandle < 0 Then Exit Sub '히더 클릭
        Dim fldName As String = mdGrid.GetClickColumnFldName(gvLists, e)
        If fldName = "" Then Exit Sub
        ' Clicking the row that is already ticked is ignored, so the tick cannot be removed by a
        ' second click on it.
        If rowHandle = m_SelRow Then Exit Sub

        '실제 로우핸들 설정
        Dim datarow As DataRow = gvLists.GetDataRow(rowHandle)
        If datarow Is Nothing Then Exit Sub

        If fldName = "isselect" Then
            ' Toggles with (v + 1) Mod 2: 0 becomes 1 and 1 becomes 0.
            datarow("isselect") = (datarow("isselect") + 1) Mod 2
            '2.값이 1개만 선택가능하므로 재설정
            If datarow("isselect") = 1 Then
                setSelectData(datarow)
            End If
            gvLists.UpdateCurrentRow()
            '이전 행을 0으로 만든다.
            If m_SelRow >= 0 Then
                ' Unticks the previously ticked row, so at most one row carries isselect = 1.
                datarow = gvLists.GetDataRow(m_SelRow)
                datarow("isselect") = 0
                gvLists.UpdateCurrentRow()
            End If
            m_SelRow = rowHandle
        End If

    End Sub
    ''' <summary>
    ''' IsEvent defaults to True, so callers must pass False to update the properties silently.
    ''' </summary>
    Private Sub setSelectData(ByVal row As DataRow, Optional ByVal IsEvent As Boolean = True)
        If row Is Nothing Then Exit Sub
        _ucSelSignName = row("certname")
        _ucSelSignpublish = row("certpublish")
        _ucSelSignType = row("certtype")
        _ucSelSignValid = row("certvalid")
        _ucSelSignPath = row("certpath")
        If IsEvent Then
            RaiseEvent ucCertChanged()
        End If
    End Sub

    'DATA table을 생성
    Private Function CreateDataTable() As Boolean
        Dim dt As New DataTable("signlists")
        ' cols(5) declares six elements, indices 0 to 5, one per column below.
        Dim cols(5) As DataColumn

        dt = New DataTable("signlists")
        dt.BeginInit()
        Try
            ' The column order matters because DisplayData fills the first row by index 0 to 5.
            cols(0) = mdGrid.NewDataColumn("isselect", "선택", "System.Int32")
            cols(1) = mdGrid.NewDataColumn("certname", "인증서 이름", "System.String")
            cols(2) = mdGrid.NewDataColumn("certpublish", "발급기관", "System.String")
            cols(3) = mdGrid.NewDataColumn("certvalid", "만료일자", "System.String")
            cols(4) = mdGrid.NewDataColumn("certtype", "구분", "System.String")
            cols(5) = mdGrid.NewDataColumn("certpath", "경로", "System.String")
            dt.Columns.AddRange(cols)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "인증서 테이블 생성")
            dt.EndInit()
            Return False
        End Try
        dt.EndInit()
        ' PopulateColumns creates the grid columns from the table; setColumnHeader then finds them
        ' by field name.
        gcLists.DataSource = dt '그리드 소스에 설정
        gvLists.PopulateColumns()
        Return True
    End Function

    '인증서 정보를 화면에 출력한다.(행단위)
    Private Function DisplayData(ByVal strLists As String) As Boolean
        Dim strArr() As String
        Dim resArr() As String
        Dim dt As DataTable
        Dim r As DataRow
        dt = gcLists.DataSource

        Dim isSuccess As Boolean = False
        Try
            ' A trailing CRLF leaves an empty last element, which yields one field and is skipped
            ' by the length check below.
            strArr = Split(strLists, vbCrLf) '행단위로 분리
            ' This row is always index 0 and has blank fields, so choosing it leaves empty strings
            ' in every ucSel* property.
            r = dt.NewRow
            r(0) = 0
            r(1) = "인증서 선택 안함(다른장치)"
            r(2) = ""
            r(3) = ""
            r(4) = ""
            r(5) = ""
            dt.Rows.Add(r)
            For i As Integer = 0 To strArr.Length - 1
                resArr = Split(strArr(i), vbTab)  '탭단위로 분리
                If resArr.Length < 5 Then Continue For '정보가 잘못된것은 무시한다.
                '만료일이 오늘보다 크면 보여준다.
                If Format(CDate2(resArr(2)), "yyyy-MM-dd") < Format(Now(), "yyyy-MM-dd") Then Continue For

                r = dt.NewRow
                '이전에 사용한 인증서인지를 확인후 설정한다.
                If resArr(0) = _ucSelSignName And resArr(1) = _ucSelSignpublish Then
                    r("isselect") = 1
                Else
                    r("isselect") = 0
                End If

                r("certname") = resArr(0)
                r("certpublish") = resArr(1)
                r("certvalid") = resArr(2)
                r("certtype") = resArr(3)
                r("certpath") = resArr(4)
                dt.Rows.Add(r)
            Next

            isSuccess = True
        Catch ex As Exception
            ' An unparseable expiry makes CDate2 throw, so the remaining lines are skipped while
            ' the rows already added stay, and the method returns False.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "인증서 표시")
        End Try
        strArr = Nothing '메모리를 공간을 사용완료 후 즉시 해제
        resArr = Nothing
        Return isSuccess
    End Function
    '칼럼을 설정한다.
    Private Function setColumnHeader() As Boolean


        ' riSelect is the editor assigned to the tick column.
        With gvLists.Columns("isselect")
            .MinWidth = 60
            .MaxWidth = 70
            .ColumnEdit = riSelect
        End With

        With gvLists.Columns("certpublish")
            .MinWidth = 90
            .MaxWidth = 100
        End With
        With gvLists.Columns("certvalid")
            .MinWidth = 90
            .MaxWidth = 100
        End With
        With gvLists.Columns("certtype")
            .MinWidth = 90
            .MaxWidth = 100
        End With
        ' The path column is hidden but is still read into _ucSelSignPath by setSelectData.
        gvLists.Columns("certpath").Visible = False

        Return True
    End Function

    '포커스 로우의 디폴트 값을 설정한다.
    Private Sub setFocusedRowHandle()
        ' A negative result is treated as "no ticked row".
        Dim selRow As Integer = FindRowNumberByIDX(Me.gcLists.DataSource, "isselect", 1)
        If selRow >= 0 Then
            gvLists.FocusedRowHandle = selRow
            gvLists.IsRowSelected(selRow)
        ElseIf gvLists.RowCount = 1 Then
            gvLists.FocusedRowHandle = 0
            gvLists.IsRowSelected(0)
            Dim dr As DataRow = gvLists.GetDataRow(0)
            dr("isselect") = 1
            gvLists.UpdateCurrentRow()
            selRow = 0
        End If
        m_SelRow = selRow
    End Sub

    '날짜 문자열을 날짜로 변환한다.
    Private Function CDate2(ByVal strInput As String) As DateTime
        ' Chooses the parsing rule by string length.
        Select Case Len(strInput)
            Case 8
                'YY.MM.DD
                If InStr(1, strInput, ".") + InStr(1, strInput, "-") + InStr(1, strInput, "/") > 0 Then
                    ' The two-digit year is taken from the string and expanded by DateSerial's
                    ' two-digit year rules.
                    If Val(Month(Now)) >= Val(Mid(strInput, 4, 2)) Then
                        ' For YY.MM.DD-style input, characters 1–2 give the year, 4–5 the month
                        ' and 7–8 the day.
                        Return DateSerial(Val(Strings.Left(strInput, 2)), Val(Mid(strInput, 4, 2)), Val(Strings.Right(strInput, 2)))
                    Else
                        Return DateSerial(Val(Strings.Left(strInput, 2)), Val(Mid(strInput, 4, 2)), Val(Strings.Right(strInput, 2)))
                    End If
                Else 'yyyymmdd
                    ' Eight characters with no separator are read as yyyymmdd: the first four are
                    ' the year, 5–6 the month and the last two the day, with the strings converted
                    ' implicitly to numbers.
                    Return DateSerial(Strings.Left(strInput, 4), Mid(strInput, 5, 2), Strings.Right(strInput, 2))
                End If
            Case 10
                ' Dots and spaces become slashes, then CDate parses the result using the current
                ' culture.
                Return CDate(Replace(Replace(strInput, ".", "/"), " ", "/"))
            Case 9
                Return CDate(strInput)
            Case Else
                ' Other lengths go straight to CDate, which throws for text it cannot parse.
                Return CDate(strInput)
        End Select


    End Function


End Class
