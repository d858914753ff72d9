' Holds one owner's name, index, SID and type, and fills them from the ownerinfo table or from an
' owner-list dialog. Every query uses the connection and book ID on mbFile, so that property must
' be set before calling any method. GetOwnerFromIDX reads one row and decrypts its SID;
' ShowOwnerLits copies a dialog selection instead.
Imports System.Windows.Forms

Public Class cOwner

    Private _mbFile As sylaVio.cMBFile
    Private _OwnerName As String = ""
    Private _OwnerIDX As Long = 0
    Private _OwnerSID As String = ""
    ''' <summary>
    ''' 1 is also the value GetOwnerFromIDX restores when no row matches.
    ''' </summary>
    Private _OwnerType As Integer = 1

    Public Property mbFile() As sylaVio.cMBFile
        Get
            Return _mbFile
        End Get
        Set(ByVal Value As sylaVio.cMBFile)
            _mbFile = Value
        End Set
    End Property

    Public Property OwnerName() As String
        Get
            Return _OwnerName
        End Get
        Set(ByVal Value As String)
            _OwnerName = Value
        End Set
    End Property

    Public Property OwnerIDX() As Long
        Get
            Return _OwnerIDX
        End Get
        Set(ByVal Value As Long)
            _OwnerIDX = Value
        End Set
    End Property

    Public Property OwnerSID() As String
        Get
            Return _OwnerSID
        End Get
        Set(ByVal Value As String)
            _OwnerSID = Value
        End Set
    End Property

    Public Property OwnerType() As Integer
        Get
            Return _OwnerType
        End Get
        Set(ByVal Value As Integer)
            _OwnerType = Value
        End Set
    End Property
    Public Function IsOwnerExists() As Boolean

        Dim fSQL As String
        Dim dbResult As Integer

        ' Single quotes in the book ID are doubled so it stays inside the SQL string literal. The
        ' filter is on uid, so this asks whether the book has any owner row at all.
        fSQL = "SELECT owidx FROM ownerinfo WHERE uid='" & Replace("" & mbFile.MBookID, "'", "''") & "'"
        dbResult = mdDB.getRecordCount(mbFile.MBookCon, fSQL)

        IsOwnerExists = (dbResult <> 0)

    End Function

    Public Function GetOwnerFromIDX(ByVal idx As Long) As Boolean
        Dim gotData As Boolean = False
        Dim rs As ADODB.Recordset = Nothing

        Dim fSQL As String

        ' idx is a Long, so it is appended as a number without quoting.
        fSQL = "SELECT ownername,ownersid,ownertype FROM ownerinfo WHERE owneridx=" & idx.ToString
        If mdDB.OpenReadOnlyRecord(mbFile.MBookCon, rs, fSQL) Then
            If rs.RecordCount > 0 Then
                rs.MoveFirst()
                OwnerName = Trim("" & rs.Fields("ownername").Value)
                ' The stored SID is decrypted with the book ID passed as the first argument.
                OwnerSID = mdCommon.getDecryptData(mbFile.MBookID, Trim("" & rs.Fields("ownersid").Value))
                OwnerType = CInt(rs.Fields("ownertype").Value)

                gotData = True
            Else
                ' With no matching row, name, SID and type return to their defaults, but OwnerIDX
                ' keeps its old value.
                OwnerName = ""
                OwnerSID = ""
                OwnerType = 1
            End If
            rs.Close()
        End If

        ' Returns False both for no row and for a failed open; a failed open leaves every field
        ' unchanged.
        GetOwnerFromIDX = gotData
    End Function

    Public Function ShowOwnerLits(ByVal isSelMode As Boolean, Optional ByVal oFrm As Object = Nothing) As Boolean
        Dim fDlg As New dlgOwnerLists

        fDlg.dlgIsAccountRegStep = isSelMode
        fDlg.dlgFile = mbFile
        fDlg.ShowDialog(CType(oFrm, IWin32Window))

        ' Fields are copied only in selection mode and only when the dialog reports step 1.
        If (isSelMode AndAlso fDlg.dlgIStep = 1) Then
            OwnerName = fDlg.UcOwnerLists.ucSelectOwnerName
            OwnerIDX = CLng(fDlg.UcOwnerLists.ucSelectOwnerIDX)
            OwnerType = fDlg.UcOwnerLists.ucSelectOwnerType
            OwnerSID = fDlg.UcOwnerLists.ucSelectOwnerSID
        End If

        ' Reports whether the dialog listed any owners, not whether one was picked.
        ShowOwnerLits = (fDlg.dlgOwnerCount <> 0)
        fDlg.Close()
        fDlg.Dispose()

    End Function
End Class
