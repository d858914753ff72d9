' A user control for picking one account from a grid lookup whose rows come from a per-user query
' joining account, organinfo, ownerinfo and accounttype. LoadAccountLists needs ucCon and ucUID
' set first. It fills the account-type lookup, then loads the account rows and decrypts them, then
' binds them and arranges the columns. Choosing a row refreshes both labels and raises
' AccountListChanged. Callers then read the selection back through ucSelectIDX and
' ucReadSelectRowValue.
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Repository
Imports sylaVio

Imports ADODB
Imports System.Windows.Forms
Imports System.Data

Public Class ucAccountSelect

    ''' <summary>
    ''' Carries the selected row's aiidx as text and its aidisplayterm parsed with Val.
    ''' </summary>
    Public Event AccountListChanged(ByVal iAccountIDX As String, ByVal iDisplayIDX As Integer)
    Public Property ucCon As ADODB.Connection
    Public Property ucUID As String = ""

#Region "Read AccountInfomation"

    ''' <summary>
    ''' Returns the raw field object of the selected row, or "" when no row is selected; an unknown
    ''' column name makes DataRow.Item throw.
    ''' </summary>
    Public Function ucReadSelectRowValue(strFld As String)
        Return ExtractFieldValue(strFld)
    End Function


    Public Property ucSelectIDX As String
        Get
            Return ExtractFieldValue("aiidx").ToString
        End Get
        Set(value As String)
            ' A non-empty value selects the row whose aiidx matches. An empty value focuses the
            ' first row and selects its aiidx, or clears the edit when the grid has no rows.
            If value <> "" Then
                glueAccount.EditValue = value
            Else
                If glueAccountView.RowCount > 0 Then
                    glueAccountView.FocusedRowHandle = 0
                    glueAccount.EditValue = glueAccountView.GetFocusedRowCellValue("aiidx")
                Else
                    glueAccount.EditValue = ""
                End If

            End If
        End Set
    End Property

    ''' <summary>
    ''' Changes only the focused row of the bound DataTable and commits it to the view. Returns
    ''' False when no row is focused.
    ''' </summary>
    Public Function SetNewDisplayTerm(iTermIDX As Integer) As Boolean
        Dim dr As DataRow = glueAccountView.GetFocusedDataRow
        If dr Is Nothing Then
            Return False
        End If
        dr.Item("aidisplayterm") = iTermIDX
        glueAccountView.UpdateCurrentRow()
        Return True
    End Function

    Public Function LoadAccountLists() As Boolean
        Return InitAccountLists(ucCon, glueAccount, riLueAccountType, ucUID)
    End Function

    Private Sub lblAccountName_Click(sender As Object, e As System.EventArgs) Handles lblAccountName.Click
        glueAccount.ShowPopup()
    End Sub

#End Region

    Private Sub glueAccount_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles glueAccount.EditValueChanged
        ' Labels stay unchanged and no event is raised until both a connection and a user ID are
        ' set.
        If ucCon Is Nothing Then Exit Sub
        If ucUID <> "" Then
            lblAccountPart.Text = Trim("" & ExtractFieldValue("attypename").ToString)
            ' For example, a row with name A, institution B, number C and owner D shows "A / B / C
            ' / D".
            lblAccountName.Text = ExtractFieldValue("ainame").ToString & " / " & ExtractFieldValue("oiname").ToString & " / " & ExtractFieldValue("ainumber").ToString & " / " & ExtractFieldValue("owname").ToString
            RaiseEvent AccountListChanged(ExtractFieldValue("aiidx").ToString, CInt(Val(ExtractFieldValue("aidisplayterm"))))
        End If
    End Sub

#Region "Private - Datasource Binding&FieldValue Renewal"

    ''' <summary>
    ''' The selected row comes back as a DataRowView because the lookup's DataSource is a DataTable.
    ''' </summary>
    Private Function ExtractFieldValue(strFieldName As String)
        Dim drv As DataRowView = glueAccount.GetSelectedDataRow
        If drv Is Nothing Then Return ""
        Dim dr As DataRow = drv.Row
        If dr Is Nothing Then Return ""
        Return dr.Item(strFieldName)
    End Function

#End Region


