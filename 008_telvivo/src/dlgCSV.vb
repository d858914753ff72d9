' Moves automatic account-classification keyword rules between the autokeyword table and
' comma-separated files. On export, SaveFile asks for a target file, LoadDB fills the grid from
' the table, and the grid view is written out as CSV. On import, ImportFile picks a file and
' DisplayCSVFile shows its fields in the grid as columns named by position. The Save button then
' runs SaveKeyWord, which checks the column count, passes the table to SaveData for row-by-row
' insertion and runs the ID migration. The grid's DataSource is the state shared between
' displaying and saving, and dlgMFile must be set before the form loads because loading and every
' database step read it.
Imports DevExpress.XtraGrid.Columns

Friend Class dlgCSV

#Region "Public Variables"

    ''' <summary>
    ''' Supplies the database connection, book ID, export folder, application path and the key
    ''' counter used to build new rule IDs.
    ''' </summary>
    Friend Property dlgMFile As sylaVio.cMBFile
    ''' <summary>
    ''' Set from the Save button's result, so after the dialog closes the caller can read whether
    ''' any rule was stored.
    ''' </summary>
    Friend Property dlgIsDataChanged As Boolean = False

#End Region

#Region "Public Method"

    ''' <summary>
    ''' 파일 저장
    ''' </summary>
    ''' <returns>실패시 False</returns>
    ''' <remarks></remarks>
    Friend Function SaveFile() As Boolean

        ' The suggested file name is the title plus "_" and today's date in yyyy-MM-dd form; an
        ' empty return means the user cancelled.
        Dim strFileName As String = ShowSaveFileDialog("계정과목 자동분류", False)
        If strFileName = "" Then
            MsgBox("계정과목 자동분류 저장을 취소하였습니다.", MsgBoxStyle.Information, "boounge")
            Return False
        End If

        ' The grid is rebuilt from the database before export, so whatever it showed before, such
        ' as an imported file, is replaced by the stored rules.
        If LoadDB() = False Then
            Return False
        End If

        '파일 저장
        Try
            ' The grid view is written with a comma separator, so the file's layout follows the
            ' columns LoadDB just built.
            gvLists.ExportToText(strFileName, New DevExpress.XtraPrinting.TextExportOptions(","))
        Catch ex As Exception
            MsgBox("계정과목 자동분류 파일을 내보내지 못했습니다." & vbCrLf & ex.Message, MsgBoxStyle.Critical, "boounge")
            Return False
        Finally
        End Try

        MsgBox("[" & strFileName & "]" & vbCrLf & "파일을 저장했습니다.", MsgBoxStyle.Information, "boounge")
        Return True

    End Function

    ''' <summary>
    ''' 파일 가져오기
    ''' </summary>
    ''' <returns>실패시 False</returns>
    ''' <remarks></remarks>
    Friend Function ImportFile() As Boolean

        Dim strFileName As String = ShowOpenFileDialog()
        If strFileName = "" Then
            MsgBox("계정과목 자동분류 파일 가져오기를 취소하였습니다.", MsgBoxStyle.Information, "boounge")
            Return False
        End If

        ' Only shows the file's contents; nothing reaches the database until the Save button is
        ' pressed.
        Return DisplayCSVFile(strFileName)

    End Function

#End Region

