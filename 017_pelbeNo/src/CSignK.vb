''' <summary>
''' Wraps a COM control that is created by ProgID at run time and called through late binding, so
''' each Friend method simply forwards its arguments to the control's member of the same purpose and
''' returns its result. IsSignKInstalled must succeed first, because it is what creates the object
''' that every other method uses. SignKRelease or Dispose end the object's use. Dispose first clears
''' the matched context and reinitialises the API, then drops the reference.
''' </summary>
Public Class cSignK
    Implements IDisposable
    ''' <summary>
    ''' Is Nothing until IsSignKInstalled succeeds, and again after SignKRelease or Dispose. No
    ''' wrapper checks it, so calling one while it is Nothing raises an exception at run time.
    ''' </summary>
    Private m_SignK As Object
    Friend Sub SignKRelease()
        ' Only drops the reference and does not set disposedValue, so a later Dispose still runs.
        ' Its Try block absorbs the failed calls on Nothing.
        m_SignK = Nothing
    End Sub

    Friend Function IsSignKInstalled() As Boolean
        Try
            ' Creating the object doubles as the installation check: any creation failure is
            ' caught and reported as False. The assignment never happens on failure, so the field
            ' keeps its earlier value.
            m_SignK = CreateObject("SKCOMMAX.SKCommAXCtrl.1")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Friend Sub SignKInitAPI()
        m_SignK.InitAPI()
    End Sub

    ''' <summary>
    ''' This is the only wrapper that traps errors. It turns any exception into return code 104 and
    ''' returns 0 on success; the other wrappers let COM exceptions propagate to the caller.
    ''' </summary>
    Friend Function SignKUnsetMatchedContext() As Integer
        Try
            m_SignK.UnsetMatchedContext()
            Return 0
        Catch ex As Exception
            Return 104
        End Try
    End Function

    ''' <summary>
    ''' The late-bound result is converted to the declared return type at run time, so a value of an
    ''' incompatible type throws instead of being returned.
    ''' </summary>
    Friend Function SignKSetSessionServicePort(ByVal iPort As Integer) As Integer
        Return m_SignK.SetSessionServicePort(iPort)
    End Function

    Friend Function SignKGetPCIdentity(ByVal strParma As String, ByVal iMode As Integer) As String
        Return m_SignK.GetPCIdentity(strParma, iMode)
    End Function

    Friend Function SignKGetMacAddress(ByVal iMode As Integer) As String
        Return m_SignK.GetMacAddress(iMode)
    End Function

    Friend Function SignKVerifyDataB64(ByVal strSignature As String, ByVal iMode As Integer) As String
        Return m_SignK.VerifyDataB64(strSignature, iMode)
    End Function

    Friend Function SignKSetLanguageMode(ByVal iMode As Integer) As Integer
        Return m_SignK.SetLanguageMode(iMode)
    End Function

    Friend Function SignkClearSessionSevice(ByVal strHost As String, ByVal strService As String) As Boolean
        Return m_SignK.ClearSessionService(strHost, strService)
    End Function

    Friend Function SignKSetWrongPassLimit(ByVal iCount As Integer) As Integer
        Return m_SignK.SetWrongPasswordLimit(iCount)
    End Function

    Friend Function SignKSetMatchedContextExt(ByVal strUserID As String, ByVal strSuffix As String, _
                                               ByVal strPasswrd As String, ByVal iType As Integer) As String
        Return m_SignK.SetMatchedContextExt(strUserID, strSuffix, strPasswrd, iType)
    End Function

    Friend Function SignKSignDataB64(ByVal strPasswrd As String, ByVal strPlainText As String, ByVal iMode As Integer) As String
        Return m_SignK.SignDataB64(strPasswrd, strPlainText, iMode)
    End Function
    Friend Function SignKSignDataNEB64(ByVal strPasswrd As String, ByVal strPlainText As String, ByVal iMode As Integer) As String
        Return m_SignK.SignData_ne_B64(strPasswrd, strPlainText, iMode)
    End Function

    Friend Function SignKSetPasswordEncMode(ByVal iVal As Integer) As Integer
        Return m_SignK.SetPasswordEncMode(iVal)
    End Function

    Friend Function SignKSetKeySaferMode(ByVal iVal As Integer) As Boolean
        Return m_SignK.SetKeySaferMode(iVal)
    End Function

    Friend Function SignKGetToken(ByVal strData As String, ByVal strToken As String) As String
        Return m_SignK.GetToken(strData, strToken)
    End Function

    Friend Function SignKSetServiceMode(ByVal strHost As String, ByVal strMode As String) As Integer
        Return m_SignK.SetServiceMode(strHost, strMode)
    End Function

    Friend Function SignKSetDeviceOrder(ByVal strOrderStr As String) As Integer
        Return m_SignK.SetDeviceOrder(strOrderStr)
    End Function

    Friend Function SignKSetLogoURL(ByVal strURL As String, ByVal strLocalPath As String) As Boolean
        Return m_SignK.SetLogoURL(strURL, strLocalPath)
    End Function

    Friend Function SignKGetLastErrorCode() As String
        Return m_SignK.GetLastErrorCode()
    End Function


    Friend Function SignKSetCertNewUrlInfo(ByVal strURL As String) As Integer
        Return m_SignK.SetCertNewUrlInfo(strURL)
    End Function

    Private Function InitSignKorea() As Boolean
        Try
            m_SignK = CreateObject("SKCOMMAX.SKCommAXCtrl.1")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

#Region " implement Interface IDisposable 상속자 클래스에서는  "
    Private disposedValue As Boolean = False        ' 중복 호출을 검색하려면

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' This guard makes repeated Dispose calls do nothing after the first.
        If Not Me.disposedValue Then
            If disposing Then
                Try
                    ' The context is unset before InitAPI. Every exception is swallowed so that
                    ' Dispose never throws, including when the control is gone or never existed.
                    m_SignK.UnsetMatchedContext()
                    m_SignK.InitAPI()
                Catch ex As Exception
                End Try
            End If

            ' The reference is cleared even when disposing is False, but in that case no COM calls
            ' are made.
            m_SignK = Nothing
        End If
        Me.disposedValue = True
    End Sub

#Region " Visual Basic에서 추가한 Dispose 코드입니다. "
    ' 이코드는 삭제할 수 없습니다.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' 이 코드를 변경하지 마십시오. 
        ' 위의 Dispose(ByVal disposing As Boolean) 에 정리 코드를 입력하십시오.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#End Region

#End Region
End Class
