' Wraps a second COM component, created from a ProgID in IsSignGateInstalled, which must succeed
' before the other methods are used. sgGenCipherSymKey clears any held symmetric key and then
' generates one from ServerCert, returning "" on failure. The two encrypt methods have no handler,
' so their exceptions reach the caller.
Imports System
Public Class cSignGate
    Implements IDisposable
    Private m_SG As Object
    Friend Property ServerCert As String = ""

    Friend Function IsSignGateInstalled() As Boolean
        Try
            m_SG = CreateObject("SGCAPPATX.SGCAppAtxCtrl.1")
        Catch ex As Exception
        End Try
        Return (m_SG IsNot Nothing)
    End Function

    Friend Function sgGenCipherSymKey() As String
        Try
            ' If clearing throws, generation is skipped and "" is returned.
            m_SG.ClearSymmetricKey()
            sgGenCipherSymKey = m_SG.GenCipherSymKey(ServerCert)
        Catch ex As Exception
            sgGenCipherSymKey = ""
            Exit Function
        End Try
    End Function

    Friend Function sgEncryptData(strInput As String) As String
        ' A call made before a successful IsSignGateInstalled throws here, because the field is
        ' still Nothing.
        sgEncryptData = m_SG.EncryptData(strInput)
    End Function

    Friend Function sgEncryptDataSG(strKeyID As String, strInput As String, iFlag As Integer) As String
        sgEncryptDataSG = m_SG.EncryptDataSG(strKeyID, strInput, iFlag)
    End Function

#Region "IDisposable Support"
    Private disposedValue As Boolean ' 중복 호출을 검색하려면

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                ' Clears the symmetric key. Any errors are swallowed.
                Try
                    m_SG.ClearSymmetricKey()
                Catch ex As Exception
                End Try
            End If

            ' The reference is released even when disposing is False, although the key is cleared
            ' only when it is True.
            m_SG = Nothing
        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Me.Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
