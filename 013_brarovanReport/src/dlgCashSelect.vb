' Shows every account, joined with its type, owner and institution, and lets the user switch each
' account's iscashflow flag by clicking the selection column. On load the display-key lookup is
' prepared, images are set, and the query is bound to the grid, after which account numbers are
' decrypted in place. Each click writes the inverted flag to the database at once and copies it
' into the grid row only when that update succeeds. The query also returns iscashflow a second
' time as olddata, so closing can report through dlgDataChanged whether any flag differs from its
' loaded value.
#Region "Import"
Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.BandedGrid

Imports DevExpress.XtraNavBar
Imports DevExpress.Utils
Imports System.Data
#End Region

Public Class dlgCashSelect
#Region "DialogBox 공용 변수 및 속성"
    ''' <summary>
    ''' Must be assigned before the form loads, since the connection, book ID and image paths all
    ''' come from it.
    ''' </summary>
    Friend Property dlgMFile As sylaVio.cMBFile
    ''' <summary>
    ''' Set only when Close is clicked. A flag toggled twice matches olddata again, so it leaves
    ''' this False.
    ''' </summary>
    Friend Property dlgDataChanged As Boolean = False
#End Region

#Region "FORM Handler"
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' lueDispKey must be filled before DisplayData assigns it as the editor of the dispkey
        ' column.
        Call InitAccountDisplayKey(dlgMFile.MBookCon, lueDispKey)
        Call SetFormImage()
        Call DisplayData()
    End Sub

    Private Sub btClose_Clikc(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btClose.Click
        ' Close leaves the modal form undisposed, so the caller can still read dlgDataChanged.
        dlgDataChanged = isDataChanged()
        Me.Close()
    End Sub

    Private Sub gvLists_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles gvLists.Click
        Dim Ridx As Integer = GetClickRowHandle(gvLists, e)

        ' A negative handle, which the grid uses for group rows and positions outside data rows,
        ' ends the handler.
        If Ridx < 0 Then Exit Sub

        Dim sColName As String = GetClickColumnFldName(gvLists, e)
        ' Only clicks on the selection column do anything. Clicks on any other column are ignored.
        Select Case sColName
            Case "iscashflow"
                Dim rowTarget As DataRow = gvLists.GetDataRow(Ridx)
                If rowTarget Is Nothing Then Exit Sub
                Call Me.ChangeIsReport(rowTarget)
        End Select
    End Sub
#End Region

#Region "내부 사용 함수"
    Private Function isDataChanged() As Boolean
        Dim tb As DataTable = gcLists.DataSource

        Dim r As DataRow
        For i As Integer = 0 To tb.Rows.Count - 1
            r = tb.Rows(i)
            ' Example: a row loaded as True and clicked once holds False against olddata True, so
            ' it returns True.
            If r("iscashflow") <> r("olddata") Then Return True
        Next
        Return False
    End Function

    Private Function ChangeIsReport(ByRef row As DataRow) As Boolean
        ' The new value is the opposite of the current one, concatenated as text. A row with True
        ' and index 12 gives "UPDATE account SET iscashflow=False WHERE accountidx=12".
        Dim sQuery As String = "UPDATE account SET iscashflow=" & IIf(row("iscashflow"), False, True) & " WHERE accountidx=" & row("accountidx").ToString
        If ExecuteNonQuery(dlgMFile.MBookCon, sQuery, "현금장부 선택") Then
            ' The row changes only after a successful update, which keeps grid and database in
            ' step. The function returns True either way.
            row("iscashflow") = IIf(row("iscashflow"), False, True)
            gvLists.UpdateCurrentRow()
        End If
        Return True
    End Function

    Private Function DisplayData() As Boolean
        Call mdGrid.GridControlClear(gcLists)
        Dim SQuery As String = ""
        Dim tb As New DataTable("main")

        ' Favorites get the key '000' and sort first. Other accounts get accountpart zero-padded
        ' to two digits followed by accounttype, so part 3 with type 1 gives "031".
        SQuery &= "SELECT IIf(ai.isfavorite,'000',(Right('0' & ati.accountpart,2)) & ati.accounttype) AS dispkey,ati.accountbiztype,ati.accounttype,ati.accountpartname"
        SQuery &= ",ati.accounttypename,org.organname,ai.accountidx,ai.accountname,ai.accountnumber,own.ownername,IIF(own.ownertype=1,'개인용','사업자용') AS [ownertype]"
        SQuery &= ",ai.iscashflow,ai.iscashflow AS olddata" & vbCrLf
        SQuery &= "FROM ((account AS ai LEFT JOIN accounttype AS ati ON ai.accounttypeidx = ati.accounttypeidx) LEFT JOIN ownerinfo AS own ON ai.owneridx = own.owneridx)"
        SQuery &= " LEFT JOIN organinfo AS org ON ai.organidx = org.organidx" & vbCrLf
        SQuery &= "ORDER BY IIf(ai.isfavorite,'000',(Right('0' & ati.accountpart,2)) & ati.accounttype),ati.accountbiztype,org.organname,ai.accountname;"

        Dim lReturn As Integer = GridDataBound(dlgMFile.MBookCon, tb, SQuery)
        ' On failure the grid stays cleared and no columns are set up.
        If lReturn < 0 Then
            Return False
        Else
            gcLists.DataSource = tb
            ' Columns are generated from the query's fields, so the names used in setColumnHeader
            ' must match the SELECT aliases.
            gvLists.PopulateColumns()
            Call setColumnHeader()

            Return FieldValueRenewal()
        End If
    End Function

    Private Function setColumnHeader() As Boolean
        With gvLists
            .Columns("dispkey").ColumnEdit = lueDispKey
            .Columns("dispkey").Caption = "장부구분"
            .Columns("dispkey").Visible = False
            ' The rows are grouped and sorted by the raw key value, while the lookup editor shows
            ' the caption for each group.
            .Columns("dispkey").GroupIndex = 0
            .Columns("dispkey").SortIndex = 0
            .Columns("dispkey").SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
            .Columns("dispkey").SortMode = DevExpress.XtraGrid.ColumnSortMode.Value

            .Columns("accounttype").Visible = False
            .Columns("accountpartname").Visible = False
            .Columns("accounttypename").Visible = False
            .Columns("accountbiztype").Visible = False
            .Columns("accountidx").Visible = False
            .Columns("olddata").Visible = False

            Call setColumnDisplay(.Columns("organname"), "금융기관", 50, 80, Nothing, False, DevExpress.Data.SummaryItemType.None, "", False)
            Call setColumnDisplay(.Columns("accountname"), "장부이름", 0, 0, Nothing, False, DevExpress.Data.SummaryItemType.None, "", False)
            Call setColumnDisplay(.Columns("accountnumber"), "계좌번호", 100, 120, Nothing, False, DevExpress.Data.SummaryItemType.None, "", False)
            Call setColumnDisplay(.Columns("ownername"), "소유자", 50, 80, Nothing, False, DevExpress.Data.SummaryItemType.None, "", False)

            Call setColumnDisplay(.Columns("ownertype"), "구분", 50, 70, Nothing, True, DevExpress.Data.SummaryItemType.Custom, "{0}", False)
            Call setColumnDisplay(.Columns("iscashflow"), "선택", 50, 50, riSelect, False, DevExpress.Data.SummaryItemType.None, "", False)
        End With
        Return True
    End Function

    Private Function FieldValueRenewal() As Boolean
        Dim tb As DataTable = gcLists.DataSource

        Dim r As DataRow
        For i As Integer = 0 To tb.Rows.Count - 1
            r = tb.Rows(i)

            ' Only accountnumber is rewritten, so the iscashflow and olddata comparison is
            ' unaffected.
            r("accountnumber") = getDecryptData(dlgMFile.MBookID, r("accountnumber"))
        Next

        Return True
    End Function
#End Region


#Region " Windows Form 디자이너에서 생성한 코드 "

    Private Sub SetFormImage()
        Me.Icon = New System.Drawing.Icon(dlgMFile.MBookAppPath & "\images\service.ico")

        ' The button's Tag names a pair of images, _up and _dn, under images\pop.
        btClose.Appearance.Image = System.Drawing.Image.FromFile(dlgMFile.MBookAppPath & "\images\pop\" & btClose.Tag & "_up.png")
    End Sub

    Private Sub bt_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btClose.MouseDown
        ' The new image is loaded before the old one is disposed, so the button never holds a
        ' disposed image while it is swapped.
        Dim oldImage As System.Drawing.Image = sender.Appearance.Image
        sender.Appearance.Image = System.Drawing.Image.FromFile(dlgMFile.MBookAppPath & "\images\pop\" & sender.tag & "_dn.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    Private Sub bt_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btClose.MouseUp
        Dim oldImage As System.Drawing.Image = sender.Appearance.Image
        sender.Appearance.Image = System.Drawing.Image.FromFile(dlgMFile.MBookAppPath & "\images\pop\" & sender.tag & "_up.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub
#End Region
End Class
