' Runs the application's main window. A top menu strip (tabMM) picks which of seven sub-menu
' strips is visible, and one handler shared by all sub-menus sets the page title and help link.
' That handler then opens a child form through mdMDI, opens a modal dialog, or starts a browser.
' On load, every menu item is built from image files, and a one-shot timer then closes the splash
' screen and selects mm2. Each main menu remembers its last sub-menu key, and one account-form
' event is queued through a second timer so its page switch runs after the event handler returns.
Imports braroVanAccount
Imports zenvoDor
Imports braroVanTrade
Imports brarovanReport
Imports braroVanOrgan
Imports braroVanOwner
Imports telvivo
Imports MyTaxBookTelmevik
Imports MBook_Option

Public Class BraroVanMain
    ''' <summary>
    ''' Declared WithEvents so the handlers at the end of the class receive this form's
    ''' SelectedAccount and ShowTradeLists events; it is replaced by a new instance every time m2s1
    ''' is chosen.
    ''' </summary>
    Private WithEvents frmAccount As account
    Private WithEvents frmTrade As Trade
    Private frmReport As Report
    ''' <summary>
    ''' Code of the action waiting for tmrEvent; 20 means "open the trade list for an account". It
    ''' is set by an event handler and read once when the timer fires.
    ''' </summary>
    Private m_EventHandle As Integer = 0
    ''' <summary>
    ''' Argument for the pending action in m_EventHandle; for code 20 it is the account index passed
    ''' by ShowTradeLists.
    ''' </summary>
    Private m_EventParam As String = ""
    ''' <summary>
    ''' Last sub-menu key chosen under each main menu, indexed by the menu's digit (for example,
    ''' m_SelectSubName(3) holds "m3s2" after that item is chosen). The array has nine slots, 0 to
    ''' 8; setFormImage fills every slot with "m&lt;i&gt;s1" as the default.
    ''' </summary>
    Private m_SelectSubName(8) As String
    ''' <summary>
    ''' Key of the main menu currently shown; tabMM_SelectItem compares against it to ignore a
    ''' repeat selection of the same menu.
    ''' </summary>
    Private m_SelectMainName As String

    ''' <summary>
    ''' setFormImage must run first because it creates all the menu items that the timer later
    ''' selects. Calling SubMenuVisible("") hides every sub-menu strip until a main menu is chosen.
    ''' </summary>
    Private Sub BraroVanMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        setFormImage(gFile.MBookImagePath)
        SubMenuVisible("")
        tmrStart.Enabled = True
    End Sub
    ''' <summary>
    ''' Work is deferred from Load to this one-shot timer so the splash closes and the first menu is
    ''' selected only after the form is up. The timer disables itself first so the tick runs once.
    ''' </summary>
    Private Sub tmrStart_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrStart.Tick
        tmrStart.Enabled = False

        If gIsSplash = True Then
            ' CloseSplash's result is stored back into gIsSplash, so the flag keeps whatever state
            ' CloseSplash reports rather than being forced to False.
            gIsSplash = CloseSplash()
        End If
        ' Clearing the remembered main key ensures the guard in tabMM_SelectItem does not swallow
        ' the selection of mm2 that follows.
        m_SelectMainName = ""
        tabMM.SetItem("mm2")
    End Sub

    ''' <summary>
    ''' Shows the sub-menu strip that belongs to the chosen main menu and reselects its remembered
    ''' sub item, which in turn drives tabSubMenu_SelectItem. A repeated click on the menu already
    ''' shown returns at once, so the current page is not rebuilt.
    ''' </summary>
    Private Sub tabMM_SelectItem(ByVal key As String) Handles tabMM.SelectItem
        If m_SelectMainName = key Then Exit Sub

        SubMenuVisible(key)
        m_SelectMainName = key
        Select Case key
            Case "mm1"
                MsgBox("작업 중입니다....", MsgBoxStyle.Information, "닥터북")
            Case "mm2"
                ' Reselecting the remembered key (default "m2s1") reopens the page last used under
                ' this menu.
                tabSubMM2.SetItem(m_SelectSubName(2))
            Case "mm3"
                tabSubMM3.SetItem(m_SelectSubName(3))
            Case "mm4"
                MsgBox("작업 중입니다....", MsgBoxStyle.Information, "닥터북")
            Case "mm5"
                MsgBox("작업 중입니다....", MsgBoxStyle.Information, "닥터북")
            Case "mm6"
                MsgBox("작업 중입니다....", MsgBoxStyle.Information, "닥터북")
            Case "mm7"
                ' For mm7 and mm8 the remembered key is cleared before SetItem, so no settings or
                ' file dialog reopens when the menu is entered. If an empty key reaches
                ' tabSubMenu_SelectItem, nothing is stored and no case matches.
                m_SelectSubName(7) = ""
                tabSubMM7.SetItem(m_SelectSubName(7))
            Case Else
                m_SelectSubName(8) = ""
                tabSubMM8.SetItem(m_SelectSubName(8))
        End Select
    End Sub
    ''' <summary>
    ''' Single handler for all seven sub-menu strips. It records the chosen key for its main menu,
    ''' sets lblTitle.Text (and lblTitle.Tag for pages with a guide), and then opens the page. Keys
    ''' that do not set Tag leave the previous Tag in place, and btGuide_Click opens whatever Tag
    ''' holds.
    ''' </summary>
    Private Sub tabSubMenu_SelectItem(ByVal key As String) Handles tabSubMM8.SelectItem, tabSubMM7.SelectItem, tabSubMM6.SelectItem, tabSubMM5.SelectItem, tabSubMM4.SelectItem, tabSubMM3.SelectItem, tabSubMM2.SelectItem

        ' The main-menu digit is the second character of the key and is converted implicitly to
        ' the array index. For example, "m3s10" gives Substring(1, 1) = "3", so slot 3 stores
        ' "m3s10". This relies on main-menu numbers being one digit.
        If key <> "" Then m_SelectSubName(key.Substring(1, 1)) = key
        Select Case key
            Case "m2s1"
                lblTitle.Text = "장부/거래관리 > <b>장부 등록/조회</b>"
                lblTitle.Tag = "http://www.guide.example/guide/manual/guideM101.html"
                ' A new account form is created on each selection and handed to mdMDI as this
                ' window's child. Because frmAccount is WithEvents, assigning it also moves the
                ' event hookup to the new instance.
                frmAccount = New account
                mdMDI.SetChildForm(Me, frmAccount)
            Case "m2s2"
                lblTitle.Text = "장부/거래관리 > <b>거래보기</b>"
                lblTitle.Tag = "http://www.guide.example/guide/manual/guideM102.html"
                frmTrade = New Trade
                mdMDI.SetChildForm(Me, frmTrade)

            Case "m2s3"
                lblTitle.Text = "장부/거래관리 > <b>거래 가져오기</b>"

            Case "m2s4"
                lblTitle.Text = "장부/거래관리 > <b>원본데이터 편집</b>"

            Case "m3s1"
                lblTitle.Text = "매입/매출/경비관리 > <b>매출집계 및 분석</b>"
                lblTitle.Tag = "http://www.guide.example/guide/manual/guideM201.html"
                ' The three report pages share the Report form, which is told which page to build
                ' through rptFormName set to the sub-menu key.
                frmReport = New Report
                frmReport.rptFormName = key
                mdMDI.SetChildForm(Me, frmReport)

            Case "m3s2"
                lblTitle.Text = "매입/매출/경비관리 > <b>카드/현금영수증 매출집계</b>"
                lblTitle.Tag = "http://www.guide.example/guide/manual/guideM202.html"
                frmReport = New Report
                frmReport.rptFormName = key
                mdMDI.SetChildForm(Me, frmReport)

            Case "m3s3"
                lblTitle.Text = "매입/매출/경비관리 > <b>보험 매출집계</b>"
                lblTitle.Tag = "http://www.guide.example/guide/manual/guideM203.html"
                frmReport = New Report
                frmReport.rptFormName = key
                mdMDI.SetChildForm(Me, frmReport)

            Case "m3s4"
                lblTitle.Text = "매입/매출/경비관리 > <b>보험 연간지급내역</b>"

            Case "m3s5"
                lblTitle.Text = "매입/매출/경비관리 > <b>매입처 관리</b>"

            Case "m3s6"
                lblTitle.Text = "매입/매출/경비관리 > <b>매입처 월별통계</b>"

            Case "m3s7"
                lblTitle.Text = "매입/매출/경비관리 > <b>의약품 입고현황</b>"

            Case "m3s8"
                lblTitle.Text = "매입/매출/경비관리 > <b>경비분석</b>"

            Case "m3s9"
                lblTitle.Text = "매입/매출/경비관리 > <b>옵션별 경비 조회</b>"

            Case "m3s10"
                lblTitle.Text = "매입/매출/경비관리 > <b>경비 예산 목표관리</b>"

            Case "m4s1"
                lblTitle.Text = "현금 기준 관리 > <b>현금흐름 분석</b>"

            Case "m4s2"
                lblTitle.Text = "현금 기준 관리 > <b>월별 현금흐름</b>"

            Case "m4s3"
                lblTitle.Text = "현금 기준 관리 > <b>현금흐름 리스트</b>"

            Case "m5s1"
                lblTitle.Text = "보고서 > <b>기간별 손익결산</b>"

            Case "m5s2"
                lblTitle.Text = "보고서 > <b>월별 손익결산</b>"

            Case "m5s3"
                lblTitle.Text = "보고서 > <b>기간별 장부(잔액)</b>"

            Case "m5s4"
                lblTitle.Text = "보고서 > <b>기간별 장부(사용액)</b>"

            Case "m5s5"
                lblTitle.Text = "보고서 > <b>계정과목 원장</b>"

            Case "m5s6"
                lblTitle.Text = "보고서 > <b>손익계산서(기신고)</b>"

            Case "m7s1"
                lblTitle.Text = "설정/등록 > <b>소유자 등록</b>"
                ' Opens the owner list; gFile is handed over before the call.
                ShowOwnerLists()

            Case "m7s2"
                lblTitle.Text = "설정/등록 > <b>매입처 등록</b>"

            Case "m7s3"
                lblTitle.Text = "설정/등록 > <b>계정과목 등록</b>"
                ShowItemLists()

            Case "m7s4"
                lblTitle.Text = "설정/등록 > <b>태그 등록</b>"
                ShowTagLists()

            Case "m7s5"
                lblTitle.Text = "설정/등록 > <b>자동분류 설정</b>"
                ShowAutoLists()

            Case "m7s6"
                lblTitle.Text = "설정/등록 > <b>만료 제외설정</b>"

            Case "m7s7"
                lblTitle.Text = "설정/등록 > <b>권한 설정</b>"

            Case "m8s1"
                lblTitle.Text = "설정/등록 > <b>권한 설정</b>"

            Case "m8s2"
                lblTitle.Text = "파일/고객지원 > <b>파일열기</b>"

            Case "m8s3"
                lblTitle.Text = "파일/고객지원 > <b>파일보내기</b>"

            Case "m8s4"
                lblTitle.Text = "파일/고객지원 > <b>파일받기</b>"

            Case "m8s5"
                lblTitle.Text = "파일/고객지원 > <b>원격지원 요청</b>"
                lblTitle.Tag = "http://remote.example/support/"
                ' Sets Tag to the support address and opens it right away in Internet Explorer,
                ' rather than opening a child form.
                Process.Start("IExplore.exe", lblTitle.Tag)

            Case "m8s6"
                lblTitle.Text = "파일/고객지원 > <b>사용자 메뉴얼</b>"

            Case "m8s7"
                lblTitle.Text = "파일/고객지원 > <b>동영상 보기</b>"

            Case "m8s8"
                lblTitle.Text = "파일/고객지원 > <b>회원정보 수정</b>"
                ' The member-information dialog opens only after the password re-check in
                ' IsUserCheck succeeds.
                ShowMemberModify()

            Case "m8s9"
                lblTitle.Text = "파일/고객지원 > <b>보조 아이디 관리</b>"
                ShowSubIDManage()

        End Select
    End Sub
    ''' <summary>
    ''' The sub-ID dialog is open only to the main account: the login ID must equal the main ID, and
    ''' the password check must then pass. Otherwise a message is shown, or the method returns
    ''' without one if the password check is cancelled or fails.
    ''' </summary>
    Private Sub ShowSubIDManage()

        If gFile.MBookLoginID <> gFile.MBookID Then
            MsgBox("보조 아이디 사용자는 이용권한이 없습니다." & vbCrLf & "주 아이디로 로그인하세요.", vbInformation, "닥터북")
            Exit Sub
        End If

        If IsUserCheck() = False Then Exit Sub

        ' The dialog is shown modally, so Close and Dispose run only after the user dismisses it.
        Dim dlg As New sylaVio.dlgSubID
        dlg.dlgMFile = gFile
        dlg.ShowDialog(Me)
        dlg.Close()
        dlg.Dispose()
    End Sub
    Private Sub ShowMemberModify()

        If IsUserCheck() = False Then Exit Sub

        Dim dlg As New sylaVio.dlgMember
        dlg.dlgMFile = gFile
        dlg.ShowDialog(Me)
        dlg.Close()
        dlg.Dispose()
    End Sub
    ''' <summary>
    ''' Shows a modal password prompt, giving it the current login password to compare against, and
    ''' returns the dialog's dlgIsConfirmed flag. It returns False if the dialog was dismissed
    ''' without confirming. The dialog is disposed before returning, so only the copied flag is
    ''' used.
    ''' </summary>
    Private Function IsUserCheck() As Boolean
        Dim rev As Boolean = False
        Dim dlg As New sylaVio.dlgUserPassCheck
        dlg.dlgAppImagePath = gFile.MBookImagePath
        dlg.dlgAppPass = gFile.MBookLoginPWD
        dlg.ShowDialog(Me)
        rev = dlg.dlgIsConfirmed
        dlg.Close()
        dlg.Dispose()
        Return rev
    End Function
    ''' <summary>
    ''' Makes at most one sub-menu strip visible: the strip whose main key equals strKey. An empty
    ''' key, "mm1", or any unknown key hides all seven. The return value is always True.
    ''' </summary>
    Private Function SubMenuVisible(ByVal strKey As String) As Boolean
        tabSubMM2.Visible = strKey = "mm2"
        tabSubMM3.Visible = strKey = "mm3"
        tabSubMM4.Visible = strKey = "mm4"
        tabSubMM5.Visible = strKey = "mm5"
        tabSubMM6.Visible = strKey = "mm6"
        tabSubMM7.Visible = strKey = "mm7"
        tabSubMM8.Visible = strKey = "mm8"
        Return True
    End Function

    ''' <summary>
    ''' Loads the window icon, the logo, and the up/down images for every menu item and toolbar
    ''' button from the image folder, and resets the remembered menu selections. Any missing image
    ''' file makes Image.FromFile throw, which stops the load.
    ''' </summary>
    Private Sub setFormImage(ByVal strImagePath As String)
        Dim sImgPath As String
        Dim i As Integer
        ' All menu and button images are read from the "gnb" subfolder of the given image path.
        sImgPath = strImagePath & "/gnb/"
        Me.Icon = New Icon(strImagePath & "/service.ico")
        picLogo.Image = Image.FromFile(strImagePath & "/gnb/" & "img_logo.png")

        '------
        'menu
        '------

        For i = 0 To 8
            ' Default sub item for each main menu is its first entry; for example, i = 2 gives
            ' "m2s1", which is what selecting mm2 at startup opens.
            m_SelectSubName(i) = "m" & i.ToString & "s1"
        Next
        m_SelectMainName = ""

        With tabMM
            .ImageInterval = 10
            ' Each item is given three images: the up image, then the down image passed twice for
            ' the remaining two image arguments.
            .Add("mm1", Drawing.Image.FromFile(sImgPath & "g_home_main_up.png"), Drawing.Image.FromFile(sImgPath & "g_home_main_dn.png"), Drawing.Image.FromFile(sImgPath & "g_home_main_dn.png"))
            .Add("mm2", Drawing.Image.FromFile(sImgPath & "g_account_main_up.png"), Drawing.Image.FromFile(sImgPath & "g_account_main_dn.png"), Drawing.Image.FromFile(sImgPath & "g_account_main_dn.png"))
            .Add("mm3", Drawing.Image.FromFile(sImgPath & "g_sales_purchase_main_up.png"), Drawing.Image.FromFile(sImgPath & "g_sales_purchase_main_dn.png"), Drawing.Image.FromFile(sImgPath & "g_sales_purchase_main_dn.png"))
            .Add("mm4", Drawing.Image.FromFile(sImgPath & "g_cash_base_main_up.png"), Drawing.Image.FromFile(sImgPath & "g_cash_base_main_dn.png"), Drawing.Image.FromFile(sImgPath & "g_cash_base_main_dn.png"))
            .Add("mm5", Drawing.Image.FromFile(sImgPath & "g_report_main_up.png"), Drawing.Image.FromFile(sImgPath & "g_report_main_dn.png"), Drawing.Image.FromFile(sImgPath & "g_report_main_dn.png"))
            .Add("mm6", Drawing.Image.FromFile(sImgPath & "g_declaration_main_up.png"), Drawing.Image.FromFile(sImgPath & "g_declaration_main_dn.png"), Drawing.Image.FromFile(sImgPath & "g_declaration_main_dn.png"))
            .Add("mm7", Drawing.Image.FromFile(sImgPath & "g_setting_main_up.png"), Drawing.Image.FromFile(sImgPath & "g_setting_main_dn.png"), Drawing.Image.FromFile(sImgPath & "g_setting_main_dn.png"))
            .Add("mm8", Drawing.Image.FromFile(sImgPath & "g_file_cs_main_up.png"), Drawing.Image.FromFile(sImgPath & "g_file_cs_main_dn.png"), Drawing.Image.FromFile(sImgPath & "g_file_cs_main_dn.png"))
        End With

        With tabSubMM2
            .ImageInterval = 10
            .Add("m2s1", Drawing.Image.FromFile(sImgPath & "g_account_sub1_up.png"), Drawing.Image.FromFile(sImgPath & "g_account_sub1_dn.png"), Drawing.Image.FromFile(sImgPath & "g_account_sub1_dn.png"))
            .Add("m2s2", Drawing.Image.FromFile(sImgPath & "g_account_sub2_up.png"), Drawing.Image.FromFile(sImgPath & "g_account_sub2_dn.png"), Drawing.Image.FromFile(sImgPath & "g_account_sub2_dn.png"))
            .Add("m2s3", Drawing.Image.FromFile(sImgPath & "g_account_sub3_up.png"), Drawing.Image.FromFile(sImgPath & "g_account_sub3_dn.png"), Drawing.Image.FromFile(sImgPath & "g_account_sub3_dn.png"))
            .Add("m2s4", Drawing.Image.FromFile(sImgPath & "g_account_sub4_up.png"), Drawing.Image.FromFile(sImgPath & "g_account_sub4_dn.png"), Drawing.Image.FromFile(sImgPath & "g_account_sub4_dn.png"))
        End With

        With tabSubMM3
            .ImageInterval = 10
            .Add("m3s1", Drawing.Image.FromFile(sImgPath & "g_sales_purchase_sub1_up.png"), Drawing.Image.FromFile(sImgPath & "g_sales_purchase_sub1_dn.png"), Drawing.Image.FromFile(sImgPath & "g_sales_purchase_sub1_dn.png"))
            .Add("m3s2", Drawing.Image.FromFile(sImgPath & "g_sales_purchase_sub2_up.png"), Drawing.Image.FromFile(sImgPath & "g_sales_purchase_sub2_dn.png"), Drawing.Image.FromFile(sImgPath & "g_sales_purchase_sub2_dn.png"))
            .Add("m3s3", Drawing.Image.FromFile(sImgPath & "g_sales_purchase_sub3_up.png"), Drawing.Image.FromFile(sImgPath & "g_sales_purchase_sub3_dn.png"), Drawing.Image.FromFile(sImgPath & "g_sales_purchase_sub3_dn.png"))
            .Add("m3s5", Drawing.Image.FromFile(sImgPath & "g_sales_purchase_sub5_up.png"), Drawing.Image.FromFile(sImgPath & "g_sales_purchase_sub5_dn.png"), Drawing.Image.FromFile(sImgPath & "g_sales_purchase_sub5_dn.png"))
            .Add("m3s6", Drawing.Image.FromFile(sImgPath & "g_sales_purchase_sub6_up.png"), Drawing.Image.FromFile(sImgPath & "g_sales_purchase_sub6_dn.png"), Drawing.Image.FromFile(sImgPath & "g_sales_purchase_sub6_dn.png"))
            .Add("m3s8", Drawing.Image.FromFile(sImgPath & "g_sales_purchase_sub8_up.png"), Drawing.Image.FromFile(sImgPath & "g_sales_purchase_sub8_dn.png"), Drawing.Image.FromFile(sImgPath & "g_sales_purchase_sub8_dn.png"))
            .Add("m3s9", Drawing.Image.FromFile(sImgPath & "g_sales_purchase_sub9_up.png"), Drawing.Image.FromFile(sImgPath & "g_sales_purchase_sub9_dn.png"), Drawing.Image.FromFile(sImgPath & "g_sales_purchase_sub9_dn.png"))
            .Add("m3s10", Drawing.Image.FromFile(sImgPath & "g_sales_purchase_sub10_up.png"), Drawing.Image.FromFile(sImgPath & "g_sales_purchase_sub10_dn.png"), Drawing.Image.FromFile(sImgPath & "g_sales_purchase_sub10_dn.png"))
        End With

        With tabSubMM4
            .ImageInterval = 10
            .Add("m4s1", Drawing.Image.FromFile(sImgPath & "g_cash_base_sub1_up.png"), Drawing.Image.FromFile(sImgPath & "g_cash_base_sub1_dn.png"), Drawing.Image.FromFile(sImgPath & "g_cash_base_sub1_dn.png"))
            .Add("m4s2", Drawing.Image.FromFile(sImgPath & "g_cash_base_sub2_up.png"), Drawing.Image.FromFile(sImgPath & "g_cash_base_sub2_dn.png"), Drawing.Image.FromFile(sImgPath & "g_cash_base_sub2_dn.png"))
            .Add("m4s3", Drawing.Image.FromFile(sImgPath & "g_cash_base_sub3_up.png"), Drawing.Image.FromFile(sImgPath & "g_cash_base_sub3_dn.png"), Drawing.Image.FromFile(sImgPath & "g_cash_base_sub3_dn.png"))
        End With

        With tabSubMM5
            .ImageInterval = 10
            .Add("m5s1", Drawing.Image.FromFile(sImgPath & "g_report_sub1_up.png"), Drawing.Image.FromFile(sImgPath & "g_report_sub1_dn.png"), Drawing.Image.FromFile(sImgPath & "g_report_sub1_dn.png"))
            .Add("m5s2", Drawing.Image.FromFile(sImgPath & "g_report_sub2_up.png"), Drawing.Image.FromFile(sImgPath & "g_report_sub2_dn.png"), Drawing.Image.FromFile(sImgPath & "g_report_sub2_dn.png"))
            .Add("m5s3", Drawing.Image.FromFile(sImgPath & "g_report_sub3_up.png"), Drawing.Image.FromFile(sImgPath & "g_report_sub3_dn.png"), Drawing.Image.FromFile(sImgPath & "g_report_sub3_dn.png"))
            .Add("m5s4", Drawing.Image.FromFile(sImgPath & "g_report_sub4_up.png"), Drawing.Image.FromFile(sImgPath & "g_report_sub4_dn.png"), Drawing.Image.FromFile(sImgPath & "g_report_sub4_dn.png"))
            .Add("m5s5", Drawing.Image.FromFile(sImgPath & "g_report_sub5_up.png"), Drawing.Image.FromFile(sImgPath & "g_report_sub5_dn.png"), Drawing.Image.FromFile(sImgPath & "g_report_sub5_dn.png"))
            .Add("m5s6", Drawing.Image.FromFile(sImgPath & "g_report_sub6_up.png"), Drawing.Image.FromFile(sImgPath & "g_report_sub6_dn.png"), Drawing.Image.FromFile(sImgPath & "g_report_sub6_dn.png"))
        End With

        With tabSubMM6
            .ImageInterval = 10
            .Add("m6s1", Drawing.Image.FromFile(sImgPath & "g_declaration_sub1_up.png"), Drawing.Image.FromFile(sImgPath & "g_declaration_sub1_dn.png"), Drawing.Image.FromFile(sImgPath & "g_declaration_sub1_dn.png"))
            .Add("m6s2", Drawing.Image.FromFile(sImgPath & "g_declaration_sub2_up.png"), Drawing.Image.FromFile(sImgPath & "g_declaration_sub2_dn.png"), Drawing.Image.FromFile(sImgPath & "g_declaration_sub2_dn.png"))
            .Add("m6s3", Drawing.Image.FromFile(sImgPath & "g_declaration_sub3_up.png"), Drawing.Image.FromFile(sImgPath & "g_declaration_sub3_dn.png"), Drawing.Image.FromFile(sImgPath & "g_declaration_sub3_dn.png"))
            .Add("m6s4", Drawing.Image.FromFile(sImgPath & "g_declaration_sub4_up.png"), Drawing.Image.FromFile(sImgPath & "g_declaration_sub4_dn.png"), Drawing.Image.FromFile(sImgPath & "g_declaration_sub4_dn.png"))
            .Add("m6s5", Drawing.Image.FromFile(sImgPath & "g_declaration_sub5_up.png"), Drawing.Image.FromFile(sImgPath & "g_declaration_sub5_dn.png"), Drawing.Image.FromFile(sImgPath & "g_declaration_sub5_dn.png"))
            .Add("m6s6", Drawing.Image.FromFile(sImgPath & "g_declaration_sub6_up.png"), Drawing.Image.FromFile(sImgPath & "g_declaration_sub6_dn.png"), Drawing.Image.FromFile(sImgPath & "g_declaration_sub6_dn.png"))
            .Add("m6s7", Drawing.Image.FromFile(sImgPath & "g_declaration_sub7_up.png"), Drawing.Image.FromFile(sImgPath & "g_declaration_sub7_dn.png"), Drawing.Image.FromFile(sImgPath & "g_declaration_sub7_dn.png"))
            .Add("m6s8", Drawing.Image.FromFile(sImgPath & "g_declaration_sub8_up.png"), Drawing.Image.FromFile(sImgPath & "g_declaration_sub8_dn.png"), Drawing.Image.FromFile(sImgPath & "g_declaration_sub8_dn.png"))
        End With

        With tabSubMM7
            .ImageInterval = 10
            .Add("m7s1", Drawing.Image.FromFile(sImgPath & "g_setting_sub1_up.png"), Drawing.Image.FromFile(sImgPath & "g_setting_sub1_dn.png"), Drawing.Image.FromFile(sImgPath & "g_setting_sub1_dn.png"))
            .Add("m7s2", Drawing.Image.FromFile(sImgPath & "g_setting_sub2_up.png"), Drawing.Image.FromFile(sImgPath & "g_setting_sub2_dn.png"), Drawing.Image.FromFile(sImgPath & "g_setting_sub2_dn.png"))
            .Add("m7s3", Drawing.Image.FromFile(sImgPath & "g_setting_sub3_up.png"), Drawing.Image.FromFile(sImgPath & "g_setting_sub3_dn.png"), Drawing.Image.FromFile(sImgPath & "g_setting_sub3_dn.png"))
            .Add("m7s4", Drawing.Image.FromFile(sImgPath & "g_setting_sub4_up.png"), Drawing.Image.FromFile(sImgPath & "g_setting_sub4_dn.png"), Drawing.Image.FromFile(sImgPath & "g_setting_sub4_dn.png"))
            .Add("m7s5", Drawing.Image.FromFile(sImgPath & "g_setting_sub5_up.png"), Drawing.Image.FromFile(sImgPath & "g_setting_sub5_dn.png"), Drawing.Image.FromFile(sImgPath & "g_setting_sub5_dn.png"))
            .Add("m7s6", Drawing.Image.FromFile(sImgPath & "g_setting_sub6_up.png"), Drawing.Image.FromFile(sImgPath & "g_setting_sub6_dn.png"), Drawing.Image.FromFile(sImgPath & "g_setting_sub6_dn.png"))
            .Add("m7s7", Drawing.Image.FromFile(sImgPath & "g_setting_sub7_up.png"), Drawing.Image.FromFile(sImgPath & "g_setting_sub7_dn.png"), Drawing.Image.FromFile(sImgPath & "g_setting_sub7_dn.png"))
        End With

        With tabSubMM8
            .ImageInterval = 10
            .Add("m8s1", Drawing.Image.FromFile(sImgPath & "g_file_cs_sub1_up.png"), Drawing.Image.FromFile(sImgPath & "g_file_cs_sub1_dn.png"), Drawing.Image.FromFile(sImgPath & "g_file_cs_sub1_dn.png"))
            .Add("m8s2", Drawing.Image.FromFile(sImgPath & "g_file_cs_sub2_up.png"), Drawing.Image.FromFile(sImgPath & "g_file_cs_sub2_dn.png"), Drawing.Image.FromFile(sImgPath & "g_file_cs_sub2_dn.png"))
            .Add("m8s3", Drawing.Image.FromFile(sImgPath & "g_file_cs_sub3_up.png"), Drawing.Image.FromFile(sImgPath & "g_file_cs_sub3_dn.png"), Drawing.Image.FromFile(sImgPath & "g_file_cs_sub3_dn.png"))
            .Add("m8s4", Drawing.Image.FromFile(sImgPath & "g_file_cs_sub4_up.png"), Drawing.Image.FromFile(sImgPath & "g_file_cs_sub4_dn.png"), Drawing.Image.FromFile(sImgPath & "g_file_cs_sub4_dn.png"))
            .Add("m8s5", Drawing.Image.FromFile(sImgPath & "g_file_cs_sub5_up.png"), Drawing.Image.FromFile(sImgPath & "g_file_cs_sub5_dn.png"), Drawing.Image.FromFile(sImgPath & "g_file_cs_sub5_dn.png"))
            .Add("m8s6", Drawing.Image.FromFile(sImgPath & "g_file_cs_sub6_up.png"), Drawing.Image.FromFile(sImgPath & "g_file_cs_sub6_dn.png"), Drawing.Image.FromFile(sImgPath & "g_file_cs_sub6_dn.png"))
            .Add("m8s7", Drawing.Image.FromFile(sImgPath & "g_file_cs_sub7_up.png"), Drawing.Image.FromFile(sImgPath & "g_file_cs_sub7_dn.png"), Drawing.Image.FromFile(sImgPath & "g_file_cs_sub7_dn.png"))
            .Add("m8s8", Drawing.Image.FromFile(sImgPath & "g_file_cs_sub8_up.png"), Drawing.Image.FromFile(sImgPath & "g_file_cs_sub8_dn.png"), Drawing.Image.FromFile(sImgPath & "g_file_cs_sub8_dn.png"))
            .Add("m8s9", Drawing.Image.FromFile(sImgPath & "g_file_cs_sub9_up.png"), Drawing.Image.FromFile(sImgPath & "g_file_cs_sub9_dn.png"), Drawing.Image.FromFile(sImgPath & "g_file_cs_sub9_dn.png"))
        End With

        ' Each toolbar button's Tag holds the base image name; "_up.png" is appended here, and the
        ' mouse handlers swap between "_up" and "_dn" using the same Tag.
        btFindTrade.BackgroundImage = Drawing.Image.FromFile(sImgPath & btFindTrade.Tag & "_up.png")
        btFileSave.BackgroundImage = Drawing.Image.FromFile(sImgPath & btFileSave.Tag & "_up.png")
        btPrint.BackgroundImage = Drawing.Image.FromFile(sImgPath & btPrint.Tag & "_up.png")
        btGuide.BackgroundImage = Drawing.Image.FromFile(sImgPath & btGuide.Tag & "_up.png")

    End Sub
    Private Sub ShowOwnerLists()
        Dim clsOwner As New braroVanOwner.cOwner

        clsOwner.mbFile = gFile
        ' The cOwner instance is dropped after the call returns.
        clsOwner.ShowOwnerLits(False, Nothing)
        clsOwner = Nothing
    End Sub

    Private Sub ShowItemLists()
        ' Shown modally with the shared gFile, then closed once the user dismisses it.
        Dim f As dlgItemLists

        f = New dlgItemLists
        With f
            .dlgMFile = gFile
            .ShowDialog(Me)
        End With
        f.Close()
        f = Nothing
    End Sub

    Private Sub ShowTagLists()
        Dim f As dlgTagLists

        f = New dlgTagLists
        With f
            .dlgMFile = gFile
            .ShowDialog(Me)
        End With
        f.Close()
        f = Nothing
    End Sub
    Private Sub ShowAutoLists()
        Dim f As New dlgAutoLists
        f.dlgMFile = gFile
        f.ShowDialog(Me)
        f.Close()
        f = Nothing
    End Sub

    '=======================================================
    'Event 
    '=======================================================
    Private Sub frmAccount_SelectedAccount(ByVal idx As String) Handles frmAccount.SelectedAccount
        ' Selecting an account only records its index in the shared gTradeForm, where the trade
        ' page reads it when it opens.
        gTradeForm.iAccountIDX = idx
    End Sub

    ''' <summary>
    ''' Opening the trade list is not done inside the account form's event. The request is stored
    ''' and handled on the next tmrEvent tick, after this handler and the account form's raising
    ''' code have returned.
    ''' </summary>
    Private Sub frmAccount_ShowTradeLists(ByVal idx As String) Handles frmAccount.ShowTradeLists
        m_EventHandle = 20
        m_EventParam = idx
        tmrEvent.Enabled = True
    End Sub

    Private Sub tmrEvent_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrEvent.Tick

        ' The timer is stopped first so each queued action runs once. m_EventHandle is not reset,
        ' so the value stays until the next event overwrites it.
        tmrEvent.Enabled = False
        Select Case m_EventHandle
            Case 20 'frmAccount_ShowTradeLists
                ' Any existing trade form is closed before a new one is created, so the page
                ' starts from the newly chosen account.
                If Not frmTrade Is Nothing Then
                    Call frmTrade.Close()
                    frmTrade = Nothing
                End If
                frmTrade = New Trade
                ' The chosen account is set and the trade selection cleared in gTradeForm before
                ' the menu switch, because selecting "m2s2" opens the trade page, which reads
                ' these values.
                gTradeForm.iAccountIDX = m_EventParam
                gTradeForm.iTradeIDX = ""
                tabSubMM2.SetItem("m2s2")
        End Select
    End Sub

    ''' <summary>
    ''' Pressed look for any toolbar button: loads the "_dn" image named by the button's Tag and
    ''' disposes the image it replaces so repeated clicks do not pile up undisposed bitmaps. sender
    ''' is used late-bound, so this works for every button listed in Handles.
    ''' </summary>
    Private Sub bt_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btFindTrade.MouseDown, btFileSave.MouseDown, btPrint.MouseDown, btGuide.MouseDown
        Dim oldImage As Drawing.Image = sender.BackgroundImage
        sender.BackgroundImage = Drawing.Image.FromFile(gFile.MBookImagePath & "/gnb/" & sender.tag & "_dn.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    ''' <summary>
    ''' Restores the "_up" image on release and disposes the pressed image in the same way.
    ''' </summary>
    Private Sub bt_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btFindTrade.MouseUp, btFileSave.MouseUp, btPrint.MouseUp, btGuide.MouseUp
        Dim oldImage As Drawing.Image = sender.BackgroundImage
        sender.BackgroundImage = Drawing.Image.FromFile(gFile.MBookImagePath & "/gnb/" & sender.tag & "_up.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub
    ''' <summary>
    ''' Opens the guide address stored in lblTitle.Tag by the last sub-menu that set one.
    ''' </summary>
    Private Sub btGuide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btGuide.Click
        Process.Start("IExplore.exe", lblTitle.Tag)
    End Sub
End Class
