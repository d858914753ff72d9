Imports ADODB
Imports brarovanReport

''' <summary>A fresh data file made as the first run makes it (006 InitApp + mdMig.setDefaultValues), in a temp folder.</summary>
Public Module DataFile
    ''' <summary>
    ''' Builds a fresh data file in its own temp folder, named by a new GUID, so repeated or
    ''' parallel tests never share one; loginId falls back to id when omitted, so by default both
    ''' are "u1".
    ''' </summary>
    Public Function NewFile(Optional id As String = "u1", Optional loginId As String = Nothing) As sylaVio.cMBFile
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "bvdata" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(dir)
        ' The trailing "/" is cut from the base directory for the app path only; the data and
        ' backup paths both point at the one new temp folder.
        Dim f As New sylaVio.cMBFile With {.ServiceName = "brarovan", .ServiceExtName = "dtb", .MBookID = id,
            .MBookLoginID = If(loginId, id), .MBookLoginPWD = "pw", .MBookAppPath = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c),
            .MBookMyDataPath = dir, .MBookMyBackPath = dir, .MBookImagePath = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "dbimages"), .MBookUserName = "홍길동"}
        ' The order matters: the file must exist before it opens, and the user info is saved
        ' through the connection that the open sets up. AndAlso stops at the first False, and that
        ' throws.
        If Not (f.CreateUserDataFile("") AndAlso f.MBookFileOpen() AndAlso f.SaveUserInfo(f.MBookCon)) Then Throw New Exception("data file")
        ' A single parameter, keyed 0, carries the login ID (not MBookID) to each of the four
        ' stored queries below.
        Dim p As New Dictionary(Of Integer, mdDB.ADOPARAM) From {{0, New mdDB.ADOPARAM With {.ParamName = "userid", .ParamType = DataTypeEnum.adBSTR, .ParamValue = f.MBookLoginID}}}
        ' These seed the upper and lower items and the tag rows; DataTests.FirstRunSeedsUserData
        ' checks the results: 3 upper items, 20 lower items and 2 tag rows.
        For Each q In {"qr_new_user_itemupper", "qr_new_user_itemlower", "qr_new_user_tagmain", "qr_new_user_tagsub"}
            If Not mdDB.OpenParamProc(f.MBookCon, Nothing, q, p) Then Throw New Exception(q)
        Next
        ' The ID is spliced into the SQL text, so single quotes are doubled; for example, o'k
        ' becomes o''k.
        Dim strID = Replace(f.MBookID, "'", "''")
        ' With no WHERE clause, every autokeyword row gets the ID and "_" put before akwidx and
        ' ilidx, and gets uid set. For ID u1, an ilidx of 13 becomes u1_13, which DataTests reads
        ' back.
        mdDB.ExecuteNonQuery(f.MBookCon, "UPDATE autokeyword SET akwidx='" & strID & "_' & akwidx,uid='" & strID & "',ilidx='" & strID & "_' & ilidx", "")
        ' Recorded so that CloseAll can close this connection later.
        Opened.Add(f)
        Return f
    End Function
    ''' <summary>
    ''' NewFile fills this list and CloseAll empties it.
    ''' </summary>
    Public Opened As New List(Of sylaVio.cMBFile)
    ''' <summary>Closes the files that tests opened (WatchAttribute.After).</summary>
    Public Sub CloseAll()
        For Each f In Opened
            ' The empty Catch lets closing go on when a test has already closed its own
            ' connection, as the DataTests methods do.
            Try : f.MBookCon.Close() : Catch : End Try
        Next
        ' Cleared only after the loop, because the list must not change while For Each walks it.
        Opened.Clear()
    End Sub

    ''' <summary>Sample rows for the list and report tests, all in this year's March (3) and April (4): ledgers u1_1 card sales (27),
    ''' u1_2 cash receipts (22), u1_3 bank (3), u1_4 health insurance (28); item u1_21 카드수수료 added.</summary>
    Public Sub AddSampleRows(f As sylaVio.cMBFile)
        ' Every key starts with the file's ID, in the same ID_n form that the seeding produces.
        Dim u = f.MBookID
        ' Adds item ID_21 under upper item ID_2; the card-fee trades below book their withdrawals
        ' to _21.
        Sql(f, "INSERT INTO itemlower (uid,ilidx,iuidx,ilname,ilorder) VALUES (?,?,?,'카드수수료',12)", u, u & "_21", u & "_2")
        ' Each array holds a key suffix, the atidx value and the ledger name.
        For Each a In {({"_1", 27, "카드매출장부"}), ({"_2", 22, "현금영수증장부"}), ({"_3", 3, "보통예금"}), ({"_4", 28, "건강보험"})}
            Sql(f, "INSERT INTO account (uid,aiidx,atidx,ainame,ainumber) VALUES (?,?,?,?,'')", u, u & a(0), a(1), a(2))
        Next
        Dim n = 0
        ' Each array holds the ledger suffix, month, day, item suffix, deposit, withdrawal and
        ' card name. For example, ledger _3 takes 500000 in, 70000 out and 40000 in, which gives
        ' 470000.
        For Each t In {({"_1", 3, 5, "_4", 100000, 0, "KB카드"}), ({"_1", 3, 6, "_21", 0, 2000, "KB카드"}), ({"_1", 4, 10, "_4", 50000, 0, "신한카드"}),
                       ({"_1", 4, 11, "_21", 0, 1000, "신한카드"}), ({"_2", 3, 7, "_5", 30000, 0, Nothing}), ({"_2", 4, 8, "_5", 20000, 0, Nothing}),
                       ({"_3", 3, 3, "_6", 500000, 0, Nothing}), ({"_3", 4, 4, "_9", 0, 70000, Nothing}), ({"_3", 4, 5, "_7", 40000, 0, Nothing})}
            n += 1
            ' Only one side of each trade is nonzero, so titotalmoney is their sum. Dates use the
            ' current year so that lists scoped to this year find them.
            Sql(f, "INSERT INTO tradeinfo (uid,tiidx,aiidx,tiorder,tidate,ilidx,tilmoney,tirmoney,titotalmoney,ticardname,tiremark) VALUES (?,?,?,?,?,?,?,?,?,?,'거래처')",
                u, u & "_t" & n, u & t(0), n, DateSerial(Year(Now), t(1), t(2)), u & t(3), t(4), t(5), t(4) + t(5), t(6))
        Next
        ' The self part 90000 plus the treasury part 210000 gives 300000; with m2's 100000 below,
        ' the insurance ledger totals 400000.
        Sql(f, "INSERT INTO medicareinfo (uid,miidx,aiidx,ilidx,mitype,midate,mitotalmoney,miselfmoney,mitreasurymoney) VALUES (?,'m1',?,?,'요양급여매출',?,300000,90000,210000)", u, u & "_4", u & "_1", DateSerial(Year(Now), 3, 15))
        Sql(f, "INSERT INTO medicareinfo (uid,miidx,aiidx,ilidx,mitype,midate,mitotalmoney,miselfmoney,mitreasurymoney) VALUES (?,'m2',?,?,'의료급여매출',?,100000,0,100000)", u, u & "_4", u & "_2", DateSerial(Year(Now), 4, 15))
    End Sub

    ''' <summary>Runs SQL with ? placeholders through an ADODB Command; returns its recordset.</summary>
    Public Function Sql(f As sylaVio.cMBFile, text As String, ParamArray vals() As Object) As Recordset
        Dim c As New Command With {.ActiveConnection = f.MBookCon, .CommandText = text}
        ' Adds one unnamed input parameter per value, in order; only position links each value to
        ' its ? marker.
        For Each v In vals : c.Parameters.Append(c.CreateParameter("", DataTypeEnum.adEmpty, ParameterDirectionEnum.adParamInput, 0, v)) : Next
        ' A recordset comes back even for INSERT and UPDATE, and callers that change rows ignore
        ' it.
        Return c.Execute()
    End Function

    ''' <summary>
    ''' Returns the first field of the first row, or Nothing when the query yields no rows.
    ''' </summary>
    Public Function Scalar(f As sylaVio.cMBFile, text As String, ParamArray vals() As Object) As Object
        ' vals is handed on as the whole array, so Sql binds the same values in the same order.
        Dim rs = Sql(f, text, vals)
        Return If(rs.EOF, Nothing, rs.Fields(0).Value)
    End Function
End Module
