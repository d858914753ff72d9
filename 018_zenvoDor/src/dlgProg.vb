' A progress dialog that runs one scraping job through a ScrapMon engine and shows its progress,
' then closes. The load handler starts a timer, and its first tick picks the work from ProgMethod.
' Modes 0 and 1 start the engine. Mode 5 raises DataSave. Engine callbacks may arrive on another
' thread, so they go through the Invoke-guarded Display and Set helpers before touching controls.
' When the engine reports completion, ProgMethod becomes 90 and the timer is re-armed, so the next
' tick disposes the engine and closes the form.
Imports velraTra
Imports velreZa
Imports DevExpress.XtraEditors
Imports System.Windows.Forms

Friend Class dlgProg

    Friend Event RefreshStart(ByVal idx As Long)
    Friend Event RefreshStop()
    Friend Event DataSave()
    Friend Event CurrentWorkEnd(ByVal idx As Long)

    Friend WriteOnly Property ProgMSG() As String
        Set(value As String)
            DisplayNavigateMSG(value)
        End Set
    End Property

    Friend WriteOnly Property ProgTotal() As Integer
        Set(value As Integer)
            SetNavigateTotal(value)
        End Set
    End Property

    Friend WriteOnly Property ProgCurrentStep() As Integer
        Set(value As Integer)
            DisplayNavigateStep(value)
        End Set
    End Property

    Friend Property IsSuccessed As Boolean = False
    Friend Property ProgStop As Boolean = False

    Friend Property dlgAppPath As String = ""
    Friend Property dlgUserID As String = ""


    Friend Property ProgMethod As Int32 = 0
    Friend Property dlgWLists As ScrapSheets

    Private WithEvents frmEngine As ScrapMon


