' Starts the program and runs startup steps in a fixed order. InitApp logs in and creates, opens
' and backs up the accounting file held in gFile. Then the splash is shown, default data is seeded
' and owner registration is checked, and only after that does the main window run modally. Seeding
' and the owner check use gFile's connection, so InitApp must succeed first. Any failed step calls
' appEnd to close that connection and ends the process.
Imports System.Threading

Module mdmain
    Friend gFile As sylaVio.cMBFile               '회계파일 클래스 객체
    Friend gFindAccountLists As String = "all"          '자금계좌 찾기 방식
    Friend gIsSplash As Boolean = False                 '==0 기존 등록 사용자 ==True 무료 사용자

    '컨텍스트 설정
    Friend gTradeForm As FORMTRADE = New FORMTRADE

    Friend Structure FORMTRADE
        Public iAccountIDX As String
        Public iTradeIDX As String
        Public iInsuType As Integer
    End Structure

    <STAThread()>
    Public Sub Main(ByVal args As String())
        Dim strStartExec As String = ""

        ' Started with no arguments, the program waits one second, launches Start.exe from the
        ' current directory and exits, so it continues only when it is given at least one
        ' argument.
        If args.Length = 0 Then
            strStartExec = CurDir() & "/Start.exe"

            Thread.Sleep(1000)
            Process.Start(strStartExec)
            End
        End If


        If InitApp() = False Then
            appEnd()
            End
        End If

        gTradeForm.iAccountIDX = ""
        gTradeForm.iTradeIDX = ""
        gTradeForm.iInsuType = 0

        ' IsOwnerCheck reads this value and calls CloseSplash when it is True, before it shows the
        ' intro and owner dialogs.
        gIsSplash = mdSplash.ShowSplash()

        If mdMig.setDefaultValues() = False Then
            MsgBox("초기데이터 생성을 하지 못했습니다. 문제가 지속되면 02-555-0100로 문의 바랍니다.", MsgBoxStyle.Critical, "elvaNo")
            appEnd()
            End
        End If

        If IsOwnerCheck() = False Then
            appEnd()
            End
        End If


        BraroVanMain.ShowDialog()
        Try
            BraroVanMain.Close()
            BraroVanMain.Dispose()
        Catch ex As Exception
        Finally
            appEnd()
        End Try

        ' A successful Kill ends the process immediately, so the End after it runs only if Kill
        ' failed, since that failure is ignored.
        MainProcessKill()
        End
    End Sub

    Private Sub MainProcessKill()
        Dim mainPro As Process = Process.GetCurrentProcess()

        If mainPro Is Nothing Then
            Return
        End If

        Try
            mainPro.Kill()
        Catch ex As Exception
        End Try
    End Sub

    '업무용 파일 생성/설정작업
    Private Function InitApp() As Boolean

        gFile = New sylaVio.cMBFile
        ' ServiceName is the lowercased company ID, and it is later used as the title of the
        ' owner-required message.
        gFile.ServiceName = LCase(getCompanyID())

        '로그인창 보임(세금계산 데이터만 사용)
        If gFile.ShowLogin() = False Then
            Return False
        End If

        '-----------------------------------------
        '업무용 회계파일 생성, 업무용 사용자 로그인 정보 저장
        '자금계좌 업무디비 회사코드도 저장
        '-----------------------------------------

        If gFile.CreateUserDataFile("") = False Then
            Return False
        End If

        If gFile.MBookFileOpen() = False Then
            Return False
        End If

        If gFile.SaveUserInfo(gFile.MBookCon) = False Then
            Return False
        End If

        If gFile.UserDataBackUp("", True) = False Then
            Return False
        End If

        Return True
    End Function

    '소유주 등록 유무 확인-------------
    Private Function IsOwnerCheck() As Boolean
        IsOwnerCheck = False

        Dim objOwnCHk As New braroVanOwner.cOwner
        objOwnCHk.mbFile = gFile

        ' With no registered owner, the user sees the intro dialog and must register one.
        ' Cancelling returns False, and Main then closes the file and exits.
        If objOwnCHk.IsOwnerExists() = False Then
            If gIsSplash = True Then
                gIsSplash = mdSplash.CloseSplash()
            End If

            ShowIntro()

            '소유주 정보를 등록
            If objOwnCHk.ShowOwnerLits(False, Nothing) = False Then
                MsgBox("소유주는 반드시 등록되어 있어야 합니다. 소유주 등록을 취소했기에 프로그램을 종료합니다.", MsgBoxStyle.Information, gFile.ServiceName)
                IsOwnerCheck = False
            Else
                IsOwnerCheck = True
            End If
        Else
            IsOwnerCheck = True
        End If

        objOwnCHk = Nothing

    End Function

    Private Sub ShowIntro()
        Dim objMyIntro As New dlgIntro1

        objMyIntro.ShowDialog()
        objMyIntro.Close()
        objMyIntro.Dispose()

    End Sub

    '기존사용자(전산회계, 세금계산 병행 사용) 이거나 
    '전산세무 데이타만 사용하던 경우
    Private Function UserSetPath() As Boolean
        UserSetPath = False

    End Function

    '전산세무 데이타만 사용 경우
    Private Function UserCertity(ByVal strName As String, ByRef strPath As String) As Boolean
        UserCertity = False

    End Function

    Private Sub appEnd()
        Try
            ' Any error here is ignored; if Close throws, the two references below are not
            ' cleared.
            gFile.MBookCon.Close()
            gFile.MBookCon = Nothing
            gFile = Nothing
        Catch ex As Exception
        End Try

    End Sub

End Module
