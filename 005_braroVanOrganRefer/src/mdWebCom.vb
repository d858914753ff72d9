'================================================================================
'
' ms-dos1 서비스와 연결하기 위한 각종 함수들 모듬
'
'================================================================================
Module mdWebCom

    '================================================================================
    ' 변수 선언 및 초기화
    '================================================================================

    'amc 암호화 관련 종자키값
    Private Const ENCRYPTFIXKEY = 234 'DO NOT CHANGE

    '================================================================================
    '
    ' 지정한 URL 을 참조하기 위해 XMLHTTP 연결을 한다.
    '
    '================================================================================
    ' strPath 는 서버 응용 프로그램 경로 지정 ( 상대 경로만 )
    ' strMethod 는 Get 또는 Post 형 지정
    ' strGData 는 GET 질의 문자열 지정
    ' strPData 는 POST 의뢰 자료 지정 ( 보통 XML String 임 )
    ' strConType 는 POST 연결시 Content-Type 을 지정 ( 통상 text/xml 임 )
    '
    ' ms-dos1 서비스만을 위한 것으로 재정비 한다.
    Friend Function Connect(ByRef pCon As ixneLia.CxmlConnect, _
                            ByVal strPath As String, _
                            ByVal strMethod As String, _
                            ByVal strGData As String, _
                            ByVal strPData As String, _
                            ByVal strConType As String) As Boolean
        Dim bResult As Boolean
        bResult = False

        With pCon
            .conHost = "http://www.webservice.example"
            .conMethod = strMethod
            .conPath = strPath
            .conContentType = strConType
            .conGetData = strGData
            .conPostData = strPData
            .conIsAsync = False

            Try
                bResult = .Connect()
            Catch ex As Exception
                .XMLString = ex.Message '최종 에러메세지
                bResult = False
            End Try
        End With

        Connect = bResult
    End Function

    Public Function GetServerTime() As String
        Dim oCon As ixneLia.CxmlConnect = New ixneLia.CxmlConnect
        Dim strResult() As String = {""}
        Dim Retnvalue As String
        Retnvalue = ""

        Try
            With oCon
                .conHost = "http://www.webservice.example"
                .conPath = "/web_prgs/getserverdatetime_xe.php"
                .conMethod = "GET"
                .conIsAsync = False

                If Not .Connect() Then
                    Retnvalue = Format(Now, "yyyy-MM-dd HH:mm")
                Else
                    strResult = Split(.XMLString, vbCrLf)
                    If strResult(0) = "OK" Then
                        If strResult.Length = 2 Then
                            Retnvalue = strResult(1)
                        Else
                            Retnvalue = Format(Now, "yyyy-MM-dd HH:mm")
                        End If
                    Else
                        Retnvalue = Format(Now, "yyyy-MM-dd HH:mm")
                    End If
                End If
            End With
        Catch ex As Exception
            Retnvalue = Format(Now, "yyyy-MM-dd HH:mm")
        End Try
        oCon = Nothing

        GetServerTime = Retnvalue
    End Function

    '===============================================================================
    ' URL 호환 문자열로 바꾸기
    '===============================================================================
    Public Function URLEncode(ByVal strValue As String) As String
        On Error GoTo LClearError
        Dim i As Integer
        Dim strChr As String
        Dim strValEncode As String
        Dim strBuf As String

        ' 문자열의 앞뒤 공백을 제거합니다.
        strValEncode = Trim(strValue)
        strBuf = ""

        ' strValEncode 의 크기만큼 루프
        For i = 1 To Len(strValEncode)
            ' 한문자 추출
            strChr = Mid(strValEncode, i, 1)

            ' 추출한 문자가   0 ~ 9  , a ~ z, A ~ Z     또는
            '                              _ . - *      문자라면
            If strChr = "0" Or (strChr >= "1" And strChr <= "9") Or _
                    (strChr >= "a" And strChr <= "z") Or _
                    (strChr >= "A" And strChr <= "Z") Or _
                    strChr = "-" Or strChr = "_" Or strChr = "." Or strChr = "*" Then

                ' strBuf 에 추출한 문자를 삽입
                strBuf = strBuf & strChr
            ElseIf strChr = " " Then
                ' 추출한 문자가 공백이라면 %20                로 변환
                strBuf = strBuf & "%" & Hex(Asc(strChr))
            Else
                ' strChr 문자열을 ASCII 코드로 변환한 후 이를 16진수로 변환후 3자리로 표시
                strChr = Hex(Asc(strChr))

                Select Case Len(strChr)
                    Case 1
                        strBuf = strBuf & "%0" & strChr
                    Case 2
                        strBuf = strBuf & "%" & strChr
                    Case 4
                        strBuf = strBuf & "%" & Left(strChr, 2) & "%" & Mid(strChr, 3, 2)
                    Case Else
                        strChr = Replace(strChr, "FFFF", "")
                        strBuf = strBuf & "%" & Left(strChr, 2) & "%" & Mid(strChr, 3, 2)
                End Select
            End If
        Next

        URLEncode = strBuf
        Exit Function
