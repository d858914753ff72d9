''' <summary>
''' One wizard step. The form is hidden, not closed, so the caller can still read dlgStep and the
''' owner properties afterwards. Closing without a button leaves dlgStep at its last value, which is
''' -1 on first show.
''' </summary>
Friend Class dlgStepOwner

    ''' <summary>
    ''' 사용을 위한 파일관리 CMB 개체
    ''' </summary>
    ''' <remarks></remarks>
    Friend Property dlgFile As sylaVio.cMBFile

    ''' <summary>
    ''' 팝업 전 선택한 소유자 고유번호입니다.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Property dlgOwnerIDX As String = ""

    ''' <summary>
    ''' 팝업 전 선택한 소유자 구분(0:미분류,1:개인,2:사업자) 입니다.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Property dlgBizType As Integer = 0

    ''' <summary>
    ''' 개인(계좌주명) 또는 법인(사업자명)을 나타냅니다.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Property dlgOwnerName As String = ""

    ''' <summary>
    ''' 소유자 유형(1=거래내역으로 등록한 사용자, 2=사용자 수동등록)
    ''' </summary>
    ''' <remarks></remarks>
    Friend Property dlgOwnerType As Integer = 0

    ''' <summary>
    ''' 소유자 고유번호(개인=생년월일, 사업자=사업자 번호)
    ''' </summary>
    ''' <remarks></remarks>
    Friend Property dlgOwnerSID As String = ""

    ''' <summary>
    ''' 0=이전, 2=다음, -1=취소 값을 가지며 폼이 종료될 때의 상태를 돌려받습니다.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Property dlgStep As Integer = -1

    ''' <summary>
    ''' 폼의 제목을 입력받습니다.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Property dlgTitle As String = ""


    ''' <summary>
    ''' 폼 로드
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub From_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '제목을 설정합니다.
        lblAccountType.Text = "장부종류선택" & "<br><color='white'>(" & dlgTitle & ")</color>"

        '폼 이미지 로드
        Call FormImage()

        ' ucIsBizType becomes True for both 1 and 2; only 0 gives False. All settings are assigned
        ' before ucLoadOwner is called.
        With ucOwnerSelect
            '팝업소유자를 위한 서브 컨트롤 할당
            .ucMFile = dlgFile

            '팝업 전에 선택한 소유자가 있는 경우
            .ucSelectOwnerIDX = dlgOwnerIDX

            '팝업에서는 소유자 선택모드만 있으므로
            .ucIsSelectMode = True

            '장부종류를 선택 후 추가되므로 사업자 여부 지정
            .ucIsBizType = (dlgBizType > 0) '0보다 크면

            '소유자 리스트 로드
            .ucLoadOwner()
        End With
    End Sub
    ''' <summary>
    ''' 이전 버튼 클릭
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btPrev_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btPrev.Click
        '폼 종료상태를 이전으로 설정합니다.
        dlgStep = 0
        '현재폼을 닫습니다.
        Me.Close()
    End Sub

    ''' <summary>
    ''' 다음 버튼 클릭
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btNext.Click

        '소유자 선택여부 확인
        If ucOwnerSelect.ucGetSelectOwner() = "" Then
            MsgBox("소유주 목록에서 장부 소유주를 선택하세요.", MsgBoxStyle.Information, "소유주 선택")
            ' Leaving here keeps dlgStep unchanged and the form open, so the user can still pick
            ' an owner.
            Exit Sub
        End If
        '소유자 값을 돌려받습니다.
        dlgOwnerIDX = ucOwnerSelect.ucSelectOwnerIDX
        ' The owner values are copied only on Next. Prev and Cancel keep the values from before,
        ' and dlgBizType is never updated here.
        dlgOwnerName = ucOwnerSelect.ucSelectOwnerName
        dlgOwnerSID = ucOwnerSelect.ucSelectOwnerSID
        dlgOwnerType = ucOwnerSelect.ucSelectOwnerType

        '폼 종료상태를 다음으로 설정합니다.
        dlgStep = 2
        '현재폼을 닫습니다.
        Me.Close()
    End Sub

    ''' <summary>
    ''' 취소 버튼 클릭
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btCancel.Click
        '폼 종료상태를 취소로 설정합니다.
        dlgStep = -1
        '현재폼을 닫습니다.
        Me.Close()
    End Sub

    ''' <summary>
    ''' 폼 이미지 로드
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FormImage()

        ' dlgFile must be set before the form loads. Image.FromFile throws if a file is missing.
        Me.Icon = New System.Drawing.Icon(dlgFile.MBookImagePath & "/service.ico")
        ' The Tag gives the file name, e.g. "bt_previous_pop" becomes
        ' "\btn\bt_previous_pop_up.png" under MBookImagePath.
        btPrev.BackgroundImage = Image.FromFile(dlgFile.MBookImagePath & "/btn/" & btPrev.Tag & "_up.png")
        btNext.BackgroundImage = Image.FromFile(dlgFile.MBookImagePath & "/btn/" & btNext.Tag & "_up.png")
        btCancel.BackgroundImage = Image.FromFile(dlgFile.MBookImagePath & "/btn/" & btCancel.Tag & "_up.png")
    End Sub

    ''' <summary>
    ''' 버튼 이벤트(마우스 클릭)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub bt_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btCancel.MouseDown, btNext.MouseDown, btPrev.MouseDown
        ' sender is an Object, so BackgroundImage and tag are resolved by late binding.
        Dim oldImage As Image = sender.BackgroundImage
        sender.BackgroundImage = Image.FromFile(dlgFile.MBookImagePath & "/btn/" & sender.tag & "_dn.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    ''' <summary>
    ''' 버튼 이벤트(마우스 클릭해제)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub bt_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btCancel.MouseUp, btNext.MouseUp, btPrev.MouseUp
        Dim oldImage As Image = sender.BackgroundImage
        sender.BackgroundImage = Image.FromFile(dlgFile.MBookImagePath & "/btn/" & sender.tag & "_up.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

End Class
