' Decides which optional detail fields an account form shows and what caption each one gets. The
' decision is driven by a major category (adiAccountPart) and a sub-category (adiAccountType).
' getDisplayInfo applies one main routine and one detail routine: the main routine sets the
' number, password and linked-account flags, and the detail routine rewrites every remaining flag
' and caption pair. SetBorderType then reads one slot back through ByRef parameters. All of these
' share the instance properties, so getDisplayInfo must run after the category values are set and
' before any SetBorderType call; otherwise the property defaults are read back.
Option Strict Off
Friend Class cAccountDisplayInfo

#Region "계정구분별 디스플레이 항목"
    '디스플레이정보 저장
    Friend Property adiAccountPart() As Integer = 1         '대구분
    ''' <summary>
    ''' Sub-category, only consulted when adiAccountPart is 2, 5 or 6. In every other part it has no
    ''' effect on the layout.
    ''' </summary>
    Friend Property adiAccountType() As Integer = 1         '소구분

#Region "수입/지출에서 표시할 항목"
    ''' <summary>
    ''' Each is-flag below pairs with the cap- caption after it. SetBorderType returns them together
    ''' for one slot number; this pair is slot 6.
    ''' </summary>
    Friend Property isAccountnumber As Boolean = False '//계좌번호
    ''' <summary>
    ''' Caption for slot 6. The main routines change only its wording, for example "  카드번호" for
    ''' cards and "  증권번호" for insurance.
    ''' </summary>
    Friend Property capAccountnumber As String = ""
    ''' <summary>
    ''' No caption property exists for the password item. SetBorderType slot 7 therefore hands back
    ''' the caller's own caption unchanged.
    ''' </summary>
    Friend Property isAccountPWD As Boolean = False     '//비밀번호
    ''' <summary>
    ''' Read by slot 23, which, like slot 7, returns the caller's caption as passed and copies this
    ''' flag into isEdit.
    ''' </summary>
    Friend Property isConnectAccount As Boolean = False     '//연결계좌
    ''' <summary>
    ''' Slots 9 to 18 map in declaration order from here, from StartDate (9) through PayCount (18).
    ''' </summary>
    Friend Property isStartDate As Boolean = False          '//신규일자

    Friend Property capStartdate As String = ""
    Friend Property isEndDate As Boolean = False            '//만료일자

    Friend Property capEndDate As String = ""
    Friend Property isLastTradeDate As Boolean = False      '//최종거래일자

    Friend Property capLastTradeDate As String = ""
    Friend Property isTotalMoney As Boolean = False         '//총금액

    Friend Property capTotalMoney As String = ""
    Friend Property isApplyTerm As Boolean = False          '//적용기간

    Friend Property capApplyTerm As String = ""
    Friend Property isApplyRate As Boolean = False          '//적용이율

    Friend Property capApplyRate As String = ""
    Friend Property isPayMoney As Boolean = False           '//불입금액

    Friend Property capPayMoney As String = ""
    Friend Property isPayDay As Boolean = False             '//불입일

    Friend Property capPayDay As String = ""
    Friend Property isPayWay As Boolean = False             '//불입방식

    Friend Property capPayWay As String = ""
    Friend Property isPayCount As Boolean = False           '//불입회차
    Friend Property capPayCount As String = ""


#End Region

#Region "투자수익에서 표시할 항목"
    ''' <summary>
    ''' The four investment items map to slots 19 to 22. Only DisplayType_BankFund sets them True;
    ''' every other detail routine hides them.
    ''' </summary>
    Friend Property isDiffMoney As Boolean = False           '//손익

    Friend Property capDiffMoney As String = ""
    Friend Property isDiffRate As Boolean = False           '//수익율

    Friend Property capDiffRate As String = ""
    Friend Property isTargetDiffRate As Boolean = False     '//목표수익율

    Friend Property capTargetDiffRate As String = ""
    Friend Property isDangerRate As Boolean = False         '//위험수익율
    Friend Property capDangerRate As String = ""

#End Region

#Region "신용카드에서 카드제외데이터 표시"
    ''' <summary>
    ''' A single flag and caption serve slots 24 to 28. Only DisplayType_Card and
    ''' DisplayType_CardCheck set it True.
    ''' </summary>
    Friend Property isExceptCard As Boolean = False           '//신용카드
    Friend Property capExceptCard As String = ""

#End Region

    '기본 보더
    Friend Function getDisplayInfo() As Boolean
        ' For parts 1 to 10 the chosen pair of routines together assigns every flag and caption
        ' property, so nothing from an earlier category survives. Example: part 2, type 4 runs
        ' BankEtc then BankLoan. That shows the account number, password and linked account, with
        ' "  대출금액" for the total amount and "  이자내는날" for the pay day.
        Select Case adiAccountPart
            Case 1    '현금성
                DisplayMainType_Cash()  '메인보더
                DisplayType_Cash()      '세부보더
            Case 2   '2.은행
                ' Bank sub-types 2 and 3 share the installment layout, 4 uses the loan layout and
                ' 5 the fund layout. Every other number, including 0 or negative values, falls to
                ' the ordinary deposit layout.
                Select Case adiAccountType
                    Case 2, 3
                        DisplayMainType_BankEtc() '메인보더
                        DisplayType_BankInstallment() '세부보더
                    Case 4
                        DisplayMainType_BankEtc() '메인보더
                        DisplayType_BankLoan() '세부보더
                    Case 5
                        DisplayMainType_BankEtc() '메인보더
                        DisplayType_BankFund()      '세부보더
                    Case Else
                        DisplayMainType_Bank() '메인보더
                        DisplayType_BankNormal() '세부보더
                End Select
            Case 3   '신용카드
                DisplayMainType_Card() '메인보더
                DisplayType_Card()      '세부보더
            ' Part 4 shares the card main routine with part 3 but uses the check-card details,
            ' which hide the payment day.
            Case 4
                DisplayMainType_Card() '메인보더
                DisplayType_CardCheck()      '세부보더
            Case 5  '증권
                ' The main routine runs before the sub-type switch, so every securities sub-type
                ' gets the same account-number and password flags.
                DisplayMainType_Bank() '메인보더
                Select Case adiAccountType
                    Case 1  'CMA
                        DisplayType_StockCMA()      '세부보더
                    Case 2
                        DisplayType_StockTrust()
                    ' Any securities sub-type other than 1 or 2 reuses the bank fund layout,
                    ' including the profit and target-rate items.
                    Case Else
                        DisplayType_BankFund()      '세부보더
                End Select
            Case 6   '보험
                DisplayMainType_Insu() '메인보더
                ' Insurance sub-types: 1 is installment, 2 reuses the fund layout, 3 is the
                ' guarantee layout, and every other value falls to the loan layout.
                Select Case adiAccountType
                    Case 1
                        DisplayType_InsuInstallment()
                    Case 2
                        DisplayType_BankFund()
                    Case 3
                        DisplayType_InsuGuarantee()
                    Case Else
                        DisplayType_BankLoan()
                End Select
            Case 7    '기타채권
                DisplayMainType_Etc() '메인보더
                DisplayType_EtcAsset()      '세부보더
            Case 8  '기타부채
                DisplayMainType_Etc() '메인보더
                DisplayType_BankLoan()      '세부보더
            ' Parts 9 and 10 produce exactly the same hidden-everything layout as part 1.
            Case 9
                DisplayMainType_Cash()  '메인보더
                DisplayType_Cash()      '세부보더
            Case 10
                DisplayMainType_Cash()  '메인보더
                DisplayType_Cash()      '세부보더
        End Select
        ' The result is True for every input, including part numbers with no branch, so it carries
        ' no success information.
        getDisplayInfo = True
    End Function

    '부가 기능 보더
    Friend Function SetBorderType(ByVal iNumber As Integer, ByRef isBoolean As Boolean, ByRef CapName As String, Optional ByRef isEdit As Boolean = True) As Boolean

        '입력한 순번에따라, 해당되는 세부항목으로 설정한다.
        Select Case iNumber
            Case 1
            Case 2
            Case 3
            Case 4
            Case 5
            Case 6
                ' Slot 6 is one of only three slots that write isEdit (with 7 and 23). In the
                ' other slots isEdit keeps the caller's value, which is True when the argument is
                ' omitted.
                isBoolean = isAccountnumber
                CapName = capAccountnumber
                isEdit = isAccountnumber
            Case 7
                isBoolean = isAccountPWD
                ' Self-assignment keeps whatever caption the caller supplied. isEdit then mirrors
                ' the password flag just copied into isBoolean.
                CapName = CapName
                isEdit = isBoolean
            Case 8
            Case 9
                isBoolean = isStartDate
                CapName = capStartdate
            ' Slots 9 to 22 copy the flag and caption only, so a hidden item returns False with
            ' the caption "  ".
            Case 10
                isBoolean = isEndDate
                CapName = capEndDate
            Case 11
                isBoolean = isLastTradeDate
                CapName = capLastTradeDate
            Case 12
                isBoolean = isTotalMoney
                CapName = capTotalMoney
            Case 13
                isBoolean = isApplyTerm
                CapName = capApplyTerm
            Case 14
                isBoolean = isApplyRate
                CapName = capApplyRate
            Case 15
                isBoolean = isPayMoney
                CapName = capPayMoney
            Case 16
                isBoolean = isPayDay
                CapName = capPayDay
            Case 17
                isBoolean = isPayWay
                CapName = capPayWay
            Case 18
                isBoolean = isPayCount
                CapName = capPayCount
            Case 19
                isBoolean = isDiffMoney
                CapName = capDiffMoney
            Case 20
                isBoolean = isDiffRate
                CapName = capDiffRate
            Case 21
                isBoolean = isTargetDiffRate
                CapName = capTargetDiffRate
            Case 22
                isBoolean = isDangerRate
                CapName = capDangerRate
            Case 23
                isBoolean = isConnectAccount
                ' Self-assignment again keeps the caller's caption, because no caption property
                ' exists for the linked account.
                CapName = CapName
                isEdit = isConnectAccount
            Case 24
                ' Slots 24 to 28 all read the same flag and append a number. With the card caption
                ' "  제외카드", slot 26 returns "  제외카드 3".
                isBoolean = isExceptCard
                CapName = capExceptCard + " 1"

            Case 25
                isBoolean = isExceptCard
                CapName = capExceptCard + " 2"

            Case 26
                isBoolean = isExceptCard
                CapName = capExceptCard + " 3"

            Case 27
                isBoolean = isExceptCard
                CapName = capExceptCard + " 4"

            Case 28
                isBoolean = isExceptCard
                CapName = capExceptCard + " 5"
        End Select
        ' Always True, whether or not the slot number matched.
        SetBorderType = True
    End Function

    '데이터보더
    Private Function DisplayMainType_Bank() As Boolean
        isAccountnumber = True
        capAccountnumber = "  계좌번호"
        isAccountPWD = True
        isConnectAccount = False
        DisplayMainType_Bank = True
    End Function

    ''' <summary>
    ''' Hides the number, password and linked account. The caption is still set so a later
    ''' SetBorderType call gets text rather than a leftover.
    ''' </summary>
    Private Function DisplayMainType_Cash() As Boolean
        isAccountnumber = False
        capAccountnumber = "  계좌번호"
        isAccountPWD = False
        isConnectAccount = False
        DisplayMainType_Cash = True
    End Function

    ''' <summary>
    ''' Used by bank sub-types 2 to 5. It differs from DisplayMainType_Bank only in showing the
    ''' linked account as well.
    ''' </summary>
    Private Function DisplayMainType_BankEtc() As Boolean
        isAccountnumber = True
        capAccountnumber = "  계좌번호"
        isAccountPWD = True
        isConnectAccount = True
        DisplayMainType_BankEtc = True
    End Function

    ''' <summary>
    ''' Card main layout for parts 3 and 4: the number caption becomes the card number, the password
    ''' is hidden and a linked account is shown.
    ''' </summary>
    Private Function DisplayMainType_Card() As Boolean
        isAccountnumber = True
        capAccountnumber = "  카드번호"
        isAccountPWD = False
        isConnectAccount = True
        DisplayMainType_Card = True
    End Function

    ''' <summary>
    ''' Insurance main layout: same flags as the card layout, but with a policy-number caption.
    ''' </summary>
    Private Function DisplayMainType_Insu() As Boolean
        isAccountnumber = True
        capAccountnumber = "  증권번호"
        isAccountPWD = False
        isConnectAccount = True
        DisplayMainType_Insu = True
    End Function

    ''' <summary>
    ''' Same assignments as DisplayMainType_Cash; used for parts 7 and 8.
    ''' </summary>
    Private Function DisplayMainType_Etc() As Boolean
        isAccountnumber = False
        capAccountnumber = "  계좌번호"
        isAccountPWD = False
        isConnectAccount = False
        DisplayMainType_Etc = True
    End Function

#Region "세부항목"
    ''' <summary>
    ''' Reached only for part 6, type 3. Compared with the insurance installment layout it hides the
    ''' total amount and applied rate, and it uses the "불입" wording for the pay day and pay method.
    ''' </summary>
    Private Function DisplayType_InsuGuarantee() As Boolean

        '정기보증보험 
        isStartDate = True
        capStartdate = "  신규일자"
        isEndDate = True
        capEndDate = "  만기일자"
        isLastTradeDate = True
        capLastTradeDate = "  최종거래일"
        isTotalMoney = False
        capTotalMoney = "  "
        isApplyTerm = True
        capApplyTerm = "  계약기간"
        isApplyRate = False
        capApplyRate = "  "
        isPayMoney = True
        capPayMoney = "  월불입액"
        isPayDay = True
        capPayDay = "  불입일자"
        isPayWay = True
        capPayWay = "  불입방법"
        isPayCount = True
        capPayCount = "  납입회차"
        isDiffMoney = False
        capDiffMoney = "  "
        isDiffRate = False
        capDiffRate = "  "
        isTargetDiffRate = False
        capTargetDiffRate = "  "
        isDangerRate = False
        capDangerRate = "  "
        isExceptCard = False
        capExceptCard = "  "

        Return True
    End Function

    ''' <summary>
    ''' Reached only for part 6, type 1. It shows every dated and payment item plus the contract
    ''' amount and applied rate, but no investment or card items.
    ''' </summary>
    Private Function DisplayType_InsuInstallment() As Boolean

        '인출허용적금, 보장성보험, 장기저축성보험
        isStartDate = True
        capStartdate = "  신규일자"
        isEndDate = True
        capEndDate = "  만기일자"
        isLastTradeDate = True
        capLastTradeDate = "  최종거래일"
        isTotalMoney = True
        capTotalMoney = "  계약금액"
        isApplyTerm = True
        capApplyTerm = "  계약기간"
        isApplyRate = True
        capApplyRate = "  적용이율"
        isPayMoney = True
        capPayMoney = "  월불입액"
        isPayDay = True
        capPayDay = "  납입일자"
        isPayWay = True
        capPayWay = "  납입방법"
        isPayCount = True
        capPayCount = "  납입회차"
        isDiffMoney = False
        capDiffMoney = "  "
        isDiffRate = False
        capDiffRate = "  "
        isTargetDiffRate = False
        capTargetDiffRate = "  "
        isDangerRate = False
        capDangerRate = "  "
        isExceptCard = False
        capExceptCard = "  "

        Return True
    End Function

    ''' <summary>
    ''' Reached only for part 5, type 2. It shows just the opening date, last trade date and
    ''' contract amount.
    ''' </summary>
    Private Function DisplayType_StockTrust() As Boolean

        'ISA - 신탁계정
        isStartDate = True
        capStartdate = "  신규일자"
        isEndDate = False
        capEndDate = "  "
        isLastTradeDate = True
        capLastTradeDate = "  최종거래일"
        isTotalMoney = True
        capTotalMoney = "  계약금액"
        isApplyTerm = False
        capApplyTerm = "  "
        isApplyRate = False
        capApplyRate = "  "
        isPayMoney = False
        capPayMoney = "  "
        isPayDay = False
        capPayDay = "  "
        isPayWay = False
        capPayWay = "  "
        isPayCount = False
        capPayCount = "  "
        isDiffMoney = False
        capDiffMoney = "  "
        isDiffRate = False
        capDiffRate = "  "
        isTargetDiffRate = False
        capTargetDiffRate = "  "
        isDangerRate = False
        capDangerRate = "  "
        isExceptCard = False
        capExceptCard = "  "

        Return True
    End Function

    ''' <summary>
    ''' Reached only for part 5, type 1. It is the trust layout plus the applied rate.
    ''' </summary>
    Private Function DisplayType_StockCMA() As Boolean

        'CMA 계정
        isStartDate = True
        capStartdate = "  신규일자"
        isEndDate = False
        capEndDate = "  "
        isLastTradeDate = True
        capLastTradeDate = "  최종거래일"
        isTotalMoney = True
        capTotalMoney = "  계약금액"
        isApplyTerm = False
        capApplyTerm = "  "
        isApplyRate = True
        capApplyRate = "  적용이율"
        isPayMoney = False
        capPayMoney = "  "
        isPayDay = False
        capPayDay = "  "
        isPayWay = False
        capPayWay = "  "
        isPayCount = False
        capPayCount = "  "
        isDiffMoney = False
        capDiffMoney = "  "
        isDiffRate = False
        capDiffRate = "  "
        isTargetDiffRate = False
        capTargetDiffRate = "  "
        isDangerRate = False
        capDangerRate = "  "
        isExceptCard = False
        capExceptCard = "  "

        Return True
    End Function

    ''' <summary>
    ''' Used for parts 1, 9 and 10. Every item is hidden and every caption reset to "  ", so no
    ''' detail slot reports True.
    ''' </summary>
    Private Function DisplayType_Cash() As Boolean

        '현금계정
        isStartDate = False
        capStartdate = "  "
        isEndDate = False
        capEndDate = "  "
        isLastTradeDate = False
        capLastTradeDate = "  "
        isTotalMoney = False
        capTotalMoney = "  "
        isApplyTerm = False
        capApplyTerm = "  "
        isApplyRate = False
        capApplyRate = "  "
        isPayMoney = False
        capPayMoney = "  "
        isPayDay = False
        capPayDay = "  "
        isPayWay = False
        capPayWay = "  "
        isPayCount = False
        capPayCount = "  "
        isDiffMoney = False
        capDiffMoney = "  "
        isDiffRate = False
        capDiffRate = "  "
        isTargetDiffRate = False
        capTargetDiffRate = "  "
        isDangerRate = False
        capDangerRate = "  "
        isExceptCard = False
        capExceptCard = "  "

        Return True
    End Function

    ''' <summary>
    ''' Used for part 7. It shows the start and end dates, the applied rate, and the pay day
    ''' captioned as the interest-receiving day.
    ''' </summary>
    Private Function DisplayType_EtcAsset() As Boolean

        '기타채권
        isStartDate = True
        capStartdate = "  신규일자"
        isEndDate = True
        capEndDate = "  만기일자"
        isLastTradeDate = False
        capLastTradeDate = "  "
        isTotalMoney = False
        capTotalMoney = "  "
        isApplyTerm = False
        capApplyTerm = "  "
        isApplyRate = True
        capApplyRate = "  적용이율"
        isPayMoney = False
        capPayMoney = "  "
        isPayDay = True
        capPayDay = "  이자받는날"
        isPayWay = False
        capPayWay = "  "
        isPayCount = False
        capPayCount = "  "
        isDiffMoney = False
        capDiffMoney = "  "
        isDiffRate = False
        capDiffRate = "  "
        isTargetDiffRate = False
        capTargetDiffRate = "  "
        isDangerRate = False
        capDangerRate = "  "
        isExceptCard = False
        capExceptCard = "  "

        Return True
    End Function


    ''' <summary>
    ''' The fallback for bank sub-types outside 2 to 5. The total amount here is captioned as the
    ''' withdrawable amount.
    ''' </summary>
    Private Function DisplayType_BankNormal() As Boolean

        '입출금계정
        isStartDate = True
        capStartdate = "  신규일자"
        isEndDate = False
        capEndDate = "  "
        isLastTradeDate = True
        capLastTradeDate = "  최종거래일"
        isTotalMoney = True
        capTotalMoney = "  출금가능금액"
        isApplyTerm = False
        capApplyTerm = "  "
        isApplyRate = False
        capApplyRate = "  "
        isPayMoney = False
        capPayMoney = "  "
        isPayDay = False
        capPayDay = "  "
        isPayWay = False
        capPayWay = "  "
        isPayCount = False
        capPayCount = "  "
        isDiffMoney = False
        capDiffMoney = "  "
        isDiffRate = False
        capDiffRate = "  "
        isTargetDiffRate = False
        capTargetDiffRate = "  "
        isDangerRate = False
        capDangerRate = "  "
        isExceptCard = False
        capExceptCard = "  "

        Return True
    End Function

    ''' <summary>
    ''' Used for bank sub-types 2 and 3. It shows every item from slot 9 to 18, with the total
    ''' captioned as the contract amount.
    ''' </summary>
    Private Function DisplayType_BankInstallment() As Boolean

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '''' 은행 - 예적금
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        isStartDate = True
        capStartdate = "  신규일자"
        isEndDate = True
        capEndDate = "  만기일자"
        isLastTradeDate = True
        capLastTradeDate = "  최종거래일"
        isTotalMoney = True
        capTotalMoney = "  계약금액"
        isApplyTerm = True
        capApplyTerm = "  계약기간"
        isApplyRate = True
        capApplyRate = "  적용이율"
        isPayMoney = True
        capPayMoney = "  월불입액"
        isPayDay = True
        capPayDay = "  불입일자"
        isPayWay = True
        capPayWay = "  불입방법"
        isPayCount = True
        capPayCount = "  납입회차"
        isDiffMoney = False
        capDiffMoney = "  "
        isDiffRate = False
        capDiffRate = "  "
        isTargetDiffRate = False
        capTargetDiffRate = "  "
        isDangerRate = False
        capDangerRate = "  "
        isExceptCard = False
        capExceptCard = "  "

        Return True
    End Function


    ''' <summary>
    ''' Shared by bank sub-type 4, part 8 and insurance sub-types other than 1 to 3. The total
    ''' amount and rate are captioned as loan amount and loan rate, and the pay day as the
    ''' interest-paying day.
    ''' </summary>
    Private Function DisplayType_BankLoan() As Boolean

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '''' 은행 - 대출
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        isStartDate = True
        capStartdate = "  신규일자"
        isEndDate = True
        capEndDate = "  만기일자"
        isLastTradeDate = True
        capLastTradeDate = "  최종거래일"
        isTotalMoney = True
        capTotalMoney = "  대출금액"
        isApplyTerm = False
        capApplyTerm = "  "
        isApplyRate = True
        capApplyRate = "  대출이율"
        isPayMoney = False
        capPayMoney = "  "
        isPayDay = True
        capPayDay = "  이자내는날"
        isPayWay = False
        capPayWay = "  "
        isPayCount = False
        capPayCount = "  "
        isDiffMoney = False
        capDiffMoney = "  "
        isDiffRate = False
        capDiffRate = "  "
        isTargetDiffRate = False
        capTargetDiffRate = "  "
        isDangerRate = False
        capDangerRate = "  "
        isExceptCard = False
        capExceptCard = "  "

        Return True
    End Function

    ''' <summary>
    ''' Shared by bank sub-type 5, securities sub-types other than 1 or 2, and insurance sub-type 2.
    ''' It is the only routine that turns on slots 19 to 22, and it leaves the applied rate hidden.
    ''' </summary>
    Private Function DisplayType_BankFund() As Boolean

        isStartDate = True
        capStartdate = "  신규일자"
        isEndDate = True
        capEndDate = "  만기일자"
        isLastTradeDate = True
        capLastTradeDate = "  최종거래일"
        isTotalMoney = True
        capTotalMoney = "  총투자금액"
        isApplyTerm = True
        capApplyTerm = "  계약기간"
        isApplyRate = False
        capApplyRate = "  "
        isPayMoney = True
        capPayMoney = "  월불입액"
        isPayDay = True
        capPayDay = "  불입일자"
        isPayWay = True
        capPayWay = "  불입방법"
        isPayCount = True
        capPayCount = "  납입회차"
        isDiffMoney = True
        capDiffMoney = "  손익"
        isDiffRate = True
        capDiffRate = "  수익률"
        isTargetDiffRate = True
        capTargetDiffRate = "  목표수익률"
        isDangerRate = True
        capDangerRate = "  위험수익률"
        isExceptCard = False
        capExceptCard = "  "

        Return True
    End Function

    ''' <summary>
    ''' Used for part 4. It shows the expiry date and the excluded-card slots 24 to 28, and differs
    ''' from the credit-card layout only in hiding the pay day.
    ''' </summary>
    Private Function DisplayType_CardCheck() As Boolean

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '''' 체크 카드 관련
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        isStartDate = False
        capStartdate = "  "
        isEndDate = True
        capEndDate = "  유효기간"
        isLastTradeDate = False
        capLastTradeDate = "  "
        isTotalMoney = False
        capTotalMoney = "  "
        isApplyTerm = False
        capApplyTerm = "  "
        isApplyRate = False
        capApplyRate = "  "
        isPayMoney = False
        capPayMoney = "  "
        isPayDay = False
        capPayDay = "  "
        isPayWay = False
        capPayWay = "  "
        isPayCount = False
        capPayCount = "  "
        isDiffMoney = False
        capDiffMoney = "  "
        isDiffRate = False
        capDiffRate = "  "
        isTargetDiffRate = False
        capTargetDiffRate = "  "
        isDangerRate = False
        capDangerRate = "  "
        isExceptCard = True
        capExceptCard = "  제외카드"

        Return True
    End Function

    ''' <summary>
    ''' Used for part 3. It shows the expiry date, the payment day and the excluded-card slots 24 to
    ''' 28.
    ''' </summary>
    Private Function DisplayType_Card() As Boolean

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '''' 카드
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        isStartDate = False
        capStartdate = "  "
        isEndDate = True
        capEndDate = "  유효기간"
        isLastTradeDate = False
        capLastTradeDate = "  "
        isTotalMoney = False
        capTotalMoney = "  "
        isApplyTerm = False
        capApplyTerm = "  "
        isApplyRate = False
        capApplyRate = "  "
        isPayMoney = False
        capPayMoney = "  "
        isPayDay = True
        capPayDay = "  결제일자"
        isPayWay = False
        capPayWay = "  "
        isPayCount = False
        capPayCount = "  "
        isDiffMoney = False
        capDiffMoney = "  "
        isDiffRate = False
        capDiffRate = "  "
        isTargetDiffRate = False
        capTargetDiffRate = "  "
        isDangerRate = False
        capDangerRate = "  "
        isExceptCard = True
        capExceptCard = "  제외카드"

        Return True
    End Function

#End Region

#End Region

End Class