#Region "Account Lists"

    Friend Function InitAccountLists(ByRef pCon As ADODB.Connection, ByRef glueAcc As DevExpress.XtraEditors.GridLookUpEdit, ByRef riLue As RepositoryItemLookUpEdit, strUID As String) As Boolean

        ' Runs first so riLue already holds the type table when setAccountHeader assigns it to the
        ' attype column.
        Call InitAccountDisplayKey(pCon, riLue)


        Dim tbl As New DataTable("account")
        Dim strSQL As String
        ' Doubling single quotes lets the user ID sit inside the SQL string literals below.
        Dim strSafeUID As String = Replace(strUID, "'", "''")

        ' account, organinfo and ownerinfo are each filtered by uid before joining, while
        ' accounttype is shared by all users. The nested parentheses chain the three LEFT JOINs
        ' left to right.
        strSQL = "SELECT acc.aiidx,att.atidx,att.attype,att.attypename,att.atpart,att.atpartname,org.oiname,own.owidx,own.owtype,own.owname,own.owsid,acc.ainame,acc.ainumber,acc.airefreshmethod,acc.airefreshdate,acc.aidisplayterm" & vbCrLf &
                    "FROM (((SELECT * FROM account WHERE uid='" & strSafeUID & "') AS acc " &
                    "LEFT JOIN (SELECT * FROM organinfo WHERE uid='" & strSafeUID & "') AS org " &
                    "ON acc.oiidx=org.oiidx" & vbCrLf
        strSQL = strSQL & " ) LEFT JOIN (SELECT * FROM ownerinfo WHERE uid='" & strSafeUID & "') AS own " &
                    "ON acc.owidx=own.owidx"
        strSQL = strSQL & ") LEFT JOIN accounttype AS att ON acc.atidx=att.atidx" & vbCrLf
        strSQL = strSQL & "ORDER BY att.attype,org.oiname,att.atpart,acc.ainame"

        Call GridDataBound(pCon, tbl, strSQL)
        ' A query that fails to open leaves the table without columns.
        If tbl.Columns.Count = 0 Then Return False
        ' Decrypting before binding means the grid shows plain account numbers rather than stored
        ' values.
        Call FieldValueRenewal(strUID, tbl)

        glueAcc.Properties.DataSource = tbl
        glueAcc.Properties.DisplayMember = "ainame"
        glueAcc.Properties.ValueMember = "aiidx"

        ' Builds the columns from the table so setAccountHeader can address them by field name.
        glueAccountView.PopulateColumns()

        Return setAccountHeader(glueAcc, riLue)

    End Function

    Private Function setAccountHeader(ByRef glueAcc As DevExpress.XtraEditors.GridLookUpEdit, ByRef riLue As RepositoryItemLookUpEdit) As Boolean
        ' Grouping by attype with riLue as its editor and value sort lets group headers show
        ' attypename while ordering by the type code.
        With glueAccountView.Columns("attype")
            .ColumnEdit = riLue
            .Caption = "장부종류"
            .GroupIndex = 0
            .SortMode = DevExpress.XtraGrid.ColumnSortMode.Value
            .SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
            .Visible = False
        End With

        glueAccountView.Columns("aiidx").Visible = False
        glueAccountView.Columns("atidx").Visible = False
        glueAccountView.Columns("atidx").Visible = False
        glueAccountView.Columns("attypename").Visible = False
        glueAccountView.Columns("atpart").Visible = False
        glueAccountView.Columns("owidx").Visible = False
        glueAccountView.Columns("owtype").Visible = False
        glueAccountView.Columns("owsid").Visible = False
        glueAccountView.Columns("owtype").Visible = False
        glueAccountView.Columns("airefreshmethod").Visible = False
        glueAccountView.Columns("airefreshdate").Visible = False
        glueAccountView.Columns("aidisplayterm").Visible = False
        glueAccountView.Columns("atpartname").Caption = "장부구분"
        glueAccountView.Columns("ainame").Caption = "장부이름"


        Call mdGrid.ColumnSize(glueAccountView.Columns("ainumber"), "계좌번호", 100, 100, False)
        Call mdGrid.ColumnSize(glueAccountView.Columns("oiname"), "금융기관", 80, 80, False)
        Call mdGrid.ColumnSize(glueAccountView.Columns("owname"), "소유자", 60, 60, False)

        Return True
    End Function

    Friend Function InitAccountDisplayKey(ByRef con As ADODB.Connection, ByRef lue As RepositoryItemLookUpEdit) As Boolean
        Dim strSQL As String = "SELECT attype,attypename FROM accounttype ORDER By atidx ASC"
        Dim tbl As New DataTable("disp")

        ' A negative result from GridDataBound, or a table without columns, counts as a failed
        ' load.
        If Not GridDataBound(con, tbl, strSQL) > -1 OrElse tbl.Columns.Count = 0 Then
            Return False
        End If
        lue.DataSource = tbl
        lue.PopulateColumns()
        ' Indexes 0 and 1 follow the SELECT order: attype, then attypename.
        lue.Columns(0).Caption = "장부종류"
        lue.Columns(1).Caption = "명칭"
        lue.ValueMember = "attype"
        lue.DisplayMember = "attypename"
        Return True
    End Function

    Private Function FieldValueRenewal(strID As String, ByRef tbl As DataTable) As Boolean
        Dim i As Integer = 0
        For i = 0 To tbl.Rows.Count - 1
            Dim dr As DataRow = tbl.Rows(i)
            ' Concatenating with "" turns a null ainumber into an empty string before decryption.
            ' Each value is overwritten in place, keyed by the user ID.
            dr("ainumber") = getDecryptData(strID, "" & dr("ainumber"))
        Next

        Return True
    End Function

#End Region

End Class
