Imports ADODB

Module mdMig

    '기존 엑셀 사용에서 프로그램 등록 사용자는
    'itemlower item이 없는 경우만 설정
    Friend Function setDefaultValues() As Boolean
        ' Any nonzero count converts to True, so seeding runs only when this user has no itemlower
        ' rows.
        If mdDB.getRecordCount(gFile.MBookCon, "SELECT * FROM itemlower WHERE uid='" & Replace(gFile.MBookID, "'", "''") & "'") Then
            Return True
        End If

        Dim aParam As mdDB.ADOPARAM = New mdDB.ADOPARAM
        Dim aParamList As Dictionary(Of Integer, mdDB.ADOPARAM) = New Dictionary(Of Integer, mdDB.ADOPARAM)

        ' All four procedures receive the same single userid parameter.
        aParam.ParamName = "userid"
        aParam.ParamType = DataTypeEnum.adBSTR
        aParam.ParamValue = gFile.MBookLoginID

        aParamList.Add(0, aParam)
        '항목대분류
        If mdDB.OpenParamProc(gFile.MBookCon, "qr_new_user_itemupper", aParamList) = False Then
            Return False
        End If

        '항목소분류
        If mdDB.OpenParamProc(gFile.MBookCon, "qr_new_user_itemlower", aParamList) = False Then
            Return False
        End If

        '태그체계1
        If mdDB.OpenParamProc(gFile.MBookCon, "qr_new_user_tagmain", aParamList) = False Then
            Return False
        End If

        '태그체계2
        If mdDB.OpenParamProc(gFile.MBookCon, "qr_new_user_tagsub", aParamList) = False Then
            Return False
        End If

        Return setDefaultValues_AutoKeyWord()
    End Function


    Private Function setDefaultValues_AutoKeyWord() As Boolean
        Dim strID As String = Replace(gFile.MBookID, "'", "''")
        ' The & inside the SQL is concatenation done by the database. Only rows without an owner
        ' are rewritten: ID u1 turns akwidx 12 into u1_12, and rows already owned stay as they are.
        Dim strSQL As String = "UPDATE autokeyword SET akwidx='" & strID & "_' & akwidx,uid='" & strID & "',ilidx='" & strID & "_' & ilidx WHERE uid IS NULL OR uid=''"

        Return mdDB.ExecuteNonQuery(gFile.MBookCon, strSQL, "자동분류 기본값 설정")
    End Function


End Module
