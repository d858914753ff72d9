''' <summary>
''' Holds one organinfo row together with the certificate it points to. Each LoadOrganInfo overload
''' builds a query and passes it to OpenReadRSet, which clears the fields with InitData and copies
''' the first row with LoadData. The overload then asks the contained cCertSign to load the
''' certificate named by OrganCertIDX. SaveOrganInfo writes the fields back and adds a row with a
''' new key when OrganIDX is empty. mFile must be set before loading or saving; the load methods
''' pass it on to CertSign before querying.
''' </summary>
Public Class cOrgan
    ''///////////////////////////////////////////////////////////////////////
    Private _mFile As sylaVio.cMBFile
    Public Property mFile() As sylaVio.cMBFile
        Get
            mFile = _mFile
        End Get
        Set(ByVal value As sylaVio.cMBFile)
            _mFile = value
        End Set
    End Property

    'Í∏∞Í¥ÄID
    Private _OrganIDX As String
    Public Property OrganIDX() As String
        Get
            OrganIDX = _OrganIDX
        End Get
        Set(ByVal value As String)
            _OrganIDX = value
        End Set
    End Property

    Private _OwnerIDX As String
    Public Property OwnerIDX() As String
        Get
            OwnerIDX = _OwnerIDX
        End Get
        Set(ByVal value As String)
            _OwnerIDX = value
        End Set
    End Property

    Private _OrganCertIDX As String
    Public Property OrganCertIDX() As String
        Get
            OrganCertIDX = _OrganCertIDX
        End Get
        Set(ByVal value As String)
            _OrganCertIDX = value
        End Set
    End Property

    Private _OrganName As String
    Public Property OrganName() As String
        Get
            OrganName = _OrganName
        End Get
        Set(ByVal value As String)
            _OrganName = value
        End Set
    End Property

    Private _OrganCode As String
    Public Property OrganCode() As String
        Get
            OrganCode = _OrganCode
        End Get
        Set(ByVal value As String)
            _OrganCode = value
        End Set
    End Property

    Private _OrganID As String
    Public Property OrganID() As String
        Get
            OrganID = _OrganID
        End Get
        Set(ByVal value As String)
            _OrganID = value
        End Set
    End Property

    Private _OrganPWD As String
    Public Property OrganPWD() As String
        Get
            OrganPWD = _OrganPWD
        End Get
        Set(ByVal value As String)
            _OrganPWD = value
        End Set
    End Property

    Private _CertSign As cCertSign
    Public Property CertSign() As cCertSign
        Get
            CertSign = _CertSign
        End Get
        Set(ByVal value As cCertSign)
            _CertSign = value
        End Set
    End Property

    ''' <summary>
    ''' CertSign is created here so the load methods can assign its mFile and fill it.
    ''' </summary>
    Public Sub New()

        Me.OrganIDX = ""
        Me.OwnerIDX = ""
        Me.OrganCertIDX = ""
        Me.OrganName = ""
        Me.OrganCode = ""
        Me.OrganID = ""
        Me.OrganPWD = ""
        Me.CertSign = New cCertSign
    End Sub

    Public Function LoadSignLists() As String
        LoadSignLists = mdSignLists.getUseSignLists()
    End Function

    ''' <summary>
    ''' Returns "" when no row matches, because OpenReadRSet has cleared OrganIDX. The certificate
    ''' lookup still runs in that case, with OrganCertIDX empty.
    ''' </summary>
    Public Function LoadOrganInfo(ByVal idx As String) As String
        Dim rst As ADODB.Recordset = Nothing
        
        ' This must come before FindCertFromIDX, which reaches the connection through
        ' CertSign.mFile.
        Me.CertSign.mFile = Me.mFile

        Dim strQ As String
        strQ = "SELECT * FROM organinfo " & _
               "WHERE oiidx='" & SqlText(idx) & "'"
        MyClass.OpenReadRSet(Me.mFile.MBookCon, rst, strQ)
        'Í≥µÎèôÏù∏Ï¶ùÏÑú Ï†ïÎ≥¥ÍπåÏßÄ ÏùΩÎäîÎã§.
        Me.CertSign.FindCertFromIDX(Me.OrganCertIDX)

        LoadOrganInfo = Me.OrganIDX
    End Function

    Public Function LoadOrganInfo(ByVal iOwner As String, ByVal strOname As String) As String
        Dim rst As ADODB.Recordset = Nothing

        Me.CertSign.mFile = Me.mFile

        Dim strQ As String
        ' The derived table limits owners to the current MBookID. The WHERE test on org.oiname
        ' drops owners that have no matching organ row, so only joined rows come back.
        strQ = "SELECT org.* " & _
                "FROM (SELECT * FROM ownerinfo WHERE uid='" & SqlText(Me.mFile.MBookID) & "') AS own " & _
                "LEFT JOIN organinfo AS org ON (own.owidx=org.owidx) "
        strQ = strQ & "WHERE own.owidx='" & SqlText(iOwner) & "' AND org.oiname='" & SqlText(strOname) & "'"
        MyClass.OpenReadRSet(Me.mFile.MBookCon, rst, strQ)
        'Í≥µÎèôÏù∏Ï¶ùÏÑú Ï†ïÎ≥¥ÍπåÏßÄ ÏùΩÎäîÎã§.
        Me.CertSign.FindCertFromIDX(Me.OrganCertIDX)

        LoadOrganInfo = Me.OrganIDX
    End Function

    ''' <summary>
    ''' An empty OrganIDX means insert and a set OrganIDX means update that row. The result is the
    ''' saved oiidx, or "" on any failure. iRType is copied into iR but not used further.
    ''' </summary>
    Public Function SaveOrganInfo(ByVal iRType As Integer) As String

        Dim iR As Integer = iRType
        Dim rst As ADODB.Recordset
        Dim strQ As String

        If Me.OrganIDX = "" Then
            ' In the insert case this recordset is opened only so AddNew can be called on it; the
            ' rows it returns are not changed.
            strQ = "SELECT * FROM organinfo WHERE uid='" & SqlText(Me.mFile.MBookID) & "'"
            iR = 0
        Else
            strQ = "SELECT * FROM organinfo " & _
                   "WHERE oiidx='" & SqlText(Me.OrganIDX) & "'"
        End If
        rst = New ADODB.Recordset
        If mdDB.OpenQueryRecord(Me.mFile.MBookCon, rst, strQ) = False Then
            rst = Nothing
            SaveOrganInfo = ""
            Exit Function
        End If
        If Me.OrganIDX = "" Then
            ' The counter is increased and stored before AddNew, so a failed save still uses up
            ' the number. For example, UserKeyOrgan 2 becomes 3 and gives oiidx "u01_3" when
            ' MBookID is "u01".
            Me.mFile.UserKeyOrgan += 1
            Me.mFile.UpdateUserKeyData(sylaVio.cMBFile.enumKEYUPDATETYPE.enum_KEY_ORGAN)
            rst.AddNew()
            rst.Fields("oiidx").Value = Me.mFile.MBookID & "_" & Me.mFile.UserKeyOrgan

        Else
            ' In the update case, a missing row shows a critical message and the method returns ""
            ' without writing anything.
            If rst.RecordCount > 0 Then
                rst.MoveFirst()
            Else
                MsgBox("금융기관 정보를 읽지 못했습니다.", MsgBoxStyle.Critical, "금융정보")
                rst.Close()
                SaveOrganInfo = ""
                Exit Function
            End If
        End If
        Try
            rst.Fields("owidx").Value = Me.OwnerIDX
            rst.Fields("oiname").Value = Me.OrganName
            rst.Fields("oicode").Value = Me.OrganCode
            rst.Fields("oiid").Value = Me.OrganID
            rst.Fields("oipwd").Value = Me.OrganPWD
            rst.Fields("sgnidx").Value = Me.OrganCertIDX
            rst.Fields("uid").Value = Me.mFile.MBookID
            rst.Update()
            Me.OrganIDX = rst.Fields("oiidx").Value
        Catch ex As Exception
            ' When a field write or Update throws, the pending edit is cancelled first so Close
            ' can run. The OrganIDX in the message is still the value from before the save, which
            ' is "" for a new row.
            If rst.EditMode <> ADODB.EditModeEnum.adEditNone Then
                rst.CancelUpdate()
            End If
            MsgBox(ex.Message & "(organidx=" & Me.OrganIDX & ")", MsgBoxStyle.Critical, "금융정보 저장")
            rst.Close()
            rst = Nothing
            SaveOrganInfo = ""
            Exit Function
        End Try
        rst.Close()
        rst = Nothing
        '--------------------
        SaveOrganInfo = Me.OrganIDX
    End Function

    ''' <summary>
    ''' Always clears the fields first, so a failed open or an empty result leaves them all "". The
    ''' recordset is closed here, so callers cannot reuse rst.
    ''' </summary>
    Private Function OpenReadRSet(ByRef pCon As ADODB.Connection, ByRef rst As ADODB.Recordset, ByVal strQ As String) As String

        Call InitData()

        If mdDB.OpenReadOnlyRecord(Me.mFile.MBookCon, rst, strQ) = False Then
            OpenReadRSet = ""
            Exit Function
        End If
        ' Only the first row is copied; any further matches are ignored.
        If rst.RecordCount > 0 Then
            rst.MoveFirst()

            LoadData(rst)
        End If
        rst.Close()
        rst = Nothing
        OpenReadRSet = Me.OrganIDX
    End Function

    ''' <summary>
    ''' CertSign is not reset here; it keeps its values until FindCertFromIDX replaces them.
    ''' </summary>
    Private Sub InitData()
        '----------------------
        Me.OrganIDX = ""
        Me.OwnerIDX = ""
        Me.OrganName = ""
        Me.OrganCode = ""
        Me.OrganID = ""
        Me.OrganPWD = ""
        Me.OrganCertIDX = ""
    End Sub

    ''' <summary>
    ''' Each column is concatenated with "" and trimmed, which yields a plain string for the
    ''' property.
    ''' </summary>
    Private Sub LoadData(ByRef rst As ADODB.Recordset)

        'Í∏∞Î≥∏ Ï†ïÎ≥¥
        Me.OrganIDX = Trim("" & rst.Fields("oiidx").Value)
        Me.OwnerIDX = Trim("" & rst.Fields("owidx").Value)
        Me.OrganName = Trim("" & rst.Fields("oiname").Value)
        Me.OrganCode = Trim("" & rst.Fields("oicode").Value)
        Me.OrganID = Trim("" & rst.Fields("oiid").Value)
        Me.OrganPWD = Trim("" & rst.Fields("oipwd").Value)
        Me.OrganCertIDX = Trim("" & rst.Fields("sgnidx").Value)
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside the '...' literals built above.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        SqlText = Replace("" & value, "'", "''")
    End Function
End Class
