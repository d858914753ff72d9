''' <summary>
''' Runs each ScrapLists row in turn through one Navigater on its own STA thread, and passes the
''' navigator's events on to the host.
''' </summary>
Public Class ScrapMon
    Implements IDisposable

#Region " Event "
    ''' <summary>
    ''' 수집 완료
    ''' </summary>
    Public Event OnJabCompleted()
    ''' <summary>
    ''' 에러
    ''' </summary>
    Public Event OnError(ByVal locationID As Long, ByVal ErrorCode As Integer, ByVal Msg As String)
    ''' <summary>
    ''' 사용자에게 알릴 에러 ex)계좌번호가 이미 등록되어 있는 경우
    ''' </summary>
    Public Event OnFail(ByVal idx As Long, ByVal ErrorCode As Integer, ByVal Msg As String)
    ''' <summary>
    ''' 시작 정보 알림
    ''' </summary>
    Public Event OnStart(ByVal idx As Long, ByVal Msg As String)
    ''' <summary>
    ''' 스크립트 상황 알림
    ''' </summary>
    Public Event OnScriptMsg(ByVal idx As Long, ByVal Msg As String)
    ''' <summary>
    ''' Debug정보 알림
    ''' </summary>
    Public Event OnDebugMSG(ByVal idx As Long, ByVal Msg As String)
    ''' <summary>
    ''' 수집 종료
    ''' </summary>
    Public Event OnEnd(ByVal idx As Long, ByVal Msg As String)
    ''' <summary>
    ''' 현재 작업 알림
    ''' </summary>
    Public Event OnWorkCurrent(ByVal iWork As Integer)

    ''' <summary>
    ''' 전체 작업 페이지 CNT
    ''' </summary>
    Public Event OnNavigateTotal(ByVal iCount As Integer)
    ''' <summary>
    ''' 현재 작업 페이지 CNT
    ''' </summary>
    Public Event OnNavigateCurrent(ByVal iStep As Integer)
    ''' <summary>
    ''' Parent Wnd Handle을 알아내기 위한 event
    ''' </summary>
    Public Event getParentWnd(ByRef pWnd As System.Windows.Forms.IWin32Window)
    ''' <summary>
    ''' Parent Name을 알아내기 위한 event
    ''' </summary>
    Public Event getParentName(ByRef strName As String)

#End Region

