' Holds one scraping job's settings, status and results in ScrapSheet, and a keyed list of such
' jobs in ScrapSheets. The caller fills each sheet's input properties before a run and reads the
' status, error and OutData properties after it. ScrapSheet creates its data store in New, and
' Dispose sets it to Nothing. ScrapSheets wraps a VB Collection whose items can be reached by a
' string key, by an integer key stored as "list" plus the number, or by a zero-based position.
' AvailableCount reports how many sheets are still neither finished nor unavailable.
Option Explicit On

Public Class ScrapSheet
  Implements IDisposable
  '  NOTE: 다음 코드는 Visual Basic에 필요합니다.
  Private disposedValue As Boolean

  ' IDisposable
  Protected Overridable Sub Dispose(ByVal disposing As Boolean)
    ' The disposedValue flag makes the cleanup run only once, however many times Dispose is
    ' called.
    If Not Me.disposedValue Then
      If disposing Then
        ' NOTE: 명시적으로 호출되는 경우 관리되는 리소스를 해제합니다.
      End If
      ' NOTE: 공유되지 않는 리소스를 해제합니다.
      Me.ScrapDataStore = Nothing

    End If
    Me.disposedValue = True
  End Sub

#Region " IDisposable 지원 "
  ' Visual Basic에 의해 추가된 코드입니다.
  ' 수정하지 마십시오. "이 코드를 수정하지 마십시오"를 바꾸지 마십시오.
  Public Sub Dispose() Implements IDisposable.Dispose
    ' 이 코드를 수정하지 마십시오. 정리 코드를 상기 Dispose(disposing As Boolean)에 입력하십시오.
    Dispose(True)
    GC.SuppressFinalize(Me)
  End Sub
#End Region
  ''' <summary>
  ''' AvailableCount treats End (10) and NoAvailable (-20) as not available, so Ready (0), Working
  ''' (5) and Error (-1) sheets are still counted.
  ''' </summary>
  Public Enum enmStatus
    enm_Ready = 0 'notworking
    enm_Working = 5 'doing
    enm_Error = -1 'On Error
    enm_End = 10 'Processing End
    enm_NoAvailable = -20 'NoAvailable
  End Enum

  Public Property AccountIDX As Int64 = 0
  Public Property ScriptName As String = ""
  Public Property ServiceName As String = ""

 '서비스정보
  Public Property InDataCount As Integer = 0 '최대Row수
  ''' <summary>
  ''' A new sheet starts as Ready, so it counts as available until its status is set to End or
  ''' NoAvailable.
  ''' </summary>
  Public Property RefreshStatus As enmStatus = enmStatus.enm_Ready 'Refresh상태
  Public Property IsDynamic As Boolean = True
  Public Property RefreshType1 As String = "" '누적방법(Append,Replace,Append(AllClear))
  Public Property RefreshType2 As String = ""
  Public Property RefreshType3 As String = ""
  Public Property RefreshType4 As String = ""
  Public Property RefreshType5 As String = ""
  Public Property Owner1 As String = ""
  Public Property Owner2 As String = ""
  Public Property Owner3 As String = ""
  Public Property Owner4 As String = ""
  Public Property Owner5 As String = ""
  Public Property Account1 As String = "" '직원번호
  Public Property Account2 As String = "" '사업장코드
  Public Property Account3 As String = ""
  Public Property Account4 As String = ""
  Public Property Account5 As String = ""
  Public Property Account6 As Double = 0 'WebID
  Public Property Account7 As Double = 0 'CalamsID
  Public Property Account8 As String = "" '계좌번호
  Public Property Account9 As String = "" '계좌비밀번호
  Public Property Account10 As String = "" '모바일계좌번호
  Public Property Account11 As String = ""
  Public Property Account12 As String = ""
  Public Property Account13 As String = ""

  Public Property Account14 As String = ""
  Public Property Account15 As String = ""
  Public Property Account16 As String = ""
  Public Property Account17 As String = ""
  Public Property Account18 As String = ""
  Public Property Account19 As String = "" '공동인증서명
  Public Property Account20 As String = "" '공동인증서비밀번호
  Public Property Date1 As String = "" 'Query시작일자(대출시작일)
  Public Property Date2 As String = "" 'Query마감일자(대출종료일)
  Public Property Date3 As String = "" 'Diff(Query시작일자 - Query마감일자)
  Public Property Date4 As String = "" 'Biz Date
  Public Property Date5 As String = "" 'System Date
  Public Property InETC1 As String = ""
  Public Property InETC2 As String = ""
  Public Property InETC3 As String = "" 'Company
  Public Property InETC4 As String = "" 'Department Code
  Public Property InETC5 As String = "" 'SabangNumber
  Public Property IsSuccess As Boolean = False
  ''' <summary>
  ''' The initializer runs for each new instance, so this holds the sheet's creation time on a
  ''' 24-hour clock until it is overwritten.
  ''' </summary>
  Public Property RefreshDate As String = Format(Now, "yyyy-MM-dd HH:mm:ss")
  Public Property OnErrorNumber As Integer = 0
  Public Property OnStatusMessage As String = ""

 '결과정보
  Public Property OutData1 As String = ""
  Public Property OutData2 As String = "" 'Account1.Owner21.RefreshType1
  Public Property OutData3 As String = "" 'Account1.Owner22.RefreshType2
  Public Property OutData4 As String = "" 'Account1.Owner23.RefreshType3
  Public Property OutData5 As String = "" '[file]outdata.txt를 가리킴

 '인증정보
  Public Property CertIsAutoLogin As Boolean = False '자동로그인 Y(1)/N(0)
  Public Property CertName As String = ""            '공동인증서명
  Public Property CertPass As String = ""            '공동인증서비밀번호
  Public Property CertType As String = ""            '공동인증서구분(AASunGui)
  Public Property CertPublish As String = ""         '공동인증서 Issued by (KICA, Kftc, Signkorea, Yessign)
  Public Property CertExpiredDate As String = ""     '공동인증서 상태정보

  Public Property BalancePosition As Integer = 0
  Public Property OwnerFormName As String = ""
  Public Property OwnerHandle As Integer = 0

