' Wraps a COM component created from a ProgID and reached only through late-bound calls on one
' Object field. IsMagicNTSInstalled must run first, because it is the only place that field is
' assigned. Each other method calls through the field, and the call throws if the field is
' Nothing. Every wrapper catches exceptions and returns "", 0 or True instead, so callers cannot
' tell a failure from an empty result. MagicNTSInit and MagicNTSgenSessionKey store their
' arguments in the properties, keep the earlier value when an argument is an empty string, and
' pass the stored values on.
Imports System
Public Class cMagicLineNTS
    Implements IDisposable

    Friend Property ServerCert As String = ""
    Friend Property WorkDIR As String = ""
    Friend Property Algorizm As Integer = 0
    Friend Property ReadCertType As Integer = 0
    Friend Property ValidCertInfo As String = ""
    Friend Property GNCertType As Integer = 0
    Friend Property KeyStrokeType As Integer = 0
    Friend Property PhoneCertOpt As Integer = 0
    Friend Property BaseURL As String = ""
    Friend Property LogoURL As String = ""
    Private m_MagicNTS As Object

    Friend Function IsMagicNTSInstalled() As Boolean
        Try
            ' If CreateObject throws, the exception is swallowed and the field keeps its previous
            ' value, so the return reports whether an instance exists. Calling again after a
            ' success replaces the held instance with a new one.
            m_MagicNTS = CreateObject("MagicLineMBX.MagicLineMBCX.1")
        Catch ex As Exception
        End Try
        Return (m_MagicNTS IsNot Nothing)
    End Function

    Friend Function MagicNTSCertAuth(strInput As String) As String
        Try
            ' The result comes straight from the component. Any exception, including a call made
            ' before IsMagicNTSInstalled succeeded, yields "" instead.
            MagicNTSCertAuth = m_MagicNTS.ntsCertAuth(strInput)
        Catch ex As Exception
            MagicNTSCertAuth = ""
            Exit Function
        End Try
    End Function

    Friend Function MagicNTSgenHashValue(strInput1 As String, strInput2 As String) As String
        Try
            MagicNTSgenHashValue = m_MagicNTS.genHashValue(strInput1, strInput2)
        Catch ex As Exception
            MagicNTSgenHashValue = ""
            Exit Function
        End Try
    End Function

    Friend Function MagicNTSEncryptWebData(strValue As String) As String
        Try
            MagicNTSEncryptWebData = m_MagicNTS.encryptWebData(strValue)
        Catch ex As Exception
            MagicNTSEncryptWebData = ""
            Exit Function
        End Try
    End Function

    Friend Function MagicNTSgetRandomFromPrivateKey() As String
        Try
            MagicNTSgetRandomFromPrivateKey = m_MagicNTS.getRandomfromPrivateKey()
        Catch ex As Exception
            MagicNTSgetRandomFromPrivateKey = ""
            Exit Function
        End Try
    End Function

    Friend Function MagicNTSTranx2PEM() As String
        Try
            MagicNTSTranx2PEM = m_MagicNTS.tranx2PEM
        Catch ex As Exception
            MagicNTSTranx2PEM = ""
            Exit Function
        End Try
    End Function
    Friend Function MagicNTSStrongAuth() As String
        Try
            MagicNTSStrongAuth = m_MagicNTS.ntsStrongAuth()
        Catch ex As Exception
            MagicNTSStrongAuth = ""
            Exit Function
        End Try
    End Function

    Friend Function MagicNTSgenSessionKey(strCert As String) As String
        ' An empty argument keeps the stored certificate, so later calls can pass "". For example,
        ' a call with "A" stores "A", and a following call with "" sends "A" again.
        ServerCert = IIf(strCert = "", ServerCert, strCert)
        Try
            MagicNTSgenSessionKey = m_MagicNTS.genSessionKey(ServerCert)
        Catch ex As Exception
            MagicNTSgenSessionKey = ""
            Exit Function
        End Try
    End Function

    Friend Function MagicNTSSetHashOption(ByVal iValue As Integer) As Boolean
        Try
            ' The failure is ignored, so the method reports True whether or not the component
            ' accepted the option.
            m_MagicNTS.setHashOption(iValue)
        Catch ex As Exception
        End Try
        Return True
    End Function

    Friend Function MagicNTSSetSessionID(strValue As String) As Integer
        Try
            ' 0 is returned on failure, which cannot be told apart from a component result of 0.
            MagicNTSSetSessionID = m_MagicNTS.setSessionID(strValue)
        Catch ex As Exception
            MagicNTSSetSessionID = 0
            Exit Function
        End Try
    End Function

    Friend Function MagicNTSLogout() As Boolean
        Try
            m_MagicNTS.Logout()
        Catch ex As Exception
        End Try
        Return True
    End Function

    Friend Function MagicNTSSetExtraOption(strOptName As String, strValue As String) As Boolean
        Try
            m_MagicNTS.SetExtraOption(strOptName, strValue)
        Catch ex As Exception
        End Try
        Return True
    End Function

    Friend Function MagicNTSInit(strInput1 As String, iInput2 As String, iInput3 As String, strInput4 As String, iInput5 As String, iInput6 As String, iInput7 As String, strInput8 As String, strInput9 As String) As Integer
        WorkDIR = IIf(strInput1 = "", WorkDIR, strInput1)
        ' IIf evaluates both branches, so CInt(Val(iInput2)) runs even for "", giving a harmless
        ' 0. Val reads only the leading number: "3abc" becomes 3, and "x" becomes 0 and is stored
        ' as 0.
        Algorizm = IIf(iInput2 = "", Algorizm, CInt(Val(iInput2)))
        GNCertType = IIf(iInput3 = "", GNCertType, CInt(Val(iInput3)))
        ValidCertInfo = IIf(strInput4 = "", ValidCertInfo, strInput4)
        ReadCertType = IIf(iInput5 = "", ReadCertType, CInt(Val(iInput5)))
        KeyStrokeType = IIf(iInput6 = "", KeyStrokeType, CInt(Val(iInput6)))
        PhoneCertOpt = IIf(iInput7 = "", PhoneCertOpt, CInt(Val(iInput7)))
        BaseURL = IIf(strInput8 = "", BaseURL, strInput8)
        LogoURL = IIf(strInput9 = "", LogoURL, strInput9)
        Try
            ' The stored property values are passed, not the raw arguments, so any argument given
            ' as "" reuses the value from an earlier call.
            MagicNTSInit = m_MagicNTS.NTSInit(WorkDIR,
                                              Algorizm,
                                              GNCertType,
                                              ValidCertInfo,
                                              ReadCertType,
                                              KeyStrokeType,
                                              PhoneCertOpt,
                                              BaseURL,
                                              LogoURL)
        Catch ex As Exception
            ' 0 is returned on any exception, including when the component was never created.
            MagicNTSInit = 0
            Exit Function
        End Try
    End Function

#Region "IDisposable Support"
    Private disposedValue As Boolean ' 중복 호출을 검색하려면

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                Try
                    ' Logout errors are ignored so that the reference below is still released.
                    m_MagicNTS.Logout()
                Catch ex As Exception
                End Try
            End If

            m_MagicNTS = Nothing
        End If
        ' After this flag is set, later Dispose calls skip both the logout and the release.
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Me.Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