#Region "Form Method"

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormImage()

        ' The count is taken when the form loads, so it reflects the rows already in the grid at
        ' that moment.
        lblProg.Text = "[" & gvLists.RowCount & "] 개의 계정과목 자동분류 데이터를 가져옵니다."

        btSave.Enabled = True
    End Sub

    Private Sub btSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btSave.Click

        ' SaveKeyWord returns True only when at least one row was inserted.
        dlgIsDataChanged = SaveKeyWord()

        ' After a failed save the button stays enabled so the user can try again; after a success
        ' it is disabled.
        btSave.Enabled = Not dlgIsDataChanged

    End Sub

    Private Sub btClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btClose.Click
        ' Closing a modal dialog does not dispose it, so the caller can still read dlgIsDataChanged.
        Me.Close()
    End Sub

    ''' <summary>
    ''' DB에서 계정과목 자동분류 데이터 불러오기
    ''' </summary>
    ''' <returns>실패시 False</returns>
    ''' <remarks></remarks>
    Private Function LoadDB() As Boolean

        Dim tblKeyWord As New DataTable("keyword")
        Dim strSQL As String

        Try
            ' Booleans are turned into 1/0 and each column gets a caption alias, giving the
            ' seven-column order that SaveData reads back by position: keyword, condition, place
            ' flag, memo flag, account name, place, memo.
            strSQL = "SELECT akwkeyword AS 키워드,akwconditionidx AS 찾을조건,IIF(akwisplace,1,0) AS [찾을곳(거래처)],IIF(akwisitem,1,0) AS [찾을곳(메모)],"
            strSQL = strSQL & "akwlowername AS 계정과목,akwuseplace AS 거래처지정,akwmemo AS 메모지정"
            strSQL = strSQL & " FROM autokeyword"
            mdGrid.GridDataBound(dlgMFile.MBookCon, tblKeyWord, strSQL)

            '컬럼헤더 설정
            gvLists.Columns.Clear()
            ' Clearing the old DataSource and columns before rebinding makes PopulateColumns build
            ' columns from this table instead of keeping an imported file's positional columns.
            Me.gcLists.DataSource = Nothing
            Me.gcLists.DataSource = tblKeyWord
            gvLists.PopulateColumns()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "boounge")
            Return False
        End Try
        ' The overall result is whatever the header step returns.
        Return SetColumnHeader_Export


    End Function

    ''' <summary>
    ''' 그리드 컬럼헤더 텍스트 및 디스플레이 설정
    ''' </summary>
    ''' <returns>실패시 False</returns>
    ''' <remarks></remarks>
    Private Function SetColumnHeader_Export() As Boolean

        Try

        Catch ex As Exception
            MsgBox("컬럼헤더 Export" & vbCrLf & ex.Message, MsgBoxStyle.Critical, "boounge")
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' 파일 저장 창
    ''' </summary>
    ''' <param name="strFileName">파일명</param>
    ''' <returns>취소시 ""</returns>
    ''' <remarks></remarks>
    Private Function ShowSaveFileDialog(ByVal strFileName As String, ByVal IsExcel As Boolean) As String

        If IsExcel = True Then

            '최초 폴더 설정, 이후에는 지정된 폴더가 대화상자에 표시됨.
            If dlgSave.InitialDirectory = "" Then
                dlgSave.InitialDirectory = dlgMFile.MBookMyXLSPath
            End If
            dlgSave.Filter = "CSV 파일(쉼표구분)|*.csv"
            dlgSave.FileName = strFileName & "_" & Format(Now(), "yyyy-MM-dd")
        Else

            '최초 폴더 설정, 이후에는 지정된 폴더가 대화상자에 표시됨.
            If dlgSave.InitialDirectory = "" Then
                dlgSave.InitialDirectory = dlgMFile.MBookMyXLSPath
            End If
            dlgSave.Filter = "CSV 파일(쉼표구분)|*.csv"
            dlgSave.FileName = strFileName & "_" & Format(Now(), "yyyy-MM-dd")
        End If


        ' Any result other than OK or Yes counts as a cancel and yields an empty string, which the
        ' callers test for.
        Select Case dlgSave.ShowDialog()
            Case DialogResult.OK, DialogResult.Yes
                Return dlgSave.FileName

            Case DialogResult.Cancel, DialogResult.Retry, DialogResult.Ignore
                Return ""

            Case Else
                Return ""

        End Select

    End Function

    ''' <summary>
    ''' 파일 오픈 창
    ''' </summary>
    ''' <returns>취소시 ""</returns>
    ''' <remarks></remarks>
    Private Function ShowOpenFileDialog() As String

        Select Case dlgOpen.ShowDialog()

            Case DialogResult.OK, DialogResult.Yes
                Return dlgOpen.FileName

            Case DialogResult.Cancel, DialogResult.Retry, DialogResult.Ignore
                Return ""

            Case Else
                Return ""

        End Select

    End Function

    ''' <summary>
    ''' 파일 내용을 화면에 표시
    ''' </summary>
    ''' <param name="strFileName">파일명</param>
    ''' <returns>실패시 False</returns>
    ''' <remarks></remarks>
    Private Function DisplayCSVFile(ByVal strFileName As String) As Boolean

        ' lines ends up holding the last record read. It is used both to detect an empty file and
        ' to size the table's columns.
        Dim csv As FileIO.TextFieldParser = Nothing
        Dim lines() As String = Nothing ' nothing 초기값 설정
        Dim arList As ArrayList

        Try
            ' Encoding.Default reads the file in the system's ANSI code page, not as UTF-8.
            csv = New FileIO.TextFieldParser(strFileName, System.Text.Encoding.Default)

            '라인을 설정한다.
            csv.TextFieldType = FileIO.FieldType.Delimited
            csv.SetDelimiters(",")

            arList = New ArrayList

            ' 라인수만큼 읽고 저장

            While Not csv.EndOfData
                ' ReadFields returns one record split on commas, with quoted fields kept whole by
                ' the delimited parser.
                lines = csv.ReadFields()
                arList.Add(lines)
            End While

            csv.Close()

            ' A file with no records leaves lines as Nothing, and the grid is left as it was.
            If lines Is Nothing Then
                Return False
            End If

            '그리드 초기화
            Me.gcLists.DataSource = Nothing
            gvLists.Columns.Clear()

            '데이터 테이블 구분
            Dim tbl As New Data.DataTable("file")
            ' The column count comes from the last record only. For example, if it has 7 fields,
            ' the table gets columns "0" through "6". An earlier record with more fields makes
            ' row(p) throw, which is caught below, and one with fewer leaves the remaining cells
            ' DBNull.
            Dim column(lines.Count - 1) As DataColumn
            For i As Integer = 0 To lines.Count - 1
                column(i) = New Data.DataColumn(i.ToString)
            Next

            '데이터 테이블에 컬럼 추가
            tbl.BeginInit()
            tbl.Columns.AddRange(column)
            tbl.EndInit()

            Dim row As Data.DataRow
            Dim tmpLines() As String
            ' The file's first line is loaded as data too, including a header row written by
            ' SaveFile. ValidCheckRow drops that row later because a caption such as "찾을조건" fails
            ' the numeric check.
            For d As Integer = 0 To arList.Count - 1
                row = tbl.NewRow
                tmpLines = arList(d)
                For p As Integer = 0 To tmpLines.Count - 1
                    row(p) = tmpLines(p)
                Next
                tbl.Rows.Add(row)
            Next

            '그리드 출력
            '헤더 재설정 및 DS 설정
            Me.gcLists.DataSource = tbl
            column = Nothing
            arList = Nothing

        Catch ex As Exception
            ' The parser is closed on error as well, so the file is released.
            If csv IsNot Nothing Then csv.Close()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "boounge")
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' 파일에서 불러온 데이터를 DB에 등록
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function SaveKeyWord() As Boolean

        ' Expects the DataTable that DisplayCSVFile bound, whose cells are the file's strings.
        Dim tbl As DataTable = gcLists.DataSource

        '파일 유효성 확인 
        If tbl.Columns.Count <> 7 Then
            MsgBox("계정과목 자동분류 파일은 7개의 열(줄)로 구성되어 있어야 합니다." & vbCrLf & _
                   "계정과목 자동분류 파일이 맞는지 확인하세요.", MsgBoxStyle.Information, "boounge")
            Return False
        End If

        '데이터 저장
        If SaveData(tbl) = False Then
            Return False
        End If

        '파일을 등록하고 바로 계정과목 추정이 완료되도록 즉시 업데이트 합니다.
        'ID 마이그레이션을 실행
        Try
            ' The result does not depend on the migration: any exception from it is caught, and
            ' the method still returns True.
            mdDB.Mig_AutoKeyWord(dlgMFile.MBookCon)

        Catch ex As Exception

        End Try

        Return True

    End Function

    ''' <summary>
    ''' DB에 데이터 저장
    ''' </summary>
    ''' <param name="tbl"></param>
    ''' <returns>실패시 False</returns>
    ''' <remarks></remarks>
    Private Function SaveData(ByVal tbl As DataTable) As Boolean

        Dim rs As New ADODB.Recordset
        Dim row As DataRow
        Dim i As Integer
        Dim iItemType As Integer

        '레코드셋 열기
        If mdDB.OpenQueryRecord(dlgMFile.MBookCon, rs, "SELECT * FROM autokeyword") = False Then
            Return False
        End If
        iItemType = 0
        ' lblProg.Tag serves as the count of inserted rows, and the final return value tests it.
        lblProg.Tag = 0

        ' Lets the form repaint before the loop runs.
        Application.DoEvents()

        ' Walking backwards lets rows be removed from tbl without shifting the rows still to
        ' visit. When the loop ends, tbl holds only the rows that were saved.
        For i = tbl.Rows.Count - 1 To 0 Step -1
            row = tbl.Rows(i)

            '업로드가 불가능한 경우(데이터 유효성 확인)
            If ValidCheckRow(row) = False Then
                '행 삭제
                tbl.Rows.Remove(row)
            Else
                If IsKeywordExists(row(0)) = True Then
                    '기존 데이터에 이미 등록된 키워드는 제외
                    tbl.Rows.Remove(row)
                Else
                    ' A result of 0 means the account name matched no class, and the row is
                    ' excluded.
                    iItemType = getItemType(row(4))
                    If iItemType = 0 Then
                        '데이터에 해당하는 계정과목이 존재하지 않으면 제외
                        tbl.Rows.Remove(row)
                    Else

                        rs.AddNew()
                        Try


                            rs.Fields("akwkeyword").Value = "" & row(0)

                            ' An out-of-range condition is stored as 1. For example, "7" becomes
                            ' 1, and its name is then "포함할 때".
                            rs.Fields("akwconditionidx").Value = getConditionIDX(row(1))
                            rs.Fields("akwconditionname").Value = getConditionName(rs.Fields("akwconditionidx").Value)
                            ' Column 3 feeds the memo flag and column 2 the place flag. Any
                            ' non-zero number, such as "2", becomes True.
                            rs.Fields("akwisitem").Value = Not (Val(row(3)) = 0)
                            rs.Fields("akwisplace").Value = Not (Val(row(2)) = 0)
                            rs.Fields("akwislmoney").Value = False
                            rs.Fields("akwisrmoney").Value = False
                            rs.Fields("akwistotal").Value = False
                            '계정과목은 이름으로 저장
                            rs.Fields("akwlowername").Value = "" & row(4)

                            rs.Fields("akwuseplace").Value = "" & row(5)
                            rs.Fields("akwmemo").Value = "" & row(6)
                            rs.Fields("akwallaccount").Value = True
                            rs.Fields("akwitemtype").Value = iItemType
                            ' The rule gets its key, owner and subject as dlgAutoInput gives a new one.
                            dlgMFile.UserKeyAutoItem += 1
                            ' The ID is the book ID, "_" and the incremented counter. For example,
                            ' a counter at 41 becomes 42, giving the book ID followed by "_42".
                            ' The counter is then persisted by UpdateUserKeyData.
                            rs.Fields("akwidx").Value = dlgMFile.MBookID & "_" & dlgMFile.UserKeyAutoItem.ToString
                            rs.Fields("uid").Value = dlgMFile.MBookID
                            rs.Fields("ilidx").Value = getItemIDX(row(4))
                            rs.Update()
                            dlgMFile.UpdateUserKeyData(sylaVio.cMBFile.enumKEYUPDATETYPE.enum_KEY_AUTOKEY)

                            lblProg.Tag += 1
                            lblProg.Text = "[" & lblProg.Tag.ToString & "]" & "개의 자동분류 데이터를 저장했습니다."
                        Catch ex As Exception
                            '저장실패시 해당 행 제외
                            tbl.Rows.Remove(row)
                            ' Discards the pending new record so the recordset is not left in add
                            ' mode for the next row.
                            rs.CancelUpdate()
                        End Try
                    End If
                End If
            End If
        Next

        '하나라도 저장이 되었으면 성공 
        Return (lblProg.Tag > 0)
    End Function

    ''' <summary>
    ''' 찾을 조건 코드값 확인 
    ''' </summary>
    ''' <param name="iVal">찾을조건</param>
    ''' <returns>찾을조건값, 유효하지 않은 조건은 1</returns>
    ''' <remarks></remarks>
    Private Function getConditionIDX(ByVal iVal As Integer) As Integer
        ' Only 0 through 3 are kept as given; for example, 5 or -1 returns 1.
        Select Case iVal
            Case 0, 1, 2, 3
                Return iVal
            Case Else
                Return 1
        End Select
    End Function

    ''' <summary>
    ''' 찾을 조건 이름 반환
    ''' </summary>
    ''' <param name="iVal">찾을 조건값</param>
    ''' <returns>찾을조건이름, 유효하지 않은 조건은 "포함할 때"</returns>
    ''' <remarks></remarks>
    Private Function getConditionName(ByVal iVal As Integer) As String
        ' 1 and any unknown value get the "contains" name, which matches getConditionIDX's default
        ' of 1.
        Select Case iVal
            Case 0
                Return "똑같을 때"
            Case 2
                Return "시작할 때"
            Case 3
                Return "끝날 때"
            Case Else
                Return "포함할 때"
        End Select
    End Function

    ''' <summary>
    '''  행 데이터 유효성 확인
    ''' </summary>
    ''' <param name="row">DataRow</param>
    ''' <returns>유효하면 True, 실패시 False</returns>
    ''' <remarks></remarks>
    Private Function ValidCheckRow(ByVal row As DataRow) As Boolean

        ' Checks run in order: the keyword must be present and non-empty, the condition present,
        ' the keyword a String, and columns 1 to 3 numeric text.
        Dim RetVal As Boolean = True
        '키워드가 없으면 실패 
        If DBNull.Value.Equals(row(0)) Then
            Return False
        End If

        If row(0) = "" Then
            Return False
        End If

        ' Prefixing "" turns DBNull into an empty string, so a missing condition fails here.
        If "" & row(1) = "" Then
            Return False
        End If

        If Not ValidCheckType(row(0), "System.String") Then
            Return False
        End If

        For i As Integer = 1 To 3
            ' Columns 1 to 3 are the condition and the two flags.
            If Not ValidCheckNumber(row(i)) Then
                Return False
            End If
        Next

        Return True

    End Function

    ''' <summary>
    ''' 숫자로 변환했을 때 값이 손실되지 않으면 True
    ''' </summary>
    ''' <param name="value"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ValidCheckNumber(ByVal value As Object) As Boolean
        ' Compares the parsed number's text with the original text. "2" passes, while "02" or
        ' "1.0" fails because Val gives back "2" or "1". "abc" fails because Val gives 0.
        Return Val(value).ToString = value
    End Function

    ''' <summary>
    ''' 입력값의 형식이 Type과 같으면 True
    ''' </summary>
    ''' <param name="value"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ValidCheckType(ByVal value As Object, ByVal strType As String) As Boolean
        ' Type.GetType("System.String") resolves to String, so only string cells pass.
        Return value.GetType.Equals(System.Type.GetType(strType))
    End Function

    ''' <summary>
    ''' 계정이름으로 계정유형 조회
    ''' </summary>
    ''' <param name="strItem">계정과목</param>
    ''' <returns>계정유형, 실패시 "0"</returns>
    ''' <remarks></remarks>
    Private Function getItemType(ByVal strItem As String) As Integer
        Dim strSQL As String
        ' Walks class, upper and lower account tables to get the class type of the account with
        ' this lower name. Apostrophes are doubled so the name stays one SQL literal.
        strSQL = "SELECT ic.classtype FROM (itemclass AS ic LEFT JOIN itemupper AS iu ON ic.classidx=iu.classidx) LEFT JOIN itemlower AS il ON iu.upperidx=il.upperidx" & vbCrLf
        strSQL = strSQL & "WHERE il.lowername='" & Replace(strItem, "'", "''") & "'"

        Return mdDB.FindFieldInteger(dlgMFile.MBookCon, strSQL, "classtype")
    End Function

    ''' <summary>
    ''' 계정이름으로 이 사용자의 계정과목 코드 조회
    ''' </summary>
    Private Function getItemIDX(ByVal strItem As String) As String
        ' Looks up the account code by this book's uid and the account name, passing both as
        ' parameters rather than building them into the SQL text.
        Dim cmd As New ADODB.Command With {.ActiveConnection = dlgMFile.MBookCon, .CommandText = "SELECT ilidx FROM itemlower WHERE uid=? AND ilname=?"}
        cmd.Parameters.Append(cmd.CreateParameter("uid", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, dlgMFile.MBookID))
        cmd.Parameters.Append(cmd.CreateParameter("ilname", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, strItem))
        ' Prefixing "" turns a DBNull code into an empty string.
        Return "" & cmd.Execute().Fields("ilidx").Value
    End Function

    ''' <summary>
    ''' 해당 키워드가 이미 존재하는경우 True 
    ''' </summary>
    ''' <param name="strKeyword">키워드</param>
    ''' <returns>존재하면 True</returns>
    ''' <remarks></remarks>
    Private Function IsKeywordExists(ByVal strKeyword As String) As Boolean
        ' Apostrophes are doubled so a keyword such as O'Neil stays one SQL literal.
        Dim strSQL As String = "SELECT * FROM autokeyword WHERE akwkeyword='" & Replace(strKeyword, "'", "''") & "'"

        Return mdDB.getRecordCount(dlgMFile.MBookCon, strSQL) > 0
    End Function
