''' <summary>
''' Reads and writes certificate rows in the signinfo table through the mdDB recordset helpers, and
''' keeps the row's columns in string properties. FindCertFromIDX and FindCertFromName fill those
''' properties from a matching row through ReadRecordSet. getCertPWDByCertInfo returns only the
''' stored password. SaveCertSign writes the properties back and adds a new row when none matches.
''' mFile must be set before any of these calls, because every query runs on its MBookCon connection
''' and saving takes new keys from it. Every value placed in a query goes through SqlText first.
''' </summary>
Public Class cCertSign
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

    'Â°íÏú∞Î≤àÌò∏
    Private _CertIDX As String
    Public Property CertIDX() As String
        Get
            CertIDX = _CertIDX
        End Get
        Set(ByVal value As String)
            _CertIDX = value
        End Set
    End Property

    'nickname 
    Private _CertNicName As String
    Public Property CertNicName() As String
        Get
            CertNicName = _CertNicName
        End Get
        Set(ByVal value As String)
            _CertNicName = value
        End Set
    End Property

    'name
    Private _CertName As String
    Public Property CertName() As String
        Get
            CertName = _CertName
        End Get
        Set(ByVal value As String)
            _CertName = value
        End Set
    End Property

    Private _CertPublish As String
    Public Property CertPublish() As String
        Get
            CertPublish = _CertPublish
        End Get
        Set(ByVal value As String)
            _CertPublish = value
        End Set
    End Property

    Private _CertValid As String
    Public Property CertValid() As String
        Get
            CertValid = _CertValid
        End Get
        Set(ByVal value As String)
            _CertValid = value
        End Set
    End Property
    
    'type
    Private _CertType As String
    Public Property CertType() As String
        Get
            CertType = _CertType
        End Get
        Set(ByVal value As String)
            _CertType = value
        End Set
    End Property
    
    'ÎπÑÎ∞ÄÎ≤àÌò∏
    Private _CertPWD As String
    Public Property CertPWD() As String
        Get
            CertPWD = _CertPWD
        End Get
        Set(ByVal value As String)
            _CertPWD = value
        End Set
    End Property

    'file path
    Private _CertPath As String
    Public Property CertPath() As String
        Get
            CertPath = _CertPath
        End Get
        Set(ByVal value As String)
            _CertPath = value
        End Set
    End Property

    ''' <summary>
    ''' Every string property starts as "" so callers can compare against "" instead of Nothing;
    ''' mFile is not set here.
    ''' </summary>
    Public Sub New()

        Me.CertIDX = ""
        Me.CertNicName = ""
        Me.CertName = ""
        Me.CertPublish = ""
        Me.CertValid = ""
        Me.CertType = ""
        Me.CertPWD = ""
        Me.CertPath = ""
    End Sub

    ''' <summary>`
    ''' Í≥µÎèôÏù∏Ï¶ùÏÑú Ï∞æÏùå
    ''' </summary>
    ''' <param name="idx"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function FindCertFromIDX(ByVal idx As String) As Boolean
        ' The result stays False when the query cannot be opened, no row matches, or reading the
        ' row throws. In the first two cases the properties are left unchanged.
        FindCertFromIDX = False

        Dim rst As New ADODB.Recordset
        Dim strQ As String
        strQ = "SELECT * FROM signinfo " & _
               "WHERE sgnidx='" & SqlText(idx) & "'"
        If mdDB.OpenQueryRecord(Me.mFile.MBookCon, rst, strQ) = False Then
            Exit Function
        End If
        If rst.RecordCount = 0 Then
            rst.Close()
            Exit Function
        End If
        ' Only the first row is read, even if more than one row shares this sgnidx.
        rst.MoveFirst()
        Try
            ReadRecordSet(rst)
            FindCertFromIDX = True
        Catch ex As Exception
            MsgBox("Sign Info Error")
        End Try
        rst.Close()
        rst = Nothing
    End Function

    Public Function getCertPWDByCertInfo(ByVal strName As String, ByVal strPublish As String, ByVal strValid As String, ByVal strType As String) As String

        ' Returns "" when the query cannot be opened or nothing matches. The WHERE clause tests
        ' only the name, publish and expired-date columns, and the password comes from the first
        ' row that matches.
        getCertPWDByCertInfo = ""

        Dim rst As New ADODB.Recordset
        Dim strQ As String
        strQ = "SELECT * FROM signinfo " & _
               "WHERE sgnname='" & SqlText(strName) & "' AND sgnpublish='" & SqlText(strPublish) & _
               "' AND sgnexpireddate='" & SqlText(strValid) & "'"
        If mdDB.OpenQueryRecord(Me.mFile.MBookCon, rst, strQ) = False Then
            Exit Function
        End If
        If rst.RecordCount > 0 Then
            rst.MoveFirst()
            ' The "" prefix turns the field value into a string before Trim removes any padding.
            getCertPWDByCertInfo = Trim("" & rst.Fields("sgnpwd").Value)
        End If
        rst.Close()
        rst = Nothing
    End Function

    Public Function FindCertFromName(ByVal strName As String, ByVal strPublish As String, ByVal strValidate As String) As String
        Dim rst As New ADODB.Recordset
        Dim strQ As String

        ' Clearing CertIDX first makes every early exit return "". If ReadRecordSet throws after
        ' its first assignment, the partly read CertIDX is still returned. This query has no uid
        ' condition, unlike the one in SaveCertSign.
        Me.CertIDX = ""
        '---------------------
        'ÎåÄÌëúÍ∏∞Í¥ÄÏùò Í≥µÎèôÏù∏Ï¶ùÏÑúÎ•º Î®ºÏ†Ä Ï∞æÎäîÎã§.
        strQ = "SELECT * FROM signinfo " & _
               "WHERE sgnname='" & SqlText(strName) & "' AND sgnpublish='" & SqlText(strPublish) & _
               "' AND sgnexpireddate='" & SqlText(strValidate) & "'"
        If mdDB.OpenQueryRecord(Me.mFile.MBookCon, rst, strQ) = False Then
            FindCertFromName = Me.CertIDX
            Exit Function
        End If
        If rst.RecordCount = 0 Then
            rst.Close()
            FindCertFromName = Me.CertIDX
            Exit Function
        End If
        rst.MoveFirst()
        Try
            ReadRecordSet(rst)
        Catch ex As Exception
            MsgBox("Sign Info Error")
        End Try
        rst.Close()
        rst = Nothing
        FindCertFromName = Me.CertIDX
    End Function

    ''' <summary>
    ''' The match uses the current mFile.MBookID together with the name, publish and expired date.
    ''' The first matching row is updated; if there is none, a row is added. The result is the
    ''' written row's sgnidx, or "" if the query cannot be opened.
    ''' </summary>
    Public Function SaveCertSign() As String
        Dim rst As New ADODB.Recordset
        Dim strQ As String

        strQ = "SELECT * FROM signinfo WHERE uid='" & SqlText(mFile.MBookID) & _
               "' AND sgnname='" & SqlText(Me.CertName) & "' AND sgnpublish='" & SqlText(Me.CertPublish) & _
               "' AND sgnexpireddate='" & SqlText(Me.CertValid) & "'"
        Me.CertIDX = ""
        If mdDB.OpenQueryRecord(Me.mFile.MBookCon, rst, strQ) = False Then
            SaveCertSign = Me.CertIDX
            Exit Function
        End If
        If rst.RecordCount = 0 Then
            ' The counter is increased and stored through UpdateUserKeyData before the row is
            ' added. For example, MBookID "u01" with UserKeySign 4 becomes 5 and gives sgnidx
            ' "u01_5". The number is used up even if Update later fails.
            Me.mFile.UserKeySign += 1
            Me.mFile.UpdateUserKeyData(sylaVio.cMBFile.enumKEYUPDATETYPE.enum_KEY_SIGN)
            rst.AddNew()
            rst.Fields("sgnidx").Value = Me.mFile.MBookID & "_" & Me.mFile.UserKeySign.ToString
        Else
            rst.MoveFirst()
        End If
        ' These fields are written for new and existing rows alike; an existing row keeps its
        ' sgnidx.
        rst.Fields("sgnname").Value = Me.CertName
        rst.Fields("sgnpwd").Value = Me.CertPWD
        rst.Fields("sgnexpireddate").Value = Me.CertValid
        rst.Fields("sgnpublish").Value = Me.CertPublish
        rst.Fields("sgntype").Value = Me.CertType
        rst.Fields("uid").Value = Me.mFile.MBookID
        rst.Update()
        ' Read back after Update so CertIDX holds the key of whichever row was written, new or
        ' existing.
        Me.CertIDX = rst.Fields("sgnidx").Value
        rst.Close()
        '----------------------------
        SaveCertSign = Me.CertIDX
    End Function

    ''' <summary>
    ''' Copies columns in a fixed order. If a field access throws, the properties already assigned
    ''' keep their new values; both callers wrap this call in Try.
    ''' </summary>
    Private Sub ReadRecordSet(ByVal rst As ADODB.Recordset)
        Me.CertIDX = Trim("" & rst.Fields("sgnidx").Value)
        Me.CertName = Trim("" & rst.Fields("sgnname").Value)
        Me.CertPublish = Trim("" & rst.Fields("sgnpublish").Value)
        Me.CertValid = Trim("" & rst.Fields("sgnexpireddate").Value)
        Me.CertType = Trim("" & rst.Fields("sgntype").Value)
        Me.CertPWD = Trim("" & rst.Fields("sgnpwd").Value)
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a '...' literal; for example O'Neil
    ''' becomes O''Neil. Concatenating with "" turns Nothing into "".
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        SqlText = Replace("" & value, "'", "''")
    End Function

End Class
