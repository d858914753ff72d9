''' <summary>
''' Holds a table of string rows in a VB Collection, where each row is a String array and may also
''' be stored under a text key. Rows are addressed by 0-based index from outside; each lookup adds 1
''' because Collection positions start at 1. ColumnCount decides how many cells of each row are read
''' when rows are joined into text, so it must be set and must not exceed any stored row's length.
''' NewRow gives a blank array that the caller fills and then passes to AddRow. The text methods
''' join cells with SplitColumnKey and rows with SplitRowKey.
''' </summary>
Public Class smDataSet
    Public SetName As String

    ''' <summary>
    ''' Each item is one row as a String array; it is created in New, so it is never Nothing after
    ''' construction.
    ''' </summary>
    Private mCol As Collection              '数据集集合变量
    Private Const CON_SPLITROWKEY As String = vbCrLf
    Private Const CON_SPLITCOLUMNKEY As String = ","
    Public Property ColumnName() As String()
    Public Property ColumnValue() As String()
    Public Property ColumnCount() As Integer = 0
    Public Property SplitRowKey() As String = CON_SPLITROWKEY
    Public Property SplitColumnKey() As String = CON_SPLITCOLUMNKEY

    Public Function GetColumnCount() As Integer
        Return Me.ColumnCount
    End Function

    Public Function GetRowCount() As Integer
        If mCol Is Nothing Then Return 0
        Return mCol.Count
    End Function


    '注意行号是从1开始，列号是从0开始
    Public Function GetColumnStr(ByVal iRow As Integer, ByVal iCol As Integer) As String
        Dim iStr As String()

        ' Adding 1 makes iRow 0-based: GetColumnStr(0, 2) reads the third cell of the first stored
        ' row.
        iStr = TryCast(mCol.Item(iRow + 1), String())
        Return iStr(iCol)
    End Function



    '添加行到数据集中
    Public Function AddRow(ByRef pRow() As String, Optional ByVal skey As String = "") As String()
        ' An empty key adds the row by position only; a key that is already used makes
        ' Collection.Add throw.
        If Len(skey) = 0 Then
            mCol.Add(pRow)
        Else
            mCol.Add(pRow, skey)
        End If

        Return pRow
    End Function

    '取某一行
    Public Function GetRow(ByVal idx As Integer) As String()
        Try
            Return TryCast(mCol.Item(idx + 1), String())
        Catch ex As Exception
            ' A bad index returns a one-cell array holding "" instead of throwing, so callers
            ' cannot tell a failed lookup from a row with one empty cell.
            Dim arr(0) As String
            arr(0) = ""
            Return arr
        End Try
    End Function

    '新添加一行
    Public Function NewRow() As String()
        Dim lst As String = ""
        Dim i As Integer


        ' ColumnValue is replaced on each call, so every returned array is new, and it is not
        ' stored in mCol until AddRow is called with it.
        ReDim ColumnValue(ColumnCount - 1)
        For i = 0 To ColumnCount - 1
            ColumnValue(i) = ""
        Next i

        Return ColumnValue

    End Function
    '获取行头
    Public Function GetRowHeader() As String
        Dim i As Integer
        Dim lst As String
        lst = ""
        For i = 0 To ColumnCount - 1
            lst = lst & ColumnName(i) & SplitColumnKey
        Next i
        If Len(lst) > 0 Then
            ' Drops the trailing separator: with ColumnName {"a","b"} and ColumnCount 2, "a,b,"
            ' becomes "a,b".
            lst = Left(lst, Len(lst) - Len(SplitColumnKey))
        End If

        Return lst
    End Function

    '获取一行内容
    Public Function GetRowStr(ByVal idx As Integer) As String
        Dim i As Integer
        Dim cbtys As String()
        Dim lst As String

        cbtys = TryCast(mCol.Item(idx + 1), String())
        lst = ""
        ' A row shorter than ColumnCount throws IndexOutOfRangeException here.
        For i = 0 To ColumnCount - 1
            lst = lst & cbtys(i) & SplitColumnKey
        Next i

        If Len(lst) > 0 Then
            lst = Left(lst, Len(lst) - Len(SplitColumnKey))
        End If

        Return lst
    End Function

    '获取所有行，并以换行符连接起来
    Public Function GetAllRowStr() As String

        Dim rowc As Integer
        Dim colc As Integer
        Dim colc2 As Integer

        Dim cbtys As String()
        Dim lst As String

        lst = ""

        rowc = mCol.Count
        For colc = 1 To rowc
            cbtys = TryCast(mCol.Item(colc), String())
            For colc2 = 0 To ColumnCount - 1
                lst = lst & cbtys(colc2) & SplitColumnKey
            Next colc2
            ' Only the separator after the current row's last cell is removed; earlier rows are
            ' already closed by SplitRowKey.
            If Len(lst) > 0 Then
                lst = Left(lst, Len(lst) - Len(SplitColumnKey))
            End If
            ' Every row, including the last, ends with SplitRowKey: rows {"1","2"} and {"3","4"}
            ' give "1,2" & vbCrLf & "3,4" & vbCrLf.
            lst = lst & SplitRowKey
        Next colc
        Return lst

    End Function



    Default Public ReadOnly Property Item(ByVal strKey As String) As String()
        Get
            Try
                ' Lookup is by the key given to AddRow; a missing key returns a one-cell array
                ' holding "".
                Return TryCast(mCol.Item(strKey), String())

            Catch ex As Exception
                Dim cl(0) As String
                cl(0) = ""
                Return cl
            End Try
        End Get

    End Property
    Default Public ReadOnly Property Item(ByVal iKey As Integer) As String()
        Get
            Try

                Return TryCast(mCol.Item(iKey + 1), String())
            Catch ex As Exception
                Dim cl(0) As String
                cl(0) = ""
                Return cl
            End Try

        End Get

    End Property
    '行数
    Public ReadOnly Property RowCount() As Integer
        Get
            If mCol Is Nothing Then Return 0
            Return mCol.Count

        End Get

    End Property

    Public Sub Remove(ByVal iKey As Integer)
        mCol.Remove(iKey + 1)
    End Sub
    Public Sub Remove(ByVal strKey As String)
        mCol.Remove(strKey)
    End Sub

    Public Sub New()
        mCol = New Collection
    End Sub
End Class