#End Region

#Region "Set Form Image"

    Private Sub SetFormImage()
        ' Images are loaded from under the application path. Panel1.Tag holds the title image's
        ' file name, and each button's Tag is the base name for its _up and _dn images.
        Me.Icon = New System.Drawing.Icon(dlgMFile.MBookAppPath & "\images\service.ico")
        Panel1.BackgroundImage = System.Drawing.Image.FromFile(dlgMFile.MBookAppPath & "/images/title/" & Panel1.Tag)

        btSave.Appearance.Image = System.Drawing.Image.FromFile(dlgMFile.MBookAppPath & "/images/pop/" & btSave.Tag & "_up.png")
        btClose.Appearance.Image = System.Drawing.Image.FromFile(dlgMFile.MBookAppPath & "/images/pop/" & btClose.Tag & "_up.png")

    End Sub

#End Region

#Region "Set Button Image"
    Private Sub bt_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btSave.MouseDown, btClose.MouseDown
        ' The replaced image is disposed after the swap, which releases the file it was loaded
        ' from.
        Dim oldImage As System.Drawing.Image = sender.Appearance.Image
        sender.Appearance.Image = System.Drawing.Image.FromFile(dlgMFile.MBookAppPath & "/images/pop/" & sender.tag & "_dn.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    Private Sub bt_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btSave.MouseUp, btClose.MouseUp
        ' Restores the _up image on release and disposes the _dn image it replaces.
        Dim oldImage As System.Drawing.Image = sender.Appearance.Image
        sender.Appearance.Image = System.Drawing.Image.FromFile(dlgMFile.MBookAppPath & "/images/pop/" & sender.tag & "_up.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub
#End Region

End Class