#Region " Dictionary type property method "
  ''' <summary>
  ''' New creates this store, and Dispose releases it by setting it to Nothing.
  ''' </summary>
  Public Property ScrapDataStore As smDataStore

  ''' <summary>
  ''' New does not create these dictionaries, so each stays Nothing until the caller assigns one.
  ''' </summary>
  Public Property AccountLists As Dictionary(Of String, cAccountList)
  Public Property ApproveLists As Dictionary(Of String, cApproveList)

  Public Property DemandBaseLists As Dictionary(Of String, cDemandBaseList)
  Public Property DemandLists As Dictionary(Of String, cDemandList)

  Public Property LimitLists As Dictionary(Of String, cLimitList)
  Public Property PointLists As Dictionary(Of String, cPointList)

  Public Property TradeLists As Dictionary(Of String, cTradeList)
#End Region

  Public Sub New()
    ScrapDataStore = New smDataStore
  End Sub


End Class
'###################################################################
Public Class ScrapSheets
  Implements IDisposable
  '  NOTE: 다음 코드는 Visual Basic에 필요합니다.
  Private disposedValue As Boolean

  ' IDisposable
  Protected Overridable Sub Dispose(ByVal disposing As Boolean)
    ' The collection is emptied before the reference is dropped, so other references to the same
    ' Collection also see it empty.
    If Not Me.disposedValue Then
      If disposing Then
        ' NOTE: 명시적으로 호출되는 경우 관리되는 리소스를 해제합니다.
      End If
      ' NOTE: 공유되지 않는 리소스를 해제합니다.
      Me.m_Col.Clear()
      Me.m_Col = Nothing

    End If
    Me.disposedValue = True
  End Sub