#Region "폼로드"

    ''' <summary>
    ''' dlgAppPath must be set before showing, since the icon and images are loaded from files under
    ''' it. The overall bar appears only in mode 1 with more than one list entry. The work itself is
    ''' deferred to the timer so the form can paint first.
    ''' </summary>
    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Icon = New Drawing.Icon(Me.dlgAppPath & "/service.ico")

        'btCancel 버튼처리
        btCancel.Appearance.Image = Image.FromFile(Me.dlgAppPath & "/refresh/" & btCancel.Tag & "_up.png")

        picAni.Image = Image.FromFile(Me.dlgAppPath & "/refresh/refresh_circle.gif")

        pgTotal.Visible = (Me.ProgMethod = 1)
        If (pgTotal.Visible) Then
            pgTotal.Visible = If(Me.dlgWLists.Length > 1, True, False)
        End If
        lblTotalMSG.Visible = (Me.ProgMethod = 1)

        tmrStart.Enabled = True

    End Sub
#End Region

#Region " 메소드 "
    Private Sub tmrStart_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrStart.Tick

        ' Disabling first makes each arming fire only once; OnJabCompleted re-arms it later for
        ' the closing pass.
        tmrStart.Enabled = False
        Application.DoEvents()


        ' Modes 0 and 1 run the same path and differ only in the bar visibility set at load. A
        ' value outside 0, 1, 5 and 90 does nothing, and the form stays open.
        Select Case Me.ProgMethod
            Case 0
                Me.btCancel.Visible = True
                Call goRefresh()

            Case 1
                Me.btCancel.Visible = True
                Call goRefresh()

            Case 5

                Me.btCancel.Visible = False
                RaiseEvent DataSave()
                Call EndWork()

            Case 90
                Call EndWork()

        End Select

    End Sub

    Private Sub goRefresh()

        frmEngine = New ScrapMon

        ' IsAdmin is true only when the user ID equals one of three fixed IDs.
        frmEngine.IsAdmin = dlgUserID = "admin01" Or dlgUserID = "admin02" Or dlgUserID = "admin03"
        frmEngine.IsDebug = False

        frmEngine.ScrapLists = dlgWLists
        ' The overall bar counts list entries, and DisplayTotalStep moves it through
        ' OnWorkCurrent.
        pgTotal.Maximum = dlgWLists.Length

        pgTotal.Value = 0
        Application.DoEvents()

        Try
            frmEngine.AAStart()
        Catch ex As Exception
            ' A failure to start is only reported in a message box; the form stays open with no
            ' engine work running.
            MsgBox(ex.Message, , "dlgProg.goRefresh()")
        End Try

    End Sub

    Private Sub frmEngine_OnStart(idx As Int64, Msg As String) Handles frmEngine.OnStart
        DisplayTotalMSG("[" & Msg & "] 계정 거래를 가져오고 있습니다.")
        RaiseEvent RefreshStart(idx)

    End Sub

    Private Sub frmEngine_getParentName(ByRef strName As String) Handles frmEngine.getParentName
        ' strName is ByRef, so the engine receives the form's Name through this assignment, read
        ' on the UI thread.
        strName = GetParentName()
    End Sub

    Private Sub frmEngine_OnNavigateCurrent(iStep As Integer) Handles frmEngine.OnNavigateCurrent
        DisplayNavigateStep(iStep)
    End Sub

    Private Sub frmEngine_OnNavigateTotal(iCount As Integer) Handles frmEngine.OnNavigateTotal
        SetNavigateTotal(iCount)
    End Sub

    Private Sub frmEngine_OnWorkCurrent(iWork As Integer) Handles frmEngine.OnWorkCurrent
        DisplayTotalStep(iWork)
    End Sub


    Private Sub frmEngine_OnError(locationID As Int64, ErrorCode As Integer, Msg As String) Handles frmEngine.OnError
        ' Errors and normal ends both raise CurrentWorkEnd, so listeners cannot tell them apart by
        ' this event.
        RaiseEvent CurrentWorkEnd(locationID)
    End Sub

    Private Sub frmEngine_OnEnd(idx As Int64, Msg As String) Handles frmEngine.OnEnd
        DisplayNavigateMSG("데이터를 임시 저장하고 있습니다.")
        RaiseEvent CurrentWorkEnd(idx)
    End Sub

    Private Sub frmEngine_OnJabCompleted() Handles frmEngine.OnJabCompleted
        ' The mode must change before the timer fires so that the next tick takes the closing
        ' branch. Enabling goes through ProgTimerEnable because this handler may run off the UI
        ' thread.
        Me.ProgMethod = 90
        Call ProgTimerEnable(True)
    End Sub

    Private Sub frmEngine_OnScriptMsg(idx As Int64, Msg As String) Handles frmEngine.OnScriptMsg
        DisplayNavigateMSG(Msg)
    End Sub


#End Region

#Region "버튼 이벤트"

    Private Sub btCancel_Click(sender As Object, e As EventArgs) Handles btCancel.Click

        Application.DoEvents()

        ' In modes 5 and 90 no engine is created, and after EndWork it is cleared, so a cancel
        ' then does nothing. Cancel does not close the form; the engine's later events decide
        ' that.
        If frmEngine Is Nothing Then Exit Sub

        frmEngine.AAStop()
        RaiseEvent RefreshStop()

    End Sub
#End Region

#Region "버튼 마우스 이벤트"
    ''' <summary>
    ''' Pressing shows the _up image and releasing shows _dn, and Form_Load starts with _up. The
    ''' replaced image is disposed after the swap so repeated clicks do not pile up images loaded
    ''' from file.
    ''' </summary>
    Private Sub bt_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btCancel.MouseDown
        Dim oldImage As Image = sender.Appearance.image
        sender.Appearance.image = Image.FromFile(Me.dlgAppPath & "/refresh/" & sender.Tag & "_up.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    Private Sub bt_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btCancel.MouseUp
        Dim oldImage As Image = sender.Appearance.image
        sender.Appearance.image = Image.FromFile(Me.dlgAppPath & "/refresh/" & sender.Tag & "_dn.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

#End Region


    Private Sub EndWork()

        ' Clearing the field keeps a late cancel click from reaching a disposed engine.
        If Not frmEngine Is Nothing Then
            frmEngine.Dispose()
            frmEngine = Nothing
        End If

        Me.Close()

    End Sub


    '-----------------------------------------------------------------------
    '다른 스레드에서 접근할경우 발생
    '-----------------------------------------------------------------------
    Private Delegate Sub cbProgTimeEnable(ByVal bFlag As Boolean)
    ''' <summary>
    ''' Each helper below uses the same pattern: off the UI thread it calls itself again through
    ''' Invoke, which blocks the caller until the control update has run.
    ''' </summary>
    Private Sub ProgTimerEnable(ByVal bFlag As Boolean)
        If InvokeRequired Then
            Dim d As New cbProgTimeEnable(AddressOf ProgTimerEnable)
            Invoke(d, New Object() {bFlag})
        Else
            Me.tmrStart.Enabled = bFlag
        End If

    End Sub

    Private Delegate Function cbGetParentName() As String
    Private Function GetParentName() As String
        If InvokeRequired Then
            Dim d As New cbGetParentName(AddressOf GetParentName)
            ' Invoke returns Object, so the name is converted back to String on return.
            Return Invoke(d)
        End If
        Return Me.Name
    End Function

    Private Delegate Sub cbTotalCount(ByVal iTotal As Integer)
    Private Sub SetTotalCount(ByVal iTotal As Integer)
        If InvokeRequired Then
            Dim d As New cbTotalCount(AddressOf SetTotalCount)
            Invoke(d, New Object() {iTotal})
        Else
            ' Value is reset before Maximum changes so it never lies above a smaller new maximum.
            Me.pgTotal.Value = 0
            Me.pgTotal.Maximum = iTotal
        End If
    End Sub

    Private Delegate Sub cbTotalStep(ByVal iCurr As Integer)
    Private Sub DisplayTotalStep(ByVal iCurr As Integer)
        If InvokeRequired Then
            Dim d As New cbTotalStep(AddressOf DisplayTotalStep)
            Invoke(d, New Object() {iCurr})
        Else
            Application.DoEvents()
            pgTotal.Value = iCurr
        End If
    End Sub

    '네비게이션 토탈
    Private Delegate Sub cbCurrentNavigateCount(ByVal iTotal As Integer)
    Private Sub SetNavigateTotal(ByVal iTotal As Integer)
        If InvokeRequired Then
            Dim d As New cbCurrentNavigateCount(AddressOf SetNavigateTotal)
            Invoke(d, New Object() {iTotal})
        Else
            Application.DoEvents()

            pgCurrent.Value = 0
            ' The maximum is padded by 100, so steps up to 100 beyond the reported total stay in
            ' range. For a total of 50, the maximum is 150, and step 50 fills a third of the bar.
            pgCurrent.Maximum = iTotal + 100
        End If
    End Sub

    Private Delegate Sub cbCurrentNavigateStep(ByVal iCurr As Integer)
    Private Sub DisplayNavigateStep(ByVal iCurr As Integer)
        If InvokeRequired Then
            Dim d As New cbCurrentNavigateStep(AddressOf DisplayNavigateStep)
            Invoke(d, New Object() {iCurr})
        Else
            Application.DoEvents()
            pgCurrent.Value = iCurr

        End If
    End Sub

    Private Delegate Sub cbSetStatus(ByVal strMsg As String)
    Private Sub DisplayNavigateMSG(ByVal strMsg As String)
        If InvokeRequired Then
            Dim d As New cbSetStatus(AddressOf DisplayNavigateMSG)
            Invoke(d, New Object() {strMsg})
        Else
            Application.DoEvents()

            lblMsg.Text = strMsg
        End If
    End Sub

    Private Delegate Sub cbTotalMSG(ByVal strMSG As String)
    Private Sub DisplayTotalMSG(ByVal strMSG As String)
        If InvokeRequired Then
            Dim d As New cbTotalMSG(AddressOf DisplayTotalMSG)
            Invoke(d, New Object() {strMSG})
        Else
            Application.DoEvents()
            lblTotalMSG.Text = strMSG
        End If
    End Sub

End Class