#Region "Public Property"
    ''' <summary>
    ''' input Parameter(Debug용)로 스크립트를 확인할 수 있다. default = false
    ''' </summary>
    Public Property IsDynamicScript As Boolean = False
    ''' <summary>
    ''' input Parameter(Debug용)로 스크립트를 확인할 수 있다.
    ''' </summary>
    Public Property ScrapDebugParam As String = ""
    ''' <summary>
    ''' input Parameter(Debug용)로 스크립트를 확인할 수 있다.
    ''' </summary>
    Public Property ScriptFilename As String = ""
    ''' <summary>
    ''' input Parameter(Debug용)로 스크립트를 확인할 수 있다.
    ''' </summary>
    Public Property ScriptFilePath As String = ""
    ''' <summary>
    ''' input Parameter(어드민용 true/false)
    ''' </summary>
    Public Property IsAdmin As Boolean = False
    ''' <summary>
    ''' input Parameter(디버그 정보)
    ''' </summary>
    Public Property IsDebug As Boolean = False
    ''' <summary>
    ''' input Parameter(은행담당자용 true/false)
    ''' </summary>
    Public Property BankName As String = ""
    ''' <summary>
    '''  엔터프라이즈 담당자인 경우 true
    ''' </summary>
    Public Property IsEnterprise As Boolean = False
    ''' <summary>
    ''' 증권정보[삭제예정]
    ''' </summary>
    Public Property ScrapLists As velraTra.ScrapSheets

    Private WithEvents frmNavigate As pelbeNo.Navigater
#End Region
    Private m_IsWorking As Boolean = False
    Private m_IsWorkStop As Boolean = False
    ''' <summary>
    ''' A new Navigater is made on every start because WorkStart disposes the old one when it ends.
    ''' The stop flag is reset, so an AAStop call made before AAStart is ignored.
    ''' A call made while a run is still working is ignored.
    ''' </summary>
    Public Sub AAStart()

        If m_IsWorking Then
            Exit Sub
        End If
        m_IsWorkStop = False
        frmNavigate = New pelbeNo.Navigater
        m_IsWorking = True
        Try
            thrdWork = New System.Threading.Thread(AddressOf WorkStart)
            ' STA is needed because the navigator drives a browser and Windows Forms controls on
            ' this thread.
            thrdWork.SetApartmentState(System.Threading.ApartmentState.STA)
            thrdWork.Start()
        Catch ex As Exception
            m_IsWorking = False
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "ScrapMon.AAStart")
        End Try

    End Sub
    ''' <summary>
    ''' Only sets flags. The sheet that is running goes on until the navigator checks IsWorkStop,
    ''' and the loop does not start another row.
    ''' </summary>
    Public Sub AAStop()
        If m_IsWorking Then
            frmNavigate.IsWorkStop = True
        End If
        m_IsWorkStop = True
    End Sub
    ''' <summary>
    ''' Runs on the worker thread, so every event from here and from the navigator handlers arrives
    ''' off the UI thread. Host handlers must marshal to their forms.
    ''' </summary>
    Private Sub WorkStart()

        m_IsWorking = True
        Dim nav As pelbeNo.Navigater = frmNavigate
        With nav
            .IsAdmin = IsAdmin
            .IsDebug = IsDebug

            ' When RowCount is 0 no row runs, but OnJabCompleted is still raised.
            For index = 0 To (Me.ScrapLists.RowCount - 1)
                ' Stop is checked only between rows, never during a row.
                If m_IsWorkStop Then
                    Exit For
                End If
                .ScrapLst = ScrapLists(index, False)
                RaiseEvent OnStart(.ScrapLst.AccountIDX, .ScrapLst.Account8)
                .WorkStart()
                ' Progress is 1-based and counts failed rows too. For example, after the third row
                ' it reports 3.
                RaiseEvent OnWorkCurrent(index + 1)
            Next
        End With
        m_IsWorking = False

        ' Raised both after a stop and after a full run.
        RaiseEvent OnJabCompleted()

        Try
            ' Dispose errors are swallowed so they cannot block completion.
            Call nav.Dispose()
        Catch ex As Exception

        End Try


        If thrdWork Is System.Threading.Thread.CurrentThread Then
            thrdWork = Nothing
        End If
    End Sub
    Private thrdWork As System.Threading.Thread
    ''' <summary>
    ''' ByRef lets the host's answer flow back to the navigator.
    ''' </summary>
    Private Sub frmNavigate_getParentName(ByRef strFName As String) Handles frmNavigate.getParentName
        RaiseEvent getParentName(strFName)
    End Sub

    Private Sub frmNavigate_getParentWnd(ByRef pWnd As System.Windows.Forms.IWin32Window) Handles frmNavigate.getParentWnd
        RaiseEvent getParentWnd(pWnd)
    End Sub

    Private Sub frmNavigate_OnCurrentNaivate(ByVal iStep As Integer) Handles frmNavigate.OnCurrentNaivate
        RaiseEvent OnNavigateCurrent(iStep)
    End Sub

    Private Sub frmNavigate_OnDebugMSG(ByVal idx As Integer, ByVal MSG As String) Handles frmNavigate.OnDebugMSG
        RaiseEvent OnDebugMSG(idx, MSG)
    End Sub

    ''' <summary>
    ''' CInt throws OverflowException if ErrorCode is outside the Integer range.
    ''' </summary>
    Private Sub frmNavigate_OnError(ByVal locationID As Long, ByVal ErrorCode As Long, ByVal Msg As String) Handles frmNavigate.OnError
        RaiseEvent OnError(locationID, CInt(ErrorCode), Msg)
    End Sub

    ''' <summary>
    ''' Only successful rows report results. RefreshType1 = 0 raises AccountList, any other value
    ''' raises TradeList, and OnEnd follows. Failed rows raise nothing here.
    ''' </summary>
    Private Sub frmNavigate_OnJobCompleted(ByVal iCurrentIDX As Long) Handles frmNavigate.OnJobCompleted
        With ScrapLists(CInt(iCurrentIDX), True)
            If Not .IsSuccess Then
                Exit Sub
            End If
            If .RefreshType1 = 0 Then
                RaiseEvent AccountList(iCurrentIDX)
            Else
                RaiseEvent TradeList(iCurrentIDX)
            End If

            RaiseEvent OnEnd(iCurrentIDX, "")
        End With
    End Sub

    Private Sub frmNavigate_OnNavigateTotal(ByVal iCount As Integer) Handles frmNavigate.OnNavigateTotal
        RaiseEvent OnNavigateTotal(iCount)
    End Sub

    Private Sub frmNavigate_OnScriptMsg(ByVal idx As Long, ByVal Msg As String) Handles frmNavigate.OnScriptMsg
        RaiseEvent OnScriptMsg(idx, Msg)
    End Sub

#Region "Dispose 처리"
    Private disposedValue As Boolean   ' 중복 호출을 검색하려면

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable 지원 "
    ' 삭제 가능한 패턴을 올바르게 구현하기 위해 Visual Basic에 추가된 코드입니다.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' 이 코드를 변경하지 마십시오. 위에 Disposable()을
        '     배치해야합니다.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region


#End Region

    Public Delegate Sub AccountListEventHandler(ByVal idx As Long)

    Public Event AccountList As AccountListEventHandler

    Public Delegate Sub SignComfirmEventHandler(ByVal idx As Long)

    Public Delegate Sub SignListEventHandler(ByVal idx As Long)

    Public Delegate Sub TradeListEventHandler(ByVal idx As Long)


    Public Event SignList As SignListEventHandler

    Public Event SignComfirm As SignComfirmEventHandler

    Public Event TradeList As TradeListEventHandler
End Class