#Region " IDisposable 지원 "
  ' Visual Basic에 의해 추가된 코드입니다.
  ' 수정하지 마십시오. "이 코드를 수정하지 마십시오"를 바꾸지 마십시오.
  Public Sub Dispose() Implements IDisposable.Dispose
    ' 이 코드를 수정하지 마십시오. 정리 코드를 상기 Dispose(disposing As Boolean)에 입력하십시오.
    Dispose(True)
    GC.SuppressFinalize(Me)
  End Sub
#End Region

  Private m_Col As Collection
  ''' <summary>
  ''' With an empty key the item is added without a key and can then be reached only by position; a
  ''' duplicate non-empty key makes Collection.Add throw.
  ''' </summary>
  Public Function Add(ByRef pList As ScrapSheet, Optional ByVal sKey As String = "") As ScrapSheet
    If sKey = "" Then
      [m_Col].Add(Item:=pList)
    Else
      [m_Col].Add(Item:=pList, Key:=sKey)
    End If
    ' Returns the same instance it was given, so the caller can add and use a sheet in one
    ' expression.
    Return pList
  End Function
  ''' <summary>
  ''' An integer key is stored as text, so 3 becomes "list3", the form that Item(iKey, True) and
  ''' Remove(iKey) look up.
  ''' </summary>
  Public Function Add(ByRef pList As ScrapSheet, ByVal iKey As Integer) As ScrapSheet
    [m_Col].Add(Item:=pList, Key:="list" & iKey.ToString)
    Return pList
  End Function
  Default Public ReadOnly Property Item(ByVal strKey As String) As ScrapSheet
    Get
      Try
        ' A missing key makes Collection.Item throw, and the Catch turns that into Nothing instead
        ' of an error.
        Return TryCast([m_Col].Item(strKey), ScrapSheet)
      Catch ex As Exception
        Return Nothing
      End Try
    End Get
  End Property
  ''' <summary>
  ''' Without IsKeyType the integer is a zero-based position, so 0 reads Collection item 1; an
  ''' out-of-range position returns Nothing.
  ''' </summary>
  Default Public ReadOnly Property Item(ByVal iKey As Integer, Optional ByVal IsKeyType As Boolean = False) As ScrapSheet
    Get
      Try
        If IsKeyType = True Then
          Return TryCast([m_Col].Item("list" & iKey.ToString), ScrapSheet)
        Else
          Return TryCast([m_Col].Item(iKey + 1), ScrapSheet)
        End If
      Catch ex As Exception
        Return Nothing
      End Try
    End Get
  End Property
  ''' <summary>
  ''' Gives the same count as Length, including sheets that AvailableCount skips.
  ''' </summary>
  Public ReadOnly Property RowCount() As Integer
    Get
      Return m_Col.Count
    End Get
  End Property
  Public Function AvailableCount() As Integer
    Dim pList As ScrapSheet
    Dim nCount As Integer = 0

    ' Collection positions start at 1, so the loop runs from 1 to Count.
    For n As Integer = 1 To [m_Col].Count() Step 1
      pList = CType(m_Col(n), ScrapSheet)
      Select Case pList.RefreshStatus
        Case ScrapSheet.enmStatus.enm_End, ScrapSheet.enmStatus.enm_NoAvailable
        Case Else
          nCount += 1
      End Select
    Next
    Return nCount
  End Function
  Public ReadOnly Property Length() As Integer
    Get
      Return [m_Col].Count()
    End Get
  End Property
  Public Sub Remove(ByVal iKey As Integer)
    ' This looks up the "list" key form, not a position, unlike the default integer Item; a
    ' missing key is not caught here.
    [m_Col].Remove("list" & iKey.ToString)
  End Sub
  Public Sub Remove(ByVal strKey As String)
    [m_Col].Remove(strKey)
  End Sub
  Public Sub Clear()
    [m_Col].Clear()
  End Sub

  Public Sub New()
    m_Col = New Collection()
  End Sub
  Public Sub Reset()
    m_Col.GetEnumerator.Reset()
  End Sub
End Class
