' Checks an entered amount against the account chosen in a grid lookup, and manages the dialog's
' icon and image buttons. InvalidData returns True when the entry may go ahead, and returns False
' after it shows a message and moves focus, so callers continue only on True. Button images are
' files under dlgMFile.MBookImagePath/btn, named from each button's Tag plus "_up" or "_dn".
' SetFormImage loads the resting images, and the mouse handlers swap them while a button is
' pressed.
#Region "importing"
Imports System.Data
Imports System.Data.SqlClient
Imports sylaVio.cMBFile

#End Region
Partial Public Class dlgCommImput
    Inherits System.Windows.Forms.Form

#Region "event definition..."
    ''' <summary>
    ''' Both handlers take the row ByRef, so a handler can change or replace the row that the raiser
    ''' holds.
    ''' </summary>
    Public Delegate Sub DataAddEventHandler(ByRef OutDataRow As DataRow)
    Public Delegate Sub DataEditEventHandler(ByRef OutDataRow As DataRow)
#End Region

    ''' <summary>
    ''' Returns True only when at most one of the two amounts is nonzero and that amount is on the
    ''' side the account's iuidx suffix allows. Any other iuidx value passes the account check.
    ''' </summary>
    Private Function InvalidData() As Boolean
        ' 있으면 입금, 출금 체크
        If txtLMoney.EditValue <> 0 And txtRMoney.EditValue <> 0 Then
            MsgBox("입금 혹은 출금 금액만 입력하세요.", MsgBoxStyle.Information, "닥터북")
            txtLMoney.Focus()
            Return False
        End If

        '계정
        Dim dtRow As DataRow = glueItemView.GetFocusedDataRow
        ' Assumes a row is focused in the lookup view. Account keys are the book ID plus "_1" or
        ' "_2", so the match is on that composed string.
        Select Case dtRow.Item("iuidx")
            Case dlgMFile.MBookID & "_1"
                ' 매출
                If txtRMoney.EditValue <> 0 Then
                    MsgBox("매출계정과목이 선택되었습니다. [입금]란에 입력하세요.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "닥터북")
                    txtLMoney.Focus()
                    Return False
                End If
            Case dlgMFile.MBookID & "_2"
                ' 매입
                If txtLMoney.EditValue <> 0 Then
                    MsgBox("지출계정과목이 선택되었습니다. [" & lblRMoney.Text & "]란에 입력하세요.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "닥터북")
                    txtLMoney.Focus()
                    Return False
                End If
        End Select

        Return True
    End Function

    Private Sub SetFormImage()
        Me.Icon = New Icon(dlgMFile.MBookImagePath & "/service.ico")
        Me.Text = "닥터북"
        btSave.BackgroundImage = Image.FromFile(dlgMFile.MBookImagePath & "/btn/" & btSave.Tag & "_up.png")
        btClose.BackgroundImage = Image.FromFile(dlgMFile.MBookImagePath & "/btn/" & btClose.Tag & "_up.png")
        btAddFile.BackgroundImage = Image.FromFile(dlgMFile.MBookImagePath & "/btn/" & btAddFile.Tag & "_up.png")
    End Sub

    Private Sub bt_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btAddFile.MouseDown, btSave.MouseDown, btClose.MouseDown
        Dim oldImage As Image = sender.BackgroundImage
        sender.BackgroundImage = Image.FromFile(dlgMFile.MBookImagePath & "/btn/" & sender.tag & "_dn.png")
        ' Disposing the replaced image frees the bitmap and the file lock that Image.FromFile
        ' holds, so repeated clicks do not pile up handles.
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    Private Sub bt_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btAddFile.MouseUp, btSave.MouseUp, btClose.MouseUp
        Dim oldImage As Image = sender.BackgroundImage
        sender.BackgroundImage = Image.FromFile(dlgMFile.MBookImagePath & "/btn/" & sender.tag & "_up.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub
End Class
