''' <summary>
''' Posts form-encoded queries to a remote status service and keeps the parsed answers in this
''' object's properties for the caller to read. GetOrganLists fills ORLists from a row-and-column
''' text reply, and GetOrganStatus fills the support, message, requirement and script-name
''' properties for one organ. Each request method clears IsOnError and MsgError first, sets them on
''' failure, and returns the inverse of IsOnError, so a caller tests the Boolean result and then
''' reads MsgError. State carries over between calls: a failed request leaves ORLists and the status
''' properties as the last successful call left them, and the status properties hold their field
''' defaults until GetOrganStatus succeeds.
''' </summary>
Public Class cOrganRefer
    Private Const conDOMAIN As String = "http://www.ledgerhost.example"
    ''' <summary>
    ''' Every request method in this class passes this path to Connect.
    ''' </summary>
    Private Const conPATH As String = "/web_prgs/get_statusBraroVan.php"

    Private _ORServiceName As String

    ' 조회 기관 리스트 관련
    Structure ORGANINFO
        Public orCode As String
        Public orName As String
    End Structure
    ''' <summary>
    ''' Keyed by the row's position in the reply, starting at 1, not by organ code; it is Nothing
    ''' until a list request succeeds and is replaced by a new dictionary on each success.
    ''' </summary>
    Private _ORLists As Dictionary(Of Integer, ORGANINFO)
    Public Property ORServiceName() As String
        Get
            Return _ORServiceName
        End Get
        Set(ByVal strVal As String)
            _ORServiceName = strVal
        End Set
    End Property

    Public Property ORLists() As Dictionary(Of Integer, ORGANINFO)
        Get
            Return _ORLists
        End Get
        Set(ByVal val As Dictionary(Of Integer, ORGANINFO))
            _ORLists = val
        End Set
    End Property

    ' 조회 기관 상태 관련
    Private _OROrganName As String = ""
    ''' <summary>
    ''' These defaults are what callers read before GetOrganStatus succeeds; a successful status
    ''' call overwrites every one of them except OROrganCode.
    ''' </summary>
    Private _OROrganCode As String = ""
    Private _IsSupportCert As Boolean = True
    Private _IsSupportID As Boolean = True
    Private _IsSupportQuick As Boolean = True
    Private _MsgSupportCert As String = ""
    Private _MsgSupportID As String = ""
    Private _MsgSupportQuick As String = ""
    Private _IsAutoLogin As Boolean = True
    Private _IsRequireCert As Boolean = True
    Private _IsRequireCertID As Boolean = False
    Private _IsRequireCertPWD As Boolean = False
    Private _IsRequireCertAccPWD As Boolean = False
    Private _IsRequireID As Boolean = True
    Private _IsRequireIDPWD As Boolean = True
    Private _IsRequireIDAccPWD As Boolean = False
    Private _IsRequireQuickAccNumber As Boolean = True
    Private _IsRequireQuickSID As Boolean = True
    Private _IsRequireQuickID As Boolean = False
    Private _IsRequireQuickPWD As Boolean = False
    Private _IsRequireQuickAccPWD As Boolean = True
    Private _ScriptNameCert As String = ""
    Private _ScriptNameID As String = ""
    Private _ScriptNameQuick As String = ""

    Public Property OROrganName() As String
        Get
            Return _OROrganName
        End Get
        Set(ByVal val As String)
            _OROrganName = val
        End Set
    End Property

    Public Property OROrganCode() As String
        Get
            Return _OROrganCode
        End Get
        Set(ByVal val As String)
            _OROrganCode = val
        End Set
    End Property

    Public Property IsSupportCert() As Boolean
        Get
            Return _IsSupportCert
        End Get
        Set(ByVal val As Boolean)
            _IsSupportCert = val
        End Set
    End Property

    Public Property IsSupportID() As Boolean
        Get
            Return _IsSupportID
        End Get
        Set(ByVal val As Boolean)
            _IsSupportID = val
        End Set
    End Property

    Public Property IsSupportQuick() As Boolean
        Get
            Return _IsSupportQuick
        End Get
        Set(ByVal val As Boolean)
            _IsSupportQuick = val
        End Set
    End Property

    Public Property MsgSupportCert() As String
        Get
            Return _MsgSupportCert
        End Get
        Set(ByVal val As String)
            _MsgSupportCert = val
        End Set
    End Property

    Public Property MsgSupportID() As String
        Get
            Return _MsgSupportID
        End Get
        Set(ByVal val As String)
            _MsgSupportID = val
        End Set
    End Property

    Public Property MsgSupportQuick() As String
        Get
            Return _MsgSupportQuick
        End Get
        Set(ByVal val As String)
            _MsgSupportQuick = val
        End Set
    End Property

    Public Property IsAutoLogin() As Boolean
        Get
            Return _IsAutoLogin
        End Get
        Set(ByVal val As Boolean)
            _IsAutoLogin = val
        End Set
    End Property

    Public Property IsRequireCert() As Boolean
        Get
            Return _IsRequireCert
        End Get
        Set(ByVal val As Boolean)
            _IsRequireCert = val
        End Set
    End Property

    Public Property IsRequireCertID() As Boolean
        Get
            Return _IsRequireCertID
        End Get
        Set(ByVal val As Boolean)
            _IsRequireCertID = val
        End Set
    End Property

    Public Property IsRequireCertPWD() As Boolean
        Get
            Return _IsRequireCertPWD
        End Get
        Set(ByVal val As Boolean)
            _IsRequireCertPWD = val
        End Set
    End Property

    Public Property IsRequireCertAccPWD() As Boolean
        Get
            Return _IsRequireCertAccPWD
        End Get
        Set(ByVal val As Boolean)
            _IsRequireCertAccPWD = val
        End Set
    End Property


    Public Property IsRequireID() As Boolean
        Get
            Return _IsRequireID
        End Get
        Set(ByVal val As Boolean)
            _IsRequireID = val
        End Set
    End Property

    Public Property IsRequireIDPWD() As Boolean
        Get
            Return _IsRequireIDPWD
        End Get
        Set(ByVal val As Boolean)
            _IsRequireIDPWD = val
        End Set
    End Property

    Public Property IsRequireIDAccPWD() As Boolean
        Get
            Return _IsRequireIDAccPWD
        End Get
        Set(ByVal val As Boolean)
            _IsRequireIDAccPWD = val
        End Set
    End Property

    Public Property IsRequireQuickAccNumber() As Boolean
        Get
            Return _IsRequireQuickAccNumber
        End Get
        Set(ByVal val As Boolean)
            _IsRequireQuickAccNumber = val
        End Set
    End Property

    Public Property IsRequireQuickSID() As Boolean
        Get
            Return _IsRequireQuickSID
        End Get
        Set(ByVal val As Boolean)
            _IsRequireQuickSID = val
        End Set
    End Property

    Public Property IsRequireQuickID() As Boolean
        Get
            Return _IsRequireQuickID
        End Get
        Set(ByVal val As Boolean)
            _IsRequireQuickID = val
        End Set
    End Property

    Public Property IsRequireQuickPWD() As Boolean
        Get
            Return _IsRequireQuickPWD
        End Get
        Set(ByVal val As Boolean)
            _IsRequireQuickPWD = val
        End Set
    End Property

    Public Property IsRequireQuickAccPWD() As Boolean
        Get
            Return _IsRequireQuickAccPWD
        End Get
        Set(ByVal val As Boolean)
            _IsRequireQuickAccPWD = val
        End Set
    End Property

    Public Property ScriptNameCert() As String
        Get
            Return _ScriptNameCert
        End Get
        Set(ByVal val As String)
            _ScriptNameCert = val
        End Set
    End Property

    Public Property ScriptNameID() As String
        Get
            Return _ScriptNameID
        End Get
        Set(ByVal val As String)
            _ScriptNameID = val
        End Set
    End Property

    Public Property ScriptNameQuick() As String
        Get
            Return _ScriptNameQuick
        End Get
        Set(ByVal val As String)
            _ScriptNameQuick = val
        End Set
    End Property

    ''' <summary>
    ''' Reset at the start of every request method and set again on failure, so they describe only
    ''' the most recent call.
    ''' </summary>
    Private _IsOnError As Boolean = False
    Private _MsgError As String = ""

    Public Property IsOnError() As Boolean
        Get
            Return _IsOnError
        End Get
        Set(ByVal val As Boolean)
            _IsOnError = val
        End Set
    End Property

    Public Property MsgError() As String
        Get
            Return _MsgError
        End Get
        Set(ByVal val As String)
            _MsgError = val
        End Set
    End Property

    ''' <summary>
    ''' This overload sends the organ part as a two-digit number and expects the reply to begin with
    ''' OK at its first character.
    ''' </summary>
    Public Function GetOrganLists(ByVal strService As String, ByVal iOrganPart As Integer) As Boolean
        Dim m_objXml As New ixneLia.CxmlConnect
        ' Clearing here keeps an earlier failure from turning this call's result False.
        IsOnError = False : MsgError = ""
        Dim strParams As String, strResult As String
        ' Right keeps only the last two characters after padding, so a formatted "3" becomes "03"
        ' and "123" becomes "23".
        strParams = "servicename=" & strService & "&" & "returntype=organlists&" & _
                    "organpart=" & Right("00" & Format(iOrganPart, ""), 2)
        If Connect(m_objXml, conPATH, "POST", "", strParams, "application/x-www-form-urlencoded") Then
            ' The first two characters are the status marker; anything other than OK is reported
            ' with the fixed message below.
            strResult = Mid(m_objXml.XMLString, 1, 2)
            If strResult = "OK" Then
                Dim strResults As String()
                Dim iIndex As Integer
                ORLists = New Dictionary(Of Integer, ORGANINFO)
                Dim tList As ORGANINFO
                ' Visual Basic literals have no escape sequences, so this splits on the
                ' two-character text backslash-n, and the column split below uses backslash-t the
                ' same way.
                strResults = Split(m_objXml.XMLString, "\n")
                ' Row 0 is the status line and the last piece is skipped, e.g. a reply splitting
                ' into "OK", "A\t1", "B\t2", "" has length 4, so rows 1 and 2 are read; with fewer
                ' than three pieces the loop does not run and an empty list is returned as
                ' success.
                For iIndex = 1 To strResults.Length - 2
                    tList = New ORGANINFO
                    ' A row without the column separator gives a one-element array, so reading
                    ' index 1 throws, the exception leaves the method, IsOnError stays False and
                    ' ORLists keeps the rows added so far.
                    Dim strDetails As String() = Split(strResults(iIndex), "\t")
                    tList.orCode = strDetails(1)
                    tList.orName = strDetails(0)
                    ' Keys are the loop index, so they are unique and Add cannot fail on a
                    ' duplicate.
                    ORLists.Add(iIndex, tList)
                Next
            Else
                IsOnError = True
                MsgError = "서비스 기관 목록 요청이 원할하지 않습니다. 잠시후 다시 이용하세요."
            End If
        Else
            IsOnError = True
            ' On a failed connection the reply text itself becomes the error message.
            MsgError = m_objXml.XMLString
        End If
        m_objXml = Nothing
        Return Not (IsOnError)
    End Function

    ''' <summary>
    ''' This overload sends the organ part as a name from getOrganTypeName plus an ownertype value,
    ''' and expects OK starting at the second character of the reply.
    ''' </summary>
    Public Function GetOrganLists(ByVal strService As String, _
                                  ByVal iOrganPart As Integer, ByVal iOwnerType As Integer) As Boolean
        Dim m_objXml As New ixneLia.CxmlConnect
        IsOnError = False : MsgError = ""
        Dim strParams As String, strResult As String
        ' For example iOrganPart 3 sends "card", while 2 or any unmapped number sends "bank".
        strParams = "servicename=" & strService & "&" & "returntype=organlists&" & _
        "organpart=" & getOrganTypeName(iOrganPart) & "&" & _
        "ownertype=" & iOwnerType.ToString
        If Connect(m_objXml, conPATH, "POST", "", strParams, "application/x-www-form-urlencoded") Then
            ' One leading character is skipped before the status marker, unlike the first
            ' overload.
            strResult = Mid(m_objXml.XMLString, 2, 2)
            If strResult = "OK" Then
                Dim strResults As String()
                Dim iIndex As Integer
                Dim tList As ORGANINFO
                ORLists = New Dictionary(Of Integer, ORGANINFO)
                strResults = Split(m_objXml.XMLString, "\n")
                For iIndex = 1 To strResults.Length - 2
                    tList = New ORGANINFO
                    Dim strDetails As String() = Split(strResults(iIndex), "\t")
                    tList.orCode = strDetails(1)
                    tList.orName = strDetails(0)
                    ORLists.Add(iIndex, tList)
                Next
            Else
                IsOnError = True
                MsgError = "서비스 기관 목록 요청이 원할하지 않습니다. 잠시후 다시 이용하세요."
            End If
        Else
            IsOnError = True
            MsgError = m_objXml.XMLString
        End If
        m_objXml = Nothing
        Return Not (IsOnError)
    End Function

    ''' <summary>
    ''' Reads the single status row for one organ and derives the support flags, messages, input
    ''' requirements and script names from its columns.
    ''' </summary>
    Public Function GetOrganStatus(ByVal strService As String, _
                                   ByVal iOwner As Integer, ByVal strOrgan As String) As Boolean
        Dim m_objXml As New ixneLia.CxmlConnect
        IsOnError = False : MsgError = ""
        Dim strParams As String, strResult As String
        ' Only the organ name goes through URLEncode; the service name and owner number are
        ' inserted as they are.
        strParams = "servicename=" & strService & "&" & "returntype=status&" & _
                    "ownertype=" & iOwner.ToString & "&" & _
                    "organname=" & URLEncode(strOrgan)
        If Connect(m_objXml, conPATH, "POST", "", strParams, "application/x-www-form-urlencoded") Then
            strResult = Mid(m_objXml.XMLString, 2, 2)
            If strResult = "OK" Then
                Dim strResults As String()
                ' Only row 1 is read, and it must have at least 17 columns (indices 0 to 16),
                ' otherwise indexing throws out of the method with IsOnError still False.
                strResults = Split(m_objXml.XMLString, "\n")
                Dim strResultStatus() As String
                strResultStatus = Split(strResults(1), "\t")
                ' The name is taken from the argument, not from the reply.
                OROrganName = strOrgan
                IsSupportCert = IsUse(strResultStatus(6))
                MsgSupportCert = Trim("" & strResultStatus(7))
                IsSupportID = IsUse(strResultStatus(8))
                MsgSupportID = Trim("" & strResultStatus(9))
                IsSupportQuick = IsUse(strResultStatus(10))
                MsgSupportQuick = Trim("" & strResultStatus(11))
                ' Columns 6, 8 and 10 are the support flags, each followed by its message in
                ' columns 7, 9 and 11; column 12 is the auto-login flag.
                IsAutoLogin = IsUse(strResultStatus(12))

                ' Requirements follow the support flags, e.g. column 6 "Y" and column 13 "N" make
                ' the certificate required but not its account password.
                IsRequireCert = IsSupportCert
                IsRequireCertID = False
                IsRequireCertPWD = False
                ' Column 13 drives the account-password requirement for both the certificate and
                ' the ID methods.
                IsRequireCertAccPWD = IsUse(strResultStatus(13))

                IsRequireID = IsSupportID
                IsRequireIDPWD = IsSupportID
                IsRequireIDAccPWD = IsUse(strResultStatus(13))

                IsRequireQuickAccNumber = IsSupportQuick
                ' The quick method always requires the SID and account password and never the ID
                ' or password, whatever the reply says; only its account-number requirement
                ' follows column 10.
                IsRequireQuickSID = True
                IsRequireQuickID = False
                IsRequireQuickPWD = False
                IsRequireQuickAccPWD = True

                ' Columns 14 to 16 give a script name per method, with surrounding spaces removed.
                ScriptNameCert = Trim("" & strResultStatus(14))
                ScriptNameID = Trim("" & strResultStatus(15))
                ScriptNameQuick = Trim("" & strResultStatus(16))
            Else
                IsOnError = True
                ' When the marker is not OK, the error message is the reply text from its sixth
                ' character onward.
                MsgError = Mid(m_objXml.XMLString, 6)
            End If
        Else
            IsOnError = True
            ' On a failed connection the status call uses a fixed message, the reverse of the list
            ' calls, which use the reply text there.
            MsgError = "서비스 현황 요청이 원할하지 않습니다. 잠시후 다시 이용하세요."
        End If
        m_objXml = Nothing
        Return Not (IsOnError)
    End Function

    ''' <summary>
    ''' Only an exact uppercase "Y" counts as true; "y", "N" or an empty column all give False.
    ''' </summary>
    Private Function IsUse(ByVal strRes As String) As Boolean
        Return IIf(strRes = "Y", True, False)
    End Function

    ''' <summary>
    ''' Maps the numeric organ part to the name the service expects; 2 and every unlisted number
    ''' fall through to "bank".
    ''' </summary>
    Private Function getOrganTypeName(ByVal iType As Integer) As String
        Select Case iType
            Case 1
                Return "cash"
            Case 3
                Return "card"
            Case 4
                Return "stock"
            Case 5
                Return "insu"
            Case 6
                Return "other"
            Case 7
                Return "asset"
            Case 8
                Return "debt"
            Case Else
                Return "bank"
        End Select
    End Function

End Class
