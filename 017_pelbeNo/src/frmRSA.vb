''' <summary>
''' Drives a local HTML page in the embedded browser with the RSA properties set by the caller, and
''' returns the page body in RSAValue. Load navigates to the page and starts a 500 ms timer whose
''' tick advances a step number: 0 waits for the document, 2 fills and submits the form, 4 waits for
''' the browser and captures the body, and 10 stops and hides. Each step returns the next step
''' number. m_TimerCount counts retries within a step and is reset when a step succeeds. Callers set
''' the inputs before the form loads and read RSAValue after it hides.
''' </summary>
Public Class frmRSA

    Friend Property RSAEncryptMod As String = ""
    Friend Property RSAEncryptExponent As String = ""
    Friend Property RSAInput As String = ""
    Friend Property RSAValue As String = ""

    Private m_WorkEnd As Boolean = False
    Private m_IsLoop As Boolean = False
    Private m_Step As Integer = 0
    Private m_TimerCount As Integer = 0

    Private m_Doc As HtmlDocument

#Region "Form処理"
    ''' <summary>
    ''' Double-clicking captures whatever the page body currently holds and hides the form without
    ''' waiting for the step sequence.
    ''' </summary>
    Private Sub frmRSA_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DoubleClick
        Me.RSAValue = Me.webB.Document.Body.InnerHtml
        Me.Hide()
    End Sub

    Private Sub frmRSA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.webB.AllowNavigation = True
        Me.webB.Navigate(My.Application.Info.DirectoryPath & "\mbookrsa.html")
        Me.tmrStart.Interval = 500
        Me.m_Step = 0
        Me.m_TimerCount = 0
        Me.m_Doc = Nothing
        ' The timer is enabled last, so the first tick sees the reset step and counter.
        Me.tmrStart.Enabled = True

    End Sub

#End Region

#Region "処理"
    Private Sub tmrStart_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrStart.Tick
        ' Lets pending window messages, including the browser's, be processed before the current
        ' step is checked.
        Application.DoEvents()
        Select Case Me.m_Step
            Case 0
                Me.m_Step = Me.SubStep0(Me.webB.Document)
            Case 2
                Me.m_Step = Me.SubStep2(Me.webB.Document)
            Case 4
                Me.m_Step = Me.SubStep4()
            Case 10
                Me.SubEnd()
        End Select

    End Sub

    ''' <summary>
    ''' Returns 0 to stay in this step. At a 500 ms interval, 21 ticks without a document (about
    ''' 10.5 s) end the run with RSAValue unchanged.
    ''' </summary>
    Private Function SubStep0(ByRef pDoc As HtmlDocument) As Integer

        SubStep0 = 0
        If pDoc Is Nothing Then
            Me.m_TimerCount += 1
            If Me.m_TimerCount > 20 Then
                Return 10
            End If
        Else
            Me.m_Doc = pDoc
            Me.m_TimerCount = 0
            Return 2
        End If
    End Function

    Private Function SubStep2(ByRef pDoc As HtmlDocument) As Integer

        SubStep2 = 2

        ' A missing form is retried, and after 10 ticks (about 5 s) the run ends.
        Dim elmForm As HtmlElement = pDoc.Forms("frm")
        If elmForm Is Nothing Then
            Me.m_TimerCount += 1
            If Me.m_TimerCount >= 10 Then Return 10
        Else
            Try
                Dim elmInput As HtmlElement


                ' Inputs are looked up by name within the form. A missing one throws, and the
                ' Catch counts that as a retry.
                elmInput = elmForm.GetElementsByTagName("input")("KeyModule")
                elmInput.SetAttribute("value", Me.RSAEncryptMod)

                elmInput = elmForm.GetElementsByTagName("input")("KeyExponent")
                elmInput.SetAttribute("value", Me.RSAEncryptExponent)

                elmInput = elmForm.GetElementsByTagName("input")("dn")
                elmInput.SetAttribute("value", Me.RSAInput)

                pDoc.GetElementById("submit").Focus()
                pDoc.GetElementById("submit").InvokeMember("click")
                Me.m_TimerCount = 0
                Return 4

            Catch ex As Exception
                Me.m_TimerCount += 1
                If Me.m_TimerCount > 10 Then Return 10
            End Try
        End If

    End Function

    Private Function SubStep4() As Integer
        SubStep4 = 4
        ' Waits for IsBusy to clear, so the body is read after the submitted navigation finishes.
        If Me.webB.IsBusy = False Then
            Me.m_Doc = Me.webB.Document
            If Me.m_Doc Is Nothing Then
                Me.m_TimerCount += 1
                If Me.m_TimerCount > 10 Then Return 10
            Else
                Me.RSAValue = Me.m_Doc.Body.InnerHtml
                Return 10
            End If
        End If
    End Function
    ''' <summary>
    ''' Stops the timer before hiding so no further ticks run, and resets the step and counter to
    ''' their initial values.
    ''' </summary>
    Private Sub SubEnd()

        Me.tmrStart.Enabled = False
        Me.m_WorkEnd = True
        Me.m_Doc = Nothing
        Me.m_TimerCount = 0
        Me.m_Step = 0
        Me.Hide()

    End Sub
#End Region
End Class
