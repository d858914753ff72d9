' Shared input checks, account-type lookup lists, a lenient date parser and string encryption
' wrappers used by the forms. The validation functions return True for acceptable input. Otherwise
' they show a message and focus the offending control before returning False. setAccountType fills
' a combo box with the subtype names for an account part, and getAccountType turns a chosen name
' back into its position for parts 2 to 5, so the two lists must stay in the same order.
' getAccountPartName gives the display name of a part.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Module mdCommon

#Region "valid func"
    ''' <summary>
    ''' A string passes only when CDate2 and CDate both parse it and give the same date. A mismatch,
    ''' or an exception from either parse, gives the same message and False. pObj is called
    ''' late-bound, so it must expose Focus.
    ''' </summary>
    Friend Function InvalidDateFormat(ByRef pObj As Object, ByVal strDate As String) As Boolean
        Try
            If CDate2(strDate) <> CDate(strDate) Then
                MsgBox("날짜 형식이 올바르지 않습니다. [" & Format(Now, "yyyy-MM-dd") & "] 형식으로 입력하세요.", MsgBoxStyle.Information, "날짜")
                pObj.Focus()
                Return False
            End If
        Catch ex As Exception
            MsgBox("날짜 형식이 올바르지 않습니다. [" & Format(Now, "yyyy-MM-dd") & "] 형식으로 입력하세요.", MsgBoxStyle.Information, "날짜")
            pObj.Focus()
            Return False
        End Try

        Return True
    End Function
    ''' <summary>
    ''' Text made only of spaces counts as empty.
    ''' </summary>
    Friend Function InvalidText(ByRef pTxt As TextEdit, ByVal strHeader As String, ByVal strMsg As String) As Boolean
        If Trim(pTxt.Text) = "" Then
            MsgBox(strMsg, MsgBoxStyle.Information, strHeader)
            pTxt.Focus()
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Each part from 1 to 10 gets its own list. The collection is cleared first, so any other
    ''' value leaves it empty.
    ''' </summary>
    Friend Sub setAccountType(ByRef itm As ComboBoxItemCollection, _
                                             ByVal iPart As Integer)

        itm.Clear()
        ' 구분
        '1 - 현금
        '2 - 인터넷뱅킹 
        '3 - 신용카드
        '4 - 선불카드:체크카드 등 

        '5 - 유가증권 : CMA, 주식처럼 거래하는 수익증권 
        '6 - 보험: 저축성 보험 등 
        '7 - 기타자산 : 빌려준돈, 부동산 등 
        '8 - 기타부채 : 빌린돈, 카드론 등 
        '9 - 비자산 : 자동차 등... 
        '10 - 사업자용


        Select Case iPart
            Case 1
                '현금
                itm.Add("현금출납장")
            Case 2
                itm.Add("보통예금")
                itm.Add("적금")
                itm.Add("정기예금")
                itm.Add("은행대출")
                itm.Add("펀드")
                itm.Add("외화예금")
                itm.Add("기타예금")
            Case 3
                '신용카드
                itm.Add("신용카드")
                itm.Add("하이브리드카드")
            Case 4
                '선불카드
                itm.Add("체크카드")
                itm.Add("기타선불카드")
            Case 5
                '유가증권
                itm.Add("CMA")
                itm.Add("위탁계좌")
                itm.Add("수익증권(펀드)")
            Case 6
                '보험
                itm.Add("저축성보험")
                itm.Add("저축성보험(변액)")
                itm.Add("보장성보험")
                itm.Add("보험대출")
            Case 7
                '기타자산
                itm.Add("빌려준돈")
                itm.Add("외상매출장")
                itm.Add("부동산")
                itm.Add("기타자산")
            Case 8
                '기타부채
                itm.Add("빌린돈")
                itm.Add("카드론")
                itm.Add("외상매입장")
                itm.Add("기타부채")
            Case 9
                '비자산
                itm.Add("비자산")
            Case 10
                '사업자용
                itm.Add("사업자용")
        End Select

    End Sub

    ''' <summary>
    ''' Parts 1 to 9 have their own names. Every other value, 10 or not, falls through to the
    ''' business-use name.
    ''' </summary>
    Friend Function getAccountPartName(ByVal iAccPart As Integer) As String
        Select Case iAccPart
            Case 1
                Return "현금"
            Case 2
                Return "은행"
            Case 3
                Return "신용카드"
            Case 4
                Return "선불카드"
            Case 5
                Return "증권"
            Case 6
                Return "보험"
            Case 7
                Return "기타자산"
            Case 8
                Return "기타부채"
            Case 9
                Return "비자산"
            Case Else
                Return "사업자용"
        End Select

    End Function
    ''' <summary>
    ''' The number is the item's 1-based position in the list that setAccountType adds for the same
    ''' part. For example, the second card name under part 3 gives 2. Parts 1 and 6 to 10, and names
    ''' not in the list, give -1.
    ''' </summary>
    Friend Function getAccountType(ByVal strName As String, ByVal iPart As Integer) As Integer

        Select Case iPart
            Case 2
                Select Case strName
                    Case "보통예금"
                        Return 1
                    Case "적금"
                        Return 2
                    Case "정기예금"
                        Return 3
                    Case "은행대출"
                        Return 4
                    Case "펀드"
                        Return 5
                    Case "외화예금"
                        Return 6
                    Case "기타예금"
                        Return 7
                    Case Else
                        Return -1
                End Select
            Case 3
                Select Case strName
                    Case "신용카드"
                        Return 1
                    Case "하이브리드카드"
                        Return 2
                    Case Else
                        Return -1
                End Select
            Case 4
                Select Case strName
                    Case "체크카드"
                        Return 1
                    Case "기타선불카드"
                        Return 2
                    Case Else
                        Return -1
                End Select
            Case 5
                Select Case strName
                    Case "CMA"
                        Return 1
                    Case "위탁계좌"
                        Return 2
                    Case "수익증권(펀드)"
                        Return 3
                    Case Else
                        Return -1
                End Select
            Case Else
                Return -1
        End Select

    End Function

#End Region

#Region "util func"
    ''' <summary>
    ''' Length 8 with a '.', '-' or '/' is read as a two-digit-year form: month from characters 4-5
    ''' and day from the last two, with the year digits ignored. The year is the current one unless
    ''' that month is later than the current month, in which case it is the previous year. For
    ''' example, with the current month 3, month 11 resolves to last year. Length 8 with no
    ''' separator is read as four-digit year, month, day. Length 10 turns '.' and spaces into '/'
    ''' before CDate. Any other length goes straight to CDate, which throws on text it cannot parse.
    ''' </summary>
    Friend Function CDate2(ByVal strInput As String) As Date
        Select Case Len(strInput)
            Case 8
                If InStr(1, strInput, ".") + InStr(1, strInput, "-") + InStr(1, strInput, "/") > 0 Then

                    Select Case Val(Month(Now)) >= Val(Mid(strInput, 4, 2))
                        Case True
                            CDate2 = DateSerial(Year(Now), CInt(Val(Mid(strInput, 4, 2))), CInt(Val(Right(strInput, 2))))
                        Case False
                            CDate2 = DateSerial(Year(Now) - 1, CInt(Val(Mid(strInput, 4, 2))), CInt(Val(Right(strInput, 2))))
                    End Select

                Else
                    CDate2 = DateSerial(CInt(Left(strInput, 4)), CInt(Mid(strInput, 5, 2)), CInt(Right(strInput, 2)))
                End If

            Case 10
                CDate2 = CDate(Replace(Replace(strInput, ".", "/"), " ", "/"))
            Case Else
                CDate2 = CDate(strInput)
        End Select
    End Function

    ''' <summary>
    ''' The key ID is derived from strID, so decrypting needs the same strID that was used here.
    ''' </summary>
    Friend Function getEncryptData(ByVal strID As String, ByVal strData As String) As String
        Dim oSeed As New MyTaxBookTelmevik.CmpSeed
        Dim strEncryptData As String = ""

        oSeed.SeedKey = "SEED_KEY_PLACEHOLDER"
        strEncryptData = oSeed.SetEncryptData(oSeed.GetSeedKeyID(strID), strData)
        oSeed = Nothing

        Return strEncryptData
    End Function

    ''' <summary>
    ''' Same key setup as getEncryptData, with the key ID taken from strID, then strData is
    ''' decrypted.
    ''' </summary>
    Friend Function getDecryptData(ByVal strID As String, ByVal strData As String) As String
        Dim oSeed As New MyTaxBookTelmevik.CmpSeed
        Dim strDecryptData As String = ""

        oSeed.SeedKey = "SEED_KEY_PLACEHOLDER"
        strDecryptData = oSeed.GetDeCryptData(oSeed.GetSeedKeyID(strID), strData)
        oSeed = Nothing

        Return strDecryptData
    End Function
#End Region

End Module
