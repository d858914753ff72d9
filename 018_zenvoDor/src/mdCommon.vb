''' <summary>
''' Holds module-level helpers for the application. A service name maps to a window title. A text
''' account-type name becomes an integer type code within a numbered part, and a combo box is filled
''' with the type names for a part. A date string is parsed in one of three layouts, chosen by the
''' string's length.
''' </summary>
Module mdCommon

    ''' <summary>
    ''' Empty entry point.
    ''' </summary>
    Public Sub Main()

    End Sub


    ''' <summary>
    ''' The match ignores case through LCase. Every listed name, and any unlisted name, gets the
    ''' same title.
    ''' </summary>
    Friend Function getServiceTitle(ByVal strServiceName As String) As String

        Select Case LCase(strServiceName)
            Case "acas"
                getServiceTitle = "온라인 조회"
            Case "doctorqloo"
                getServiceTitle = "온라인 조회"
            Case "htms"
                getServiceTitle = "온라인 조회"
            Case "moneybook"
                getServiceTitle = "온라인 조회"
            Case "moneyplan"
                getServiceTitle = "온라인 조회"
            Case "taxbook"
                getServiceTitle = "온라인 조회"
            Case "1intax"
                getServiceTitle = "온라인 조회"

            Case Else
                getServiceTitle = "온라인 조회"
        End Select
    End Function

    ''' <summary>
    ''' Despite its name, returns an integer code for strName within part iPart. Each test checks
    ''' whether the text appears anywhere in the name, and the first match wins. When nothing
    ''' matches, parts 1, 3 and 4 fall back to 1, 10 and 11, while part 2, part 6 and every other
    ''' part give -1.
    ''' </summary>
    Friend Function getAccountTypeName(ByVal iPart As Integer, ByVal strName As String) As Integer

        Select Case iPart
            Case 1
                If InStr(1, strName, "현금출납장") > 0 Then
                    getAccountTypeName = 1
                ElseIf InStr(1, strName, "현금영수증") > 0 Then
                    getAccountTypeName = 2
                Else
                    getAccountTypeName = 1
                End If
            Case 2
                If InStr(1, strName, "보통예금") > 0 Then
                    getAccountTypeName = 3
                ElseIf InStr(1, strName, "적금") > 0 Then
                    getAccountTypeName = 4
                ElseIf InStr(1, strName, "정기예금") > 0 Then
                    getAccountTypeName = 5
                ElseIf InStr(1, strName, "은행대출") > 0 Then
                    getAccountTypeName = 9
                ElseIf InStr(1, strName, "펀드") > 0 Then
                    getAccountTypeName = 6
                ElseIf InStr(1, strName, "외화예금") > 0 Then
                    getAccountTypeName = 7
                ElseIf InStr(1, strName, "기타예금") > 0 Then
                    getAccountTypeName = 8
                Else
                    getAccountTypeName = -1
                End If
            Case 3
                If InStr(1, strName, "신용카드") > 0 Then
                    getAccountTypeName = 10
                Else
                    ' Both branches give 10, so every name in part 3 maps to 10.
                    getAccountTypeName = 10
                End If
            Case 4
                If InStr(1, strName, "종합계좌") > 0 Then
                    getAccountTypeName = 11
                ElseIf InStr(1, strName, "CMA") > 0 Then
                    getAccountTypeName = 12
                ElseIf InStr(1, strName, "위탁계좌") > 0 Then
                    getAccountTypeName = 14
                ElseIf InStr(1, strName, "수익증권(펀드)") > 0 Then
                    getAccountTypeName = 13
                ElseIf InStr(1, strName, "연금") > 0 Then
                    getAccountTypeName = 15
                Else
                    getAccountTypeName = 11
                End If
            Case 6
                If InStr(1, strName, "현금영수증(개인)") > 0 Then
                    getAccountTypeName = 20
                ElseIf InStr(1, strName, "현금영수증(매입)") > 0 Then
                    getAccountTypeName = 21
                ElseIf InStr(1, strName, "현금영수증(매출)") > 0 Then
                    getAccountTypeName = 22
                ElseIf InStr(1, strName, "세금계산서(매입)") > 0 Then
                    ' The tax-invoice names are tested before the plain invoice names. The plain
                    ' names below also require a match at position 1, so "세금계산서(매입)", which holds
                    ' "계산서(매입)" at position 3, cannot fall into 25.
                    getAccountTypeName = 23 '세금계산서(매입)
                ElseIf InStr(1, strName, "세금계산서(매출)") > 0 Then
                    getAccountTypeName = 24 '세금계산서(매출)
                ElseIf InStr(1, strName, "계산서(매입)") = 1 Then
                    getAccountTypeName = 25
                ElseIf InStr(1, strName, "계산서(매출)") = 1 Then
                    getAccountTypeName = 26
                ElseIf InStr(1, strName, "카드매출(승인)") > 0 Then
                    ' Tested before plain "카드매출", which is a prefix of this name. So "카드매출(승인)"
                    ' gives 41 and "카드매출" gives 27.
                    getAccountTypeName = 41 '카드매출(승인)
                ElseIf InStr(1, strName, "카드매출") > 0 Then
                    getAccountTypeName = 27 '카드매출
                ElseIf InStr(1, strName, "보험매출") > 0 Then
                    getAccountTypeName = 28 '보험매출
                ElseIf InStr(1, strName, "연간지급내역") > 0 Then
                    getAccountTypeName = 40 '연간지급내역
                ElseIf InStr(1, strName, "의약품입고") > 0 Then
                    getAccountTypeName = 29
                Else
                    getAccountTypeName = -1
                End If
            Case 10
                getAccountTypeName = -1

            Case Else
                getAccountTypeName = -1
        End Select
    End Function

    ''' <summary>
    ''' Clears the collection before adding, so a part outside 1 to 10 leaves it empty.
    ''' </summary>
    Friend Sub setAccountType(ByRef itm As DevExpress.XtraEditors.Controls.ComboBoxItemCollection, ByVal iPart As Integer)

        itm.Clear()

        Select Case iPart
            Case 1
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
                itm.Add("신용카드")
                itm.Add("하이브리드카드")
            Case 4
                itm.Add("체크카드")
                itm.Add("기타선불카드")
            Case 5
                itm.Add("CMA")
                itm.Add("위탁계좌")
                itm.Add("수익증권(펀드)")
            Case 6
                itm.Add("저축성보험")
                itm.Add("저축성보험(변액)")
                itm.Add("보장성보험")
                itm.Add("보험대출")
            Case 7
                itm.Add("빌려준돈")
                itm.Add("외상매출장")
                itm.Add("부동산")
                itm.Add("기타자산")
            Case 8
                itm.Add("빌린돈")
                itm.Add("카드론")
                itm.Add("외상매입장")
                itm.Add("기타부채")
            Case 9
                itm.Add("비자산")
            Case 10
                itm.Add("사업자용")
        End Select
    End Sub

    ''' <summary>
    ''' Each branch turns the date into its short date string and back to Date, which drops any time
    ''' part and depends on the current culture. Text that CDate cannot parse raises an exception.
    ''' </summary>
    Friend Function CDate2(ByVal strInput As String) As Date


        Select Case Len(strInput)
            Case 8
                '2011 01 05
                CDate2 = DateSerial(Left(strInput, 4), Mid(strInput, 5, 2), Right(strInput, 2)).ToShortDateString
            Case 10
                '2011.01.05
                CDate2 = CDate(Replace(Replace(strInput, ".", "/"), " ", "/")).ToShortDateString
            Case Else
                CDate2 = CDate(strInput).ToShortDateString
        End Select
    End Function

End Module
