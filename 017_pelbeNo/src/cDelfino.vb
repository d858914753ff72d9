' Wraps a COM signing plugin whose dialog, frmDelfino, collects a signature for a bank page. The
' caller passes an array of settings or five separate strings, and these are copied onto the form
' before it is shown modally. The dialog's dlgSignData is then mapped to a result. DelegateSign
' runs the array path on a second thread and exchanges data with it through m_Val, m_Value and
' m_Result. Status messages raised by the form are passed on through this class's OnStatus event.
Imports System.Threading
Imports System.Windows.Forms

Public Class cDelfino
    Implements IDisposable

    Private disposedValue As Boolean

    Public Event OnStatus(ByVal strMsg As String)

    ''' <summary>
    ''' Holds the last result of the five-string DelpinoSign overload; that overload empties it when
    ''' the dialog returns "null" or "cancel".
    ''' </summary>
    Friend DpSignValue As String = ""

    ''' <summary>
    ''' Overwritten with the dialog's dlgSplitKey after each five-string sign; the Split calls in
    ''' this class use their own literal "@!@" rather than this field.
    ''' </summary>
    Friend DpSplitKey As String = "@!@"

    Friend LogoURL As String
    Friend LangURL As String
    Friend Alg As String
    Friend DelpinoPath As String
    ''' <summary>
    ''' Receives the not-installed message when IsDelpinoInstalled fails to create the plugin
    ''' object.
    ''' </summary>
    Friend PKCS7 As String = ""
    Friend VidRandom As String = ""

    ''' <summary>
    ''' WithEvents lets frmDel_OnStatus relay the form's status messages; each sign call replaces
    ''' the form and then sets the field back to Nothing.
    ''' </summary>
    Private WithEvents frmDel As frmDelfino
    ''' <summary>
    ''' m_Val, m_Value and m_Result carry the input, the signed value and the return code between
    ''' DelegateSign and the worker thread.
    ''' </summary>
    Private m_Val() As String
    Private m_Value As String
    Private m_Result As Integer = 0

    Private Delegate Sub CallBackShowDialog(ByRef pOwner As Form)

    ''' <summary>
    ''' Only drops the frmDel reference; the sign methods already dispose each form they create.
    ''' </summary>
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
            Me.frmDel = Nothing
        End If
        Me.disposedValue = True
    End Sub
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        ' 이 코드를 변경하지 마십시오.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' When called off the owner's UI thread, re-invokes itself on that thread through the owner's
    ''' Invoke, so the second pass shows the dialog there.
    ''' </summary>
    Private Sub CustomShowDialog(ByRef pOwner As Form)
        If pOwner.InvokeRequired Then
            Dim d As New CallBackShowDialog(AddressOf CustomShowDialog)
            pOwner.Invoke(d, New Object() {pOwner})
        Else
            frmDel.ShowDialog(pOwner)
        End If
    End Sub

    '델피노존재확인
    Friend Function IsDelpinoInstalled() As Boolean

        Dim objDel As Object

        Try
            ' A failed CreateObject throws, so the function keeps its default False and the
            ' message goes into PKCS7.
            objDel = CreateObject("npdelfinoplugin.DolphinPlugin.1")

            IsDelpinoInstalled = Not (objDel Is Nothing)
        Catch ex As Exception
            PKCS7 = "암호화 모듈이 설치되어 있지 않습니다. 은행 홈페이지를 방문하셔서 인증서 모듈을 설치 후 이용해 주세요."
        End Try

        objDel = Nothing

    End Function

    ''' <summary>
    ''' The out value and return code are read only after Join succeeds, when the worker has
    ''' finished writing them. If the worker hits an exception, m_Value still holds the incoming
    ''' strValue, so the caller gets its own value back with code 104.
    ''' </summary>
    Friend Function DelegateSign(ByRef pVal() As String, ByRef strValue As String) As Integer
        m_Val = pVal
        m_Value = strValue
        MsgBox(m_Val.ToString)
        ' The sign runs on a new STA thread because the dialog and the COM plugin need a
        ' single-threaded apartment. The caller waits, still handling messages, until the
        ' dialog closes.
        Dim Run As Thread = New Thread(AddressOf DelpinoSign)
        Run.SetApartmentState(ApartmentState.STA)
        Run.Start()
        Do While Not Run.Join(10)
            Application.DoEvents()
        Loop
        strValue = m_Value
        DelegateSign = m_Result
    End Function

    '델피노서명
    Private Sub DelpinoSign()

        Dim iTry As Integer = 0

        frmDel = New frmDelfino()

        With frmDel

            .dlgBankName = m_Val(0)

            Dim arrNonce() As String

            arrNonce = Split(m_Val(1), "@!@")
            ' "u@!@n" gives URL "u" and nonce "n", and "u" gives only the URL. "a@!@b@!@c" splits
            ' into three parts, so only "a" is kept and no nonce is set.
            If arrNonce.Length = 2 Then
                .dlgNonceURL = arrNonce(0)
                .dlgNonce = arrNonce(1)
            Else
                .dlgNonceURL = arrNonce(0)
            End If

            .dlgLogoURL = m_Val(2)

            .dlgLanguageURL = m_Val(3)

            .dlgURL = m_Val(4)

            .IsAutoLogin = m_Val(5)

            .CertName = m_Val(6)
            .CertPass = m_Val(7)

        End With
        Dim frmMain As Form

        Try
            ' Any exception while finding the owner form or showing the dialog is caught and
            ' turned into code 104.
            frmMain = Application.OpenForms.Item(m_Val(8))
            CustomShowDialog(frmMain)
            ' LCase makes "NULL" and "Cancel" match, and both give an empty value with code 110.
            ' Any other text, including empty, counts as signed data with code 0.
            Select Case LCase(frmDel.dlgSignData)
                Case "null"
                    m_Value = ""
                    iTry = 110 '취소
                Case "cancel"
                    m_Value = ""
                    iTry = 110 '취소
                Case Else
                    m_Value = frmDel.dlgSignData
                    iTry = 0
            End Select
        Catch ex As Exception
            iTry = 104
        End Try
        frmDel.Close()
        frmDel.Dispose()
        frmDel = Nothing
        ' Set last, after the form has been released.
        m_Result = iTry

    End Sub

    '델피노서명
    Friend Function DelpinoSign(ByRef pVal() As String, ByRef strValue As String) As Integer

        Dim iTry As Integer = 0

        frmDel = New frmDelfino()

        With frmDel

            .dlgBankName = pVal(0)

            Dim arrNonce() As String

            arrNonce = Split(pVal(1), "@!@")
            If arrNonce.Length = 2 Then
                .dlgNonceURL = arrNonce(0)
                .dlgNonce = arrNonce(1)
            Else
                .dlgNonceURL = arrNonce(0)
            End If

            .dlgLogoURL = pVal(2)

            .dlgLanguageURL = pVal(3)

            .dlgURL = pVal(4)

            .IsAutoLogin = pVal(5)

            .CertName = pVal(6)
            .CertPass = pVal(7)

        End With

        Dim frmMain As Form

        Try
            frmMain = Application.OpenForms.Item(pVal(8))
            CustomShowDialog(frmMain)
            Select Case LCase(frmDel.dlgSignData)
                Case "null"
                    strValue = ""
                    iTry = 110 '취소
                Case "cancel"
                    strValue = ""
                    iTry = 110 '취소
                Case Else
                    strValue = frmDel.dlgSignData
                    iTry = 0
            End Select
        Catch ex As Exception
            iTry = 104
        End Try
        frmDel.Close()
        frmDel.Dispose()
        frmDel = Nothing

        DelpinoSign = iTry

    End Function

    '델피노서명
    Friend Function DelpinoSign(ByVal strBank As String, _
                     ByVal strNonceURL As String, _
                     ByVal strLogoURL As String, _
                     ByVal strLangURL As String, _
                     ByVal strWebURL As String) As String

        frmDel = New frmDelfino()
        With frmDel
            Dim arrSplit
            arrSplit = Split(strNonceURL, "@!@")

            ' Tests UBound instead of an exact count, so "a@!@b@!@c" still gives URL "a" and nonce
            ' "b".
            If UBound(arrSplit) >= 1 Then
                .dlgNonceURL = arrSplit(0)
                .dlgNonce = arrSplit(1)
            Else
                .dlgNonceURL = arrSplit(0)
            End If

            .dlgBankName = strBank
            .dlgLanguageURL = strLangURL
            .dlgLogoURL = strLogoURL
            .dlgURL = getWebScript(strBank, strWebURL)
            .ShowDialog()
        End With
        Select Case LCase(frmDel.dlgSignData)
            Case "null"
                DpSignValue = ""
            Case "cancel"
                DpSignValue = ""
            Case Else
                DpSignValue = frmDel.dlgSignData
        End Select
        DpSplitKey = frmDel.dlgSplitKey
        frmDel.Dispose()
        frmDel = Nothing

        DelpinoSign = DpSignValue

    End Function

    ''' <summary>
    ''' An explicit strWebURL always wins. When it is empty, only one bank key maps to a fixed
    ''' script address, and every other key, including unknown ones, gives "".
    ''' </summary>
    Private Function getWebScript(ByVal strBank As String, ByVal strWebURL As String) As String

        If strWebURL = "" Then
            Select Case LCase(strBank)
                Case "kb_private"
                    getWebScript = ""
                Case "kebhana_private"
                    getWebScript = "http://www.telnolor.co.kr/install/script/bk_kebhana.html"
                Case "kfcc_private"
                    getWebScript = ""
                Case Else
                    getWebScript = ""
            End Select

        Else
            getWebScript = strWebURL
        End If

    End Function

    Private Sub frmDel_OnStatus(ByVal strMsg As String) Handles frmDel.OnStatus
        RaiseEvent OnStatus(strMsg)
    End Sub

End Class
