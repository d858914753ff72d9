' Shows a list of sub-IDs fetched from a remote service, lets the user flip each one's permit flag
' in a grid, and sends the choices back. Load sets the images and binds an empty four-column
' DataTable to the grid, then starts a timer. The timer tick calls RoadUserInfo, and DisplayData
' turns its reply into rows. Save posts five userid/permit pairs through SubIDInfo and closes the
' dialog on success. dlgMFile must be set before the form loads, because every step reads image
' paths, IDs or the password from it.
Imports System.Runtime.InteropServices

Public Class dlgSubID
    Private _dlgMFile As cMBFile

    Private Const HWND_TOP As Integer = 0
    Private Const HWND_TOPMOST As Integer = -1
    Private Const HWND_NOTOPMOST As Integer = -2
    Private Const SWP_NOSIZE As Integer = 1
    Private Const SWP_NOMOVE As Integer = 2
    Private Const SWP_NOACTIVATE As Integer = 16
    Private Const SWP_SHOWWINDOW As Integer = 64
    Private Const WM_NCLBUTTONDOWN As Integer = 161
    Private Const HT_CAPTION As Integer = 2

    Private Declare Function SetWindowPos Lib "user32" (ByVal hwnd As Long, ByVal hWndInsertAfter As Long, ByVal x As Long, ByVal y As Long, ByVal cx As Long, ByVal cy As Long, ByVal wFlags As Long) As Long

    <DllImport("user32.dll", EntryPoint:="SendMessage")> _
    Private Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    <DllImport("user32.dll", EntryPoint:="ReleaseCapture")> _
    Private Shared Function ReleaseCapture() As Boolean
    End Function

    Property dlgMFile() As cMBFile
        Get
            Return _dlgMFile
        End Get
        Set(ByVal value As cMBFile)
            _dlgMFile = value
        End Set
    End Property

    Private Sub dlgMember_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormImage()
        CreateDataTable()
        ' The fetch runs on the first timer tick rather than here, so Load returns before the
        ' request starts.
        tmrStart.Enabled = True
    End Sub

    Private Sub tmrStart_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrStart.Tick
        tmrStart.Enabled = False
        pnProg.Visible = True
        ' The progress panel stays up while the request and parsing run. DisplayData always
        ' returns True, so the panel is then hidden.
        pnProg.Visible = Not DisplayData(RoadUserInfo)
    End Sub

    Private Sub pnBack_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnTitle.MouseDown, Panel1.MouseDown
        '폼을 끌 수 있게 한다
        If e.Button = MouseButtons.Left Then
            ' Releasing capture and then sending WM_NCLBUTTONDOWN with HT_CAPTION makes Windows
            ' treat the press on either panel as a title-bar drag, so the window follows the
            ' mouse.
            ReleaseCapture()
            SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
        End If
    End Sub

    Private Sub gvLists_RowCellClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles gvLists.RowCellClick
        Dim row As System.Data.DataRow
        ' A negative handle has no DataRow behind it, for example a header or group row.
        If e.RowHandle < 0 Then Exit Sub
        If Not e.Column.FieldName = "permit" Then
            Exit Sub
        Else
            row = gvLists.GetDataRow(e.RowHandle)
            ' Here 0 means approved, the same encoding DisplayData uses, so a click flips approved
            ' (0) to not approved (1) and back.
            row("permit") = IIf(row("permit") = 0, 1, 0)
            gvLists.UpdateCurrentRow()
        End If
    End Sub

    Private Sub btCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btCancel.Click
        Me.Close()
    End Sub

    Private Sub btSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSave.Click
        Dim i As Integer
        Dim row As System.Data.DataRow
        Dim strSend As String = ""
        Dim strResult As String
        Dim table As System.Data.DataTable = gcLists.DataSource
        strResult = ""
        AddParams(strSend, "mid", dlgMFile.MBookID)
        AddParams(strSend, "mpass", EncryptPassword(dlgMFile.MBookLoginPWD))
        AddParams(strSend, "servicecode", "brarovan")
        AddParams(strSend, "utype", "modify")
        ' Exactly five pairs are always sent. With two rows, userid1–2 and permit1–2 are filled
        ' and userid3–5 and permit3–5 are empty strings. Rows past the fifth are not sent.
        For i = 0 To 4
            If i <= table.Rows.Count - 1 Then
                row = table.Rows.Item(i)
                AddParams(strSend, "userid" & (i + 1).ToString, row.Item("uid"))
                ' This maps permit 0 back to "Y", the reverse of DisplayData.
                AddParams(strSend, "permit" & (i + 1).ToString, IIf(row.Item("permit") = 0, "Y", "N"))
            Else
                AddParams(strSend, "userid" & (i + 1).ToString, "")
                AddParams(strSend, "permit" & (i + 1).ToString, "")
            End If
        Next
        ' If the call fails, the dialog stays open with Save disabled.
        If Not SubIDInfo(strSend, strResult) Then
            btSave.Enabled = False
            Exit Sub
        Else
            Me.Close()
        End If
    End Sub

    Private Function DisplayData(ByVal strUser As String) As Boolean
        Dim i As Integer
        Dim row As System.Data.DataRow
        Dim strLines() As String
        Dim strLine() As String
        Dim table As System.Data.DataTable = gcLists.DataSource

        ' The loop below starts at index 1, so the first line of the reply is never shown.
        strLines = Split(strUser, vbLf)                                        '데이터 줄단위로 분할

        For i = 1 To strLines.Length - 1                                                    '데이터가 3개 들어있는 줄만 표시
            strLine = Split(strLines(i), vbTab)
            ' Only lines with exactly three tab-separated fields become rows. For example,
            ' "A\tsub01\tY" gives uname A, uid sub01, status 승인 and permit 0. Any value other than
            ' Y gives 미승인 and 1.
            If strLine.Length = 3 Then
                ' The ID is compared with MBookID, while RoadUserInfo sends MBookLoginID.
                If strLine(1) <> dlgMFile.MBookID Then                                          '로그인 아이디가 같은 사람의 목록은 제외
                    row = table.NewRow
                    row.Item("uname") = strLine(0)
                    row.Item("uid") = strLine(1)
                    row.Item("status") = IIf(strLine(2) = "Y", "승인", "미승인")
                    row.Item("permit") = IIf(strLine(2) = "Y", 0, 1)
                    table.Rows.Add(row)
                End If
            End If

        Next
        Return True
    End Function

    ''' <summary>
    ''' Sends a "require" request. Save is enabled only when SubIDInfo succeeds. The function
    ''' returns whatever strResult holds after the call.
    ''' </summary>
    Private Function RoadUserInfo() As String
        Dim strSend As String = ""
        Dim strResult As String = ""

        AddParams(strSend, "mid", dlgMFile.MBookLoginID)
        AddParams(strSend, "mpass", EncryptPassword(dlgMFile.MBookLoginPWD))
        AddParams(strSend, "servicecode", "brarovan")
        AddParams(strSend, "utype", "require")
        If Not SubIDInfo(strSend, strResult) Then
            btSave.Enabled = False
        Else
            btSave.Enabled = True
        End If
        Return strResult
    End Function

    Private Sub CreateDataTable()
        Dim table As System.Data.DataTable = New Data.DataTable("subidlists")
        Dim columns(3) As Data.DataColumn
        ' The table created on the declaration line is replaced here, so the bound table is named
        ' "signlists".
        table = New System.Data.DataTable("signlists")
        table.BeginInit()
        '데이터 칼럼 생성
        Try
            columns(0) = NewDataColumn("uname", "이름", "System.String")            '보조아이디 사용자명
            columns(1) = NewDataColumn("uid", "보조 아이디", "System.String")       '보조아이디
            columns(2) = NewDataColumn("status", "상태", "System.String")           '보조아이디 승인 상태
            columns(3) = NewDataColumn("permit", "확인", "System.Int32")           '보조아이디 승인 상태
            table.Columns.AddRange(columns)
        Catch ex As Exception
            ' If a column fails, the method returns before binding, so the grid has no data
            ' source. DisplayData and Save then work on a Nothing table.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "인증서 테이블 생성")
            table.EndInit()
            Exit Sub
        End Try
        table.EndInit()

        ' The table must be bound before PopulateColumns, which builds the grid columns from it.
        ' setColumnHeader depends on the "permit" column existing.
        gcLists.DataSource = table
        gvLists.PopulateColumns()
        setColumnHeader()
    End Sub

    Private Sub setColumnHeader()
        With gvLists
            Dim column As DevExpress.XtraGrid.Columns.GridColumn
            .BestFitColumns()

            column = .Columns("permit")
            column.MinWidth = 80
            column.MaxWidth = 80
            ' The permit column is fixed at 80 pixels wide and drawn through the imgcmb editor
            ' instead of showing its raw 0 or 1.
            column.ColumnEdit = imgcmb
        End With
    End Sub

    Private Sub SetFormImage()
        Me.Icon = New System.Drawing.Icon(dlgMFile.MBookImagePath & "\service.ico")
        ' Each control's Tag holds its image file name. Buttons append "_up.png" or "_dn.png" to
        ' the Tag.
        pnTitle.BackgroundImage = Image.FromFile(dlgMFile.MBookImagePath & "/title/" & pnTitle.Tag)
        picProg.BackgroundImage = Image.FromFile(dlgMFile.MBookImagePath & "/refresh/" & picProg.Tag)
        btSave.BackgroundImage = Image.FromFile(dlgMFile.MBookImagePath & "/pop/" & btSave.Tag & "_up.png")
        btCancel.BackgroundImage = Image.FromFile(dlgMFile.MBookImagePath & "/pop/" & btCancel.Tag & "_up.png")
    End Sub

    Private Sub bt_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btSave.MouseDown, btCancel.MouseDown
        ' On press the button swaps to its "_dn" image, and on release it swaps back to "_up". The
        ' old image is disposed each time, because Image.FromFile keeps its file and GDI handle
        ' open until disposal.
        Dim oldImage As Image = sender.BackgroundImage
        sender.BackgroundImage = Image.FromFile(dlgMFile.MBookImagePath & "/pop/" & sender.tag & "_dn.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    Private Sub bt_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btSave.MouseUp, btCancel.MouseUp
        Dim oldImage As Image = sender.BackgroundImage
        sender.BackgroundImage = Image.FromFile(dlgMFile.MBookImagePath & "/pop/" & sender.tag & "_up.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    Private Function NewDataColumn(ByVal strFldName As String, ByVal strCaption As String, ByVal strType As String) As Data.DataColumn
        ' strType must be a full type name that Type.GetType can resolve, such as "System.Int32".
        ' A name it cannot resolve yields Nothing, which leaves the column untyped.
        Dim column As New Data.DataColumn(strFldName, System.Type.GetType(strType))
        column.Caption = strCaption
        Return column
    End Function
End Class
