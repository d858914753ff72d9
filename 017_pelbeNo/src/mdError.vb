''' <summary>
''' Two stateless lookup functions turn internal codes into Korean messages for the user.
''' SetStatusMessage maps a processing-step keyword to a progress message. SetErrorMessage maps a
''' numeric error code to an explanation. The calls share no state and can be made in any order.
''' Each function returns its text by assigning to the function name inside a Select Case. Keys with
''' no Case fall through to Case Else: the caller's own text for steps, and a generic "unknown
''' error" text for codes.
''' </summary>
Module mdError

    ''' <summary>
    ''' Step keys are matched exactly, as Select Case compares strings under the module's Option
    ''' Compare setting, so a key with different casing or extra spaces falls to Case Else.
    ''' strSendMsg is read in only two places: the ONLOGIN override and the Case Else fallback.
    ''' Examples: ("ONLOGIN", "") gives the default login text, ("ONLOGIN", "abc") gives "abc", and
    ''' ("XYZ", "abc") gives "abc".
    ''' </summary>
    Friend Function SetStatusMessage(ByVal strStep As String, ByVal strSendMsg As String) As String
        Select Case strStep
            Case "ONACCOUNTLISTS" : SetStatusMessage = "전체 계좌를 조회 합니다."
            Case "ONACCOUNTBALANCE" : SetStatusMessage = "잔액을 조회하고 있습니다."
            Case "ONBUYLISTS" : SetStatusMessage = "매입 내역을 조회하고 있습니다."
            Case "ONDEMANDBASE" : SetStatusMessage = "청구서 내역을 불러오고 있습니다."
            Case "ONHANDSHAKE" : SetStatusMessage = "통신모듈을 활성화하고 있습니다."
            Case "ONLOGIN"
                SetStatusMessage = "로그인하고 있습니다."
                ' Non-empty caller text replaces the default login message. In Visual Basic,
                ' Nothing compares equal to "", so passing Nothing also keeps the default.
                If Not strSendMsg = "" Then SetStatusMessage = strSendMsg
            ' The card login step always returns the fixed login text and ignores strSendMsg,
            ' unlike ONLOGIN above.
            Case "ONLOGIN_CARD" : SetStatusMessage = "로그인하고 있습니다."
            Case "ONREADY" : SetStatusMessage = "등록/조회 작업을 위한 준비 중입니다."
            Case "ONSIGNCONFIRM" : SetStatusMessage = "인증서 정보를 확인하고 있습니다."
            Case "ONTRADELISTS" : SetStatusMessage = "거래내역을 조회하고 있습니다."
            Case "ONTRADELISTS_NEXT" : SetStatusMessage = "거래내역 다음페이지를 조회하고 있습니다."
            Case "ONSAILLISTS" : SetStatusMessage = "매출 내역을 조회하고 있습니다."
            Case "ONSETACCOUNTBALANCE" : SetStatusMessage = "잔액을 저장하고 있습니다."
            Case "ONSETACCOUNTLISTS" : SetStatusMessage = "계정목록을 저장하고 있습니다."
            Case "ONSETBUYLISTS" : SetStatusMessage = "매입 내역을 저장하고 있습니다."
            Case "ONSIGNLIST" : SetStatusMessage = "인증서 목록을 불러오고 있습니다."
            Case "ONSETSAILLISTS" : SetStatusMessage = "매출 내역을 저장하고 있습니다."
            Case "ONSETTRADELISTS" : SetStatusMessage = "거래내역을 저장하고 있습니다."
            Case "ONSETDEMANDBASE" : SetStatusMessage = "청구서 내역을 저장하고 있습니다."
            Case "ONDEMANDLISTS" : SetStatusMessage = "상세 청구내역서를 불러오고 있습니다."
            Case "ONSETDEMANDLISTS" : SetStatusMessage = "상세 청구내역서를 저장하고 있습니다."
            Case "ONAPPROVELISTS" : SetStatusMessage = "승인내역을 불러오고 있습니다."
            Case "ONSETAPPROVELISTS" : SetStatusMessage = "승인내역을 저장하고 있습니다."
            Case "ONPOINT" : SetStatusMessage = "포인트를 불러오고 있습니다."
            Case "ONLIMIT" : SetStatusMessage = "한도액을 불러오고 있습니다."
            Case "ONSETPOINT" : SetStatusMessage = "포인트를 저장하고 있습니다."
            Case "ONSETLIMIT" : SetStatusMessage = "한도액을 저장하고 있습니다."
            Case "ONLOGOUT" : SetStatusMessage = "로그아웃하고 있습니다."
            ' An unrecognised step returns strSendMsg unchanged, so callers can show a free-form
            ' message by passing any key not listed here. If strSendMsg is empty or Nothing, that
            ' is what comes back.
            Case Else : SetStatusMessage = strSendMsg
        End Select
    End Function

    ''' <summary>
    ''' Negative codes report a required input that was not supplied, such as an account number, a
    ''' date or a password. Positive codes are grouped by hundreds according to the messages: site,
    ''' connection and certificate problems; login and membership type; account lists and balances;
    ''' purchase and sales lists; transaction lists and card data; bills; approvals; limits; and
    ''' script, user-stop, XML and RSA failures. Codes between listed values, such as -113, 101 or
    ''' 405, fall to the generic text in Case Else.
    ''' </summary>
    Friend Function SetErrorMessage(ByVal iErrnumber As Integer) As String

        Select Case iErrnumber
            Case -100 : SetErrorMessage = "갱신을 요청할 계정의 조회구분이 입력되지 않았습니다."
            Case -101 : SetErrorMessage = "계좌번호가 입력되지 않았습니다."
            ' Code -102 maps to an empty string rather than to the Case Else text, so a caller
            ' that displays the result shows nothing for this code.
            Case -102 : SetErrorMessage = ""
            Case -103 : SetErrorMessage = "카드번호가 입력되지 않았습니다."
            Case -104 : SetErrorMessage = "조회 시작일이 입력되지 않았습니다."
            Case -105 : SetErrorMessage = "조회 종료일이 입력되지 않았습니다."
            Case -106 : SetErrorMessage = "청구서 조회 시작일이 입력되지 않았습니다."
            Case -107 : SetErrorMessage = "청구서 조회 종료일이 입력되지 않았습니다."
            Case -108 : SetErrorMessage = "통장(계정) 비밀번호가 입력되지 않았습니다."
            Case -109 : SetErrorMessage = "해당 사이트(홈페이지) 아이디가 입력되지 않았습니다."
            Case -110 : SetErrorMessage = "해당 사이트(홈페이지) 비밀번호가 입력되지 않았습니다."
            Case -111 : SetErrorMessage = "계정 소유주 주민(사업자)번호가 입력되지 않았습니다"
            ' -112 returns the same missing-card-number text as -103, so the two codes cannot be
            ' told apart from the message alone.
            Case -112 : SetErrorMessage = "카드번호가 입력되지 않았습니다."
            Case -114 : SetErrorMessage = "CVC 번호가 입력되지 않았습니다."
            Case -115 : SetErrorMessage = "카드 비밀번호가 입력되지 않았습니다."
            ' Positive codes from 100 to 131 cover XML loading, reaching the site, the security or
            ' certificate module, password and ID checks, and securities account details.
            Case 100 : SetErrorMessage = "xml이 비정상 로드 되었습니다."
            Case 103 : SetErrorMessage = "홈페이지가 열리지 않습니다. 인터넷 연결이 정상인지 해당 기관으로 직접 연결해 보세요."
            Case 104 : SetErrorMessage = "인증서(보안) 모듈이 설치되어 있지 않습니다. 이용하려는 은행/카드/증권사 홈페이지에 접속하여 보안모듈을 설치해 주세요."
            Case 106 : SetErrorMessage = "비밀번호 오류입니다. 3회 연속 오류시 해당기관에 방문하셔야 합니다."
            Case 107 : SetErrorMessage = "스피드 조회는 최종거래후 30초후에 다시 조회 가능합니다"
            Case 108 : SetErrorMessage = "주민(사업자)번호를 잘못 입력하셨습니다."
            Case 109 : SetErrorMessage = "휴일 동안엔 빠른조회를 지원하지 않습니다. 평일 날에 이용해 주시기 바랍니다."
            Case 110 : SetErrorMessage = "등록되지 않은 인증서이거나, 로그인 인증을 취소했습니다."
            Case 111 : SetErrorMessage = "인증서 기간이 만료되었습니다. 인증서를 갱신해 주세요."
            Case 112 : SetErrorMessage = "인터넷 연결 상태가 좋지 않습니다. 잠시 후에 다시 이용해 주시기 바랍니다."
            Case 113 : SetErrorMessage = "존재하지 않는 아이디입니다. 아이디를 확인해 주세요."
            Case 114 : SetErrorMessage = "전산처리가 지연되고 있습니다. 잠시 후 다시 이용해 주시기 바랍니다."
            Case 115 : SetErrorMessage = "사전에 빠른조회허용계좌로 등록된 계좌만 조회가 가능합니다."
            Case 116 : SetErrorMessage = "홈페이지가 변경되었습니다. 내부 작업을 통해 빠른 시간 안에 복구하도록 하겠습니다."
            Case 117 : SetErrorMessage = "암호화를 푸는 과정중 오류가 발생하였습니다. 내부 작업을 통해 빠른 시간 안에 복구하도록 하겠습니다."
            Case 118 : SetErrorMessage = "기업계좌는 인증서(혹은 아이디) 조회가 불가능 합니다. [빠른조회]로 전환하여 이용하세요."
            Case 119 : SetErrorMessage = "계좌정보와 예금주 정보가 일치하지 않습니다. 계좌정보를 확인해 주세요."
            Case 120 : SetErrorMessage = "조회기간을 변경해 주세요."
            Case 121 : SetErrorMessage = "비밀번호가 맞지 않습니다. 홈페이지에서 확인 후, 이용해 주시기 바랍니다."
            Case 130 : SetErrorMessage = "증권 계좌번호 오류입니다. [계정(장부)관리] - [편집]으로 계좌번호를 입력/수정하세요."
            Case 131 : SetErrorMessage = "증권 계좌 비밀번호 오류입니다. [계정(장부)관리]-[편집]으로 계좌 비밀번호를 입력/수정하세요."
            ' Codes 200 to 220 are login outcomes. Codes 230 to 238 report that the membership
            ' type does not match the cash-receipt, tax-invoice or credit-card service requested,
            ' three codes per service.
            Case 200 : SetErrorMessage = "로그인 인증을 취소하였습니다."
            Case 210 : SetErrorMessage = "로그인에 실패했습니다."
            Case 220 : SetErrorMessage = "아이디/패스워드를 확인하세요."
            Case 230 : SetErrorMessage = "현금영수증은 [개인]용은 [소비자]로 가입한 경우에만 이용 가능합니다."
            Case 231 : SetErrorMessage = "현금영수증은 [기업]용은 [사업자]로 가입한 경우에만 이용 가능합니다."
            Case 232 : SetErrorMessage = "현금영수증은 [가맹점]용은 [가맹점]으로 가입한 경우에만 이용 가능합니다."
            Case 233 : SetErrorMessage = "세금계산서는 [개인]용은 [소비자]로 가입한 경우에만 이용 가능합니다."
            Case 234 : SetErrorMessage = "세금계산서는 [기업]용은 [법인/사업자]로 가입한 경우에만 이용 가능합니다."
            Case 235 : SetErrorMessage = "세금계산서는 [가맹점]용은 [가맹점]으로 가입한 경우에만 이용 가능합니다."
            Case 236 : SetErrorMessage = "신용카드 [개인]용은 [개인]로 가입한 경우에만 이용 가능합니다."
            Case 237 : SetErrorMessage = "신용카드 [기업]용은 [법인/사업자]로 가입한 경우에만 이용 가능합니다."
            Case 238 : SetErrorMessage = "신용카드 [가맹점]용은 [가맹점]으로 가입한 경우에만 이용 가능합니다."
            ' Within each hundreds block, the x00 or x50 code is a load failure, the next tens
            ' code (for example 310 or 360) is a save failure, and some blocks add a "page
            ' changed" code (340, 361, 381).
            Case 300 : SetErrorMessage = "계정목록을 불러오는 중 오류가 발생했습니다."
            Case 310 : SetErrorMessage = "계정목록을 저장하는 중 오류가 발생했습니다."
            Case 320 : SetErrorMessage = "계좌가 없습니다. 계좌번호를 확인해 주세요."
            Case 330 : SetErrorMessage = "계정잔액을 가져오지 못했습니다. 계좌번호를 확인해 주세요."
            Case 331 : SetErrorMessage = "잔액을 가져오기위한 페이지를 읽어들이지 못했습니다."
            Case 340 : SetErrorMessage = "계정목록 페이지가 변경되었습니다. 내부작업을 통해 빠른 시간 안에 복구하도록 하겠습니다."
            Case 350 : SetErrorMessage = "매입 내역을 불러오는 중 오류가 발생했습니다."
            Case 360 : SetErrorMessage = "매입 내역을 저장하는 중 오류가 발생했습니다."
            Case 361 : SetErrorMessage = "매입 내역 페이지가 변경 되었습니다. 내부작업을 통해 빠른 시간 안에 복구하도록 하겠습니다."
            Case 370 : SetErrorMessage = "매출 내역을 불러오는 중 오류가 발생했습니다."
            Case 380 : SetErrorMessage = "매출 내역을 저장하는 중 오류가 발생했습니다."
            Case 381 : SetErrorMessage = "매출 내역 페이지가 변경 되었습니다. 내부작업을 통해 빠른 시간 안에 복구하도록 하겠습니다."
            Case 400 : SetErrorMessage = "거래내역을 불러오는 중 오류가 발생했습니다."
            ' 404 is named in its message as a remote-server file not found, matching the HTTP
            ' status number.
            Case 404 : SetErrorMessage = "원격서버(404) 파일을 찾지 못했습니다."
            Case 410 : SetErrorMessage = "넘겨지는 값이 잘못되었거나, 거래내역 페이지가 변경되었습니다."
            Case 420 : SetErrorMessage = "계좌번호가 잘못되었거나, 거래내역 페이지가 변경되었습니다."
            Case 430 : SetErrorMessage = "CVC 번호가 잘못되었습니다. CVC번호를 확인해 주세요."
            Case 440 : SetErrorMessage = "카드비밀번호가 올바르지 않습니다. 3회 이상 틀릴 경우 온라인 조회가 불가능합니다. 주의하세요."
            Case 450 : SetErrorMessage = "카드번호가 올바르지 않습니다. 확인해 주세요."
            Case 500 : SetErrorMessage = "청구서를 불러오는 중 오류가 발생했습니다."
            Case 510 : SetErrorMessage = "청구서를 저장하는 중 오류가 발생했습니다."
            Case 520 : SetErrorMessage = "카드번호가 올바르게 입력되지 않았습니다. 카드 번호를 확인하세요."
            Case 550 : SetErrorMessage = "청구내역 리스트를 불러오는 중 오류가 발생했습니다."
            Case 560 : SetErrorMessage = "청구내역 리스트를 저장하는 중 오류가 발생했습니다."
            Case 600 : SetErrorMessage = "승인내역 페이지를 불러오는 중 오류가 발생했습니다."
            Case 610 : SetErrorMessage = "승인내역 페이지를 불러오지 못했습니다. 페이지가 변경되었습니다."
            Case 620 : SetErrorMessage = "승인내역을 저장하는 중 오류가 발생했습니다."
            Case 650 : SetErrorMessage = "거래점 정보를 불러오는 중 오류가 발생했습니다."
            Case 700 : SetErrorMessage = "한도액 페이지를 불러오는 중 오류가 발생했습니다."
            Case 710 : SetErrorMessage = "한도액 페이지를 저장하는 중 오류가 발생했습니다."
            Case 720 : SetErrorMessage = "한도액 페이지로 전달되는 값에 문제가 발생하였습니다. 카드정보가 올바른지 확인하세요."
            ' Codes 800 and above cover script errors, a user-requested stop, XML syntax errors
            ' and RSA encryption failure.
            Case 800 : SetErrorMessage = "스크립트 상에 오류가 있습니다. 스크립트를 확인하세요."
            Case 900 : SetErrorMessage = "사용자에의해 작업을 중지했습니다."
            Case 1002 : SetErrorMessage = "XML에서 구문오류가 발생하였습니다."
            Case 1005 : SetErrorMessage = "스크립트가 올바르지 않습니다. 스크립트를 확인하세요."
            Case 1006 : SetErrorMessage = "RSA Encrypt에 실패했습니다."
            ' Any code not listed, including zero, falls here, so the function never returns
            ' Nothing.
            Case Else : SetErrorMessage = "알 수 없는 오류가 발생되었습니다."

        End Select
    End Function

End Module
