''' <summary>
''' Holds a late-bound COM signing component and exposes one signing call on it. IsKSignInstalled or
''' KSignInit must run first, since both create the component and each replaces any instance already
''' held; KSignSignedData calls through m_KSign. KSignRelease and Dispose both drop the reference.
''' </summary>
Public Class cKSign
    Implements IDisposable

    Private m_KSign As Object

    Friend Sub KSignRelease()
        m_KSign = Nothing
    End Sub

    ''' <summary>
    ''' Checks installation by creating the component, so a True result also leaves a fresh instance
    ''' in m_KSign.
    ''' </summary>
    Friend Function IsKSignInstalled() As Boolean
        Try
            m_KSign = CreateObject("AxDongguk.AxDongguk.1")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Friend Function KSignInit() As Boolean
        Try
            m_KSign = CreateObject("AxDongguk.AxDongguk.1")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Friend Function KSignSignedData(ByVal strDN As String, ByVal strPlain As String, ByVal strData As String) As String
        ' Lets pending window messages be processed before the signing call.
        System.Windows.Forms.Application.DoEvents()
        Return m_KSign.SignedData(strDN, strPlain, strData)
    End Function

#Region " IDisposable Support "
    ' 중복 호출을 검색하려면
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If

            m_KSign = Nothing
        End If
        Me.disposedValue = True
    End Sub

    ' Visual Basic에서 추가한 코드입니다.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' 이 코드를 변경하지 마십시오.  위의 Dispose(ByVal disposing As Boolean)에 모든 정리 코드를 입력하십시오.
        Me.Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