LClearError:
        Err.Clear()
    End Function

    '===============================================
    '역암호화
    '===============================================
    Public Function DecryptPassword(ByVal strPass As String) As String
        Dim i As Integer, iVal As Integer, iRnd As Integer
        Dim strTemp As String, strBuff As String
        On Error GoTo LClearError

        DecryptPassword = ""
        strBuff = ""
        iRnd = Hex2Int(Left(strPass, 2))

        For i = 3 To Len(strPass) Step 4
            strTemp = Mid(strPass, i, 4)
            iVal = Hex2Int(Right(strTemp, 2))
            strBuff = strBuff & _
                      Chr(Math.Abs(IIf(Left(strTemp, 2) = "FF", _
                      ENCRYPTFIXKEY + iVal - iRnd, _
                      iVal - ENCRYPTFIXKEY + iRnd)))
        Next i
        DecryptPassword = strBuff

        Exit Function
LClearError:
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, Err.Number)
        Err.Clear()
        On Error GoTo 0
        DecryptPassword = strPass
    End Function

    '===============================================
    '암호화
    '===============================================
    '받은 패스워드 문자열을 모두 아스키코드로 대치하고,
    '1~100 중 하나의 숫자와 함께 고정키에서 빼서 16진수로 바꿔 패스워드 문자열 생성해 돌림.
    '빼는 숫자는 하나의 문자열에서는 하나의 값으로 정함.
    Public Function EncryptPassword(ByVal strPass As String) As String
        Dim i As Integer, iVal As Integer, iRnd As Integer
        Dim strBuff As String = ""
        iRnd = Int(100 * Rnd()) + 1

        For i = 1 To Len(strPass)
            iVal = ENCRYPTFIXKEY - Asc(Mid(strPass, i, 1)) - iRnd
            strBuff = strBuff & IIf(iVal < 0, _
            "FF" & Right("00" & Hex(Math.Abs(iVal)), 2), _
            "00" & Right("00" & Hex(iVal), 2))
        Next i

        EncryptPassword = Right("00" & Hex(iRnd), 2) & strBuff
    End Function

    '===============================================
    '16진수 문자열을 10진수로 바꾼다.
    '===============================================
    Private Function Hex2Int(ByVal strHex As String) As Integer
        Dim i As Long, iVal As Integer, iRet As Integer
        Dim strTemp As String

        iRet = 0

        For i = 1 To Len(strHex)
            strTemp = Mid(strHex, i, 1)
            Select Case Asc(strTemp)
                Case 65 To 70
                    iVal = Asc(strTemp) - 55
                Case 97 To 102
                    iVal = Asc(strTemp) - 87
                Case Else
                    iVal = strTemp
            End Select
            iRet = iVal * 16 ^ (Len(strHex) - i) + iRet
        Next i

        Hex2Int = iRet
    End Function

End Module
