''' <summary>
''' Keeps named smDataSet tables in a Collection keyed by set name and can write all of them into
''' one text block. AddSet copies the store's row and column separators onto each set it takes in,
''' so every set uses the store's separators when turned into text. Sets can be read by name or by
''' 0-based index, which adds 1 for the 1-based Collection. GetAllStr writes, for each set in
''' insertion order, a name marker line, the column header line, and then the set's rows. Failed
''' lookups and removals through Item, Remove and Clear show a message box instead of throwing.
''' </summary>
Public Class smDataStore

    Private Const CON_SPLITCOLUMNKEY As String = ","
    Private Const CON_SPLITROWKEY As String = vbCrLf
    Private Const CON_SPLITSTOREKEY As String = "@SMSTORE@"

    Public Property SplitRowKey() As String = CON_SPLITROWKEY
    Public Property SplitColumnKey() As String = CON_SPLITCOLUMNKEY
    Public Property SplitStoreKey() As String = CON_SPLITSTOREKEY

    Private m_Col As Collection

    Public Function AddSet(ByVal dtSet As smDataSet, ByVal strKey As String) As smDataSet
        ' Any separators already set on dtSet are overwritten here.
        dtSet.SplitColumnKey = SplitColumnKey
        dtSet.SplitRowKey = SplitRowKey
        dtSet.SetName = strKey
        ' A name already in the store makes Collection.Add throw, and the set then keeps the new
        ' name and separators without being stored.
        m_Col.Add(dtSet, strKey)
        Return dtSet
    End Function
    '取一个数据集
    Public Function GetSet(ByVal strKey As String) As smDataSet
        Try
            Return TryCast(m_Col.Item(strKey), smDataSet)

        Catch ex As Exception
            Return Nothing

        End Try

    End Function
    ''按关键字取一个数据集数据
    Public Function GetSetKeyStr(ByVal strKey As String) As String
        ' Unlike GetSet, a missing key throws from Collection.Item here instead of returning
        ' Nothing.
        Dim retStr As smDataSet = TryCast(m_Col.Item(strKey), smDataSet)
        Return retStr.GetAllRowStr()
    End Function
    Public Function GetSetIDXStr(ByVal idx As Long) As String
        Dim retStr As smDataSet = TryCast(m_Col.Item(idx + 1), smDataSet)
        Return retStr.GetAllRowStr()
    End Function
    '序列化所有数据集到字符串
    Public Function GetAllStr() As String
        Dim retp As smDataSet
        Dim colc As Integer
        Dim rowc As Integer
        Dim cnt As Integer

        Dim retStr As String
        retStr = ""
        cnt = m_Col.Count
        For colc = 1 To cnt
            retp = TryCast(m_Col.Item(colc), smDataSet)
            rowc = retp.RowCount
            ' Set "A" with header "x,y" and one row {"1","2"} gives "@SMSTORE@A@SMSTORE@" & vbCrLf
            ' & "x,y" & vbCrLf & "1,2" & vbCrLf; the header lines use vbCrLf even when SplitRowKey
            ' is changed.
            retStr = retStr & SplitStoreKey & retp.SetName & SplitStoreKey & CON_SPLITROWKEY & retp.GetRowHeader() & CON_SPLITROWKEY & retp.GetAllRowStr()
        Next colc
        Return retStr
    End Function

    Default Public ReadOnly Property Item(ByVal strKey As String) As smDataSet
        Get
            Try
                Return TryCast(m_Col.Item(strKey), smDataSet)

            Catch ex As Exception
                ' A missing name shows a message box and returns Nothing, so callers must check
                ' for Nothing.
                MsgBox(ex.Message)
                Return Nothing
            End Try
        End Get

    End Property
    Default Public ReadOnly Property Item(ByVal idx As Integer) As smDataSet
        Get
            Try
                ' idx is 0-based: Item(0) is the first set added.
                Return TryCast(m_Col.Item(idx + 1), smDataSet)
            Catch ex As Exception
                MsgBox(ex.Message)
                Return Nothing
            End Try
        End Get

    End Property

    Public ReadOnly Property SetCount() As Integer
        Get
            Try
                If m_Col Is Nothing Then Return 0
                Return m_Col.Count
            Catch ex As Exception
                MsgBox(ex.Message)
                Return 0
            End Try

        End Get
    End Property
    Public Sub Remove(ByVal iKey As Integer)
        Try
            m_Col.Remove(iKey + 1)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    Public Sub Remove(ByVal strKey As String)
        Try
            m_Col.Remove(strKey)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    Public Sub Clear()
        Try
            m_Col.Clear()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Public Sub New()
        m_Col = New Collection
    End Sub

End Class
