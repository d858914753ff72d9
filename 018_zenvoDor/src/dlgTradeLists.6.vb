' Sets up the grids of the trade-list dialog and supplies small helpers for it. Two column-header
' routines lay out gvTrade, one for each kind of record, and a third lays out gvLists. Each
' routine finds a column by field name, then sets its caption, size, in-cell editor and currency
' style. The other members cover database work against dlgMFile.MBookCon: reading the highest
' trade order number and clearing an account's new and temporary trade rows. Two colour helpers
' pick the text colour for a grid cell from its value.
Imports sylaVio

Imports sylaVio.clsDB

Imports velraTra.scrapInfo
Imports velreZa.scrapMon

Imports DevExpress.XtraEditors.Controls

Partial Public Class dlgTradeLists
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Groups the identity, type codes, names, scraped work sheet and balance of one account, so an
    ''' account's refresh data can be passed around as a single value.
    ''' </summary>
    Public Structure REFRESHINFO
        Public riKey As Integer
        Public riAccountType As Integer
        Public riAccountPart As Integer
        Public riAccountPartName As String
        Public riAccountTypeName As String
        Public riAccountBizType As Integer
        Public riOwnerType As Integer
        Public riAccountName As String
        Public riOrganIDX As String
        Public riOwnerIDX As String
        Public riWorkList As velraTra.ScrapSheet
        Public riBalanceMoney As Double
    End Structure

    ''' <summary>
    ''' The sheet is passed ByRef, so a handler matching this signature can replace the caller's
    ''' ScrapSheet reference.
    ''' </summary>
    Private Delegate Sub CB_ListViewUpdate(ByRef pList As velraTra.ScrapSheet)
    Private Delegate Sub CB_RefreshStart(ByVal idx As Long)

    ''' <summary>
    ''' Always returns True. Every name looked up in Columns must be a field of the source bound to
    ''' gvTrade.
    ''' </summary>
    Private Function SetColumnHeader_610() As Boolean

        Dim col As DevExpress.XtraGrid.Columns.GridColumn

        With gvTrade

            .Columns("mcidx").Visible = False
            .Columns("tblname").Visible = False


            ' Gets the riInput editor and a size like the bank layout does, but stays hidden in
            ' this layout.
            col = .Columns("ischeck")
            With col
                .ColumnEdit = riInput
                ColumnSize(col, "저장", 30, 40, False)
                .Visible = False
            End With

            ColumnSize(.Columns("mcenterdate"), "입고일자", 80, 80, False)
            ColumnSize(.Columns("mcname"), "약품명", 200, 0, False)
            ColumnSize(.Columns("mcsupply"), "공급업체", 120, 120, False)

            ColumnSize(.Columns("mcsupplynumber"), "수량", 50, 50, False)
            ColumnStyleCurrency(.Columns("mcsupplynumber"))
            ColumnSize(.Columns("mcunitprice"), "단가", 50, 50, False)
            ColumnStyleCurrency(.Columns("mcunitprice"))
            ColumnSize(.Columns("mcsupplymoney"), "공급금액", 80, 80, False)
            ColumnStyleCurrency(.Columns("mcsupplymoney"))
            ColumnSize(.Columns("mcexpireddate"), "유효기간", 60, 60, False)

        End With

        SetColumnHeader_610 = True


    End Function

    ''' <summary>
    ''' Differs from the 610 layout in that the ischeck column stays visible, and the deposit and
    ''' withdrawal columns get their own editors. Always returns True.
    ''' </summary>
    Private Function SetColumnHeader_Bank() As Boolean

        Dim col As DevExpress.XtraGrid.Columns.GridColumn

        With gvTrade

            .Columns("tiidx").Visible = False
            .Columns("tiorder").Visible = False
            .Columns("tblname").Visible = False


            col = .Columns("ischeck")
            With col
                .ColumnEdit = riInput
                ColumnSize(col, "저장", 30, 40, False)
            End With

            ColumnSize(.Columns("tidate"), "날짜", 60, 80, False)
            ColumnSize(.Columns("titime"), "시간", 30, 50, False)
            ColumnSize(.Columns("timemo"), "메모", 120, 130, False)

            ' Only the caption changes here, so this column keeps its default size.
            .Columns("tiremark").Caption = "거래처"

            col = .Columns("tilmoney")
            With col
                ColumnSize(col, "입금", 70, 90, False)
                .ColumnEdit = riTxtInput
            End With
            col = .Columns("tirmoney")
            With col
                ColumnSize(col, "출금", 70, 90, False)
                .ColumnEdit = riTxtOut
            End With

        End With

        SetColumnHeader_Bank = True

    End Function

    ''' <summary>
    ''' Passes empty captions to ColumnSize for every column and always returns True.
    ''' </summary>
    Private Function SetColumnHeader_Lists() As Boolean

        Dim col As DevExpress.XtraGrid.Columns.GridColumn

        With gvLists

            .Columns("accountidx").Visible = False
            .Columns("viewbalance").Visible = False
            .Columns("infoidx").Visible = False

            col = .Columns("isrefresh")
            With col
                .ColumnEdit = riSelect
                ColumnSize(col, "", 30, 40, False)
            End With

            ColumnSize(.Columns("accountpart"), "", 50, 60, False)
            ColumnSize(.Columns("accounttype"), "", 50, 60, False)
            ColumnSize(.Columns("organname"), "", 50, 70, False)

            ColumnSize(.Columns("ownername"), "", 40, 60, False)

            ColumnSize(.Columns("lastdate"), "", 90, 110, False)
            col = .Columns("currentmoney")
            With col
                .ColumnEdit = ritxtCurMoney
                ColumnSize(col, "", 60, 80, False)
            End With
            col = .Columns("status")
            ColumnSize(col, "", 40, 50, False)
            ' These bounds are assigned after ColumnSize, so they are the values left in force for
            ' the status column.
            col.MinWidth = 50
            col.MaxWidth = 60

            ColumnSize(.Columns("newcount"), "", 30, 40, False)
            ColumnStyleCurrency(.Columns("newcount"))


        End With


        SetColumnHeader_Lists = True


    End Function

    ''' <summary>
    ''' Returns 0 for a top insert without touching the database. Otherwise the lowercased service
    ''' name chooses the order column: "htms" reads tradeorderidx, and any other name reads
    ''' tdorderidx.
    ''' </summary>
    Friend Function getTradeMaxOrder(ByVal isTop As Boolean) As Long
        Dim sql As String

        If isTop Then
            Return 0
        Else
            Select Case LCase(dlgMFile.ServiceName)
                Case "htms"
                    sql = "SELECT MAX(tradeorderidx) AS orderidx FROM tradeinfo"
                Case Else
                    sql = "SELECT MAX(tdorderidx) AS orderidx FROM tradeinfo"
            End Select

            ' The assignment is inside the Try, so a failure in the query or in converting its
            ' result to Long returns 0.
            Try
                getTradeMaxOrder = FindFieldValue(dlgMFile.MBookCon, sql, "orderidx")
            Catch ex As Exception

                Return 0
            End Try
        End If


    End Function

    ''' <summary>
    ''' A DBNull cell is black. Otherwise the colour depends only on strStatus, not on the cell's
    ''' value: red for "실패", blue for anything else.
    ''' </summary>
    Private Function SetStatusColor(ByRef cell As DevExpress.XtraGrid.Views.Base.RowCellCustomDrawEventArgs, ByVal strStatus As String) As Color

        If IsDBNull(cell.CellValue) Then
            Return Color.Black
        Else
            Return IIf(strStatus = "실패", Color.Red, Color.Blue)
        End If

    End Function

    Private Function GetCellColorMoney(ByRef cell As DevExpress.XtraGrid.Views.Base.RowCellCustomDrawEventArgs) As Color

        If IsDBNull(cell.CellValue) Then
            Return Color.FromArgb(92, 92, 92)
        Else
            ' Zero counts as non-negative, so 0 is blue and -1500 is red.
            Return IIf(cell.CellValue >= 0, Color.Blue, Color.Red)
        End If

    End Function

    ''' <summary>
    ''' Both statements key on MBookID, with single quotes doubled, joined by "_" to idx. For
    ''' example, MBookID ab'c with idx 7 gives 'ab''c_7'.
    ''' </summary>
    Private Function ClearTradeTemp(ByVal idx As Long) As Boolean

        Dim SQL As String

        SQL = "UPDATE tradeinfoon SET tiisnew=False WHERE aiidx='" & Replace(dlgMFile.MBookID, "'", "''") & "_" & idx.ToString & "'"
        ' If the flag update fails, the method returns False before the temporary rows are
        ' deleted.
        If Not ExecuteNonQuery(dlgMFile.MBookCon, SQL, "신규 목록 전환") Then Return False

        SQL = "DELETE * FROM tradeinfotmp WHERE aiidx='" & Replace(dlgMFile.MBookID, "'", "''") & "_" & idx.ToString & "'"
        Return ExecuteNonQuery(dlgMFile.MBookCon, SQL, "임시테이블 삭제")

    End Function

End Class
