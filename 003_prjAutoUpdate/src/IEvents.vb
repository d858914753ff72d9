' Relays download progress to listeners: each public Sub raises exactly one event and passes its
' arguments unchanged and in the same order. Visual Basic lets only the declaring class raise its
' events, so code outside calls these Subs, and handlers attached with WithEvents or AddHandler
' receive the values.
Option Explicit On
Option Strict On

Class IEvents
    ''' <summary>
    '''     현의 다운로드 정보 이밴트입니다.
    ''' </summary>
    Public Event evtDownInfo(ByVal szFileName As String, ByVal dSize As Double, ByVal iCnt As Short, ByVal iTotalCnt As Short)

    ''' <summary>
    '''     현재 다운로드 이밴트입니다.
    ''' </summary>
    Public Event evtDownLoad(ByVal dCurrentSize As Double, ByVal dTotalSize As Double)

    ''' <summary>
    '''     STATUS 이밴트입니다.
    ''' </summary>
    Public Event evtStatus(ByVal iCnt As Short, ByVal szFileName As String, ByVal szMsg As String)

    ''' <summary>
    '''     DEBUG 이밴트입니다.
    ''' </summary>
    Public Event evtViewDown(ByVal strMSG As String)

    ''' <summary>
    '''     다운로드 완료입니다.
    ''' </summary>
    Public Event evtDownComplete(ByVal strMSG As String)

    Public Sub ViewDown(ByVal strMSG As String)
        RaiseEvent evtViewDown(strMSG)
    End Sub

    ''' <summary>
    ''' The count comes first and the file name second here, matching evtStatus.
    ''' </summary>
    Public Sub StateMsg(ByVal iCnt As Short, ByVal szFileName As String, ByVal szMessage As String)
        RaiseEvent evtStatus(iCnt, szFileName, szMessage)
    End Sub

    ''' <summary>
    ''' Neither size is checked, so current may exceed total.
    ''' </summary>
    Public Sub DownMsg(ByVal dCurrentDown As Double, ByVal dTotalSize As Double)
        RaiseEvent evtDownLoad(dCurrentDown, dTotalSize)
    End Sub

    ''' <summary>
    ''' Arguments map by position, so dDownSize arrives as dSize and iCurrentCnt as iCnt.
    ''' </summary>
    Public Sub FileMsg(ByVal szFileName As String, ByVal dDownSize As Double, ByVal iCurrentCnt As Short, ByVal iTotalCnt As Short)
        RaiseEvent evtDownInfo(szFileName, dDownSize, iCurrentCnt, iTotalCnt)
    End Sub

    Public Sub DownComplete(ByVal strMSG As String)
        RaiseEvent evtDownComplete(strMSG)
    End Sub
End Class
