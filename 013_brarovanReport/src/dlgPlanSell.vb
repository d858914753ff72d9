' A dialog for one year's figures, stored in two tables reached through dlgMFile.MBookCon: a
' single lossinfo value (txtLoss) and two salecost amounts (txtCost1, txtCost2). Load fills the
' year combo, selects the current year and shows that year's rows, and picking another year
' reloads them. While there are unsaved edits, the year change is cancelled. m_IsFirstLoad
' silences change tracking while the code fills the editors itself, and m_DataChanged records user
' edits. Saving writes both tables and sets dlgDataChanged for the caller, and the buttons swap
' between _up and _dn images while pressed.
Option Strict Off
Option Explicit On

Imports DevExpress.XtraEditors
Imports System.Windows.Forms

Public Class dlgPlanSell

    Public Property dlgMFile As sylaVio.cMBFile
    Public Property dlgDataChanged As Boolean = False

    Private m_DataChanged As Boolean = False        '데이터 변경혀부
    ''' <summary>
    ''' Raised around every code-driven fill of the editors, so their EditValueChanged handlers do
    ''' not mark the data as changed.
    ''' </summary>
    Private m_IsFirstLoad As Boolean = True         'form 최초 생성, 콤보 데이타 변경시

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '이미지 입히기 
        SetFormImage()

        '개인사업자만 지원하는 화면임에 주의
        Call mdCommon.InitYearCmb(cmbYear.Properties.Items)
        ' This assignment raises EditValueChanging, which returns at once because m_IsFirstLoad is
        ' still True. The explicit DisplayData call below then loads the year.
        cmbYear.EditValue = Year(Now)
        Call DisplayData(cmbYear.EditValue)

        m_IsFirstLoad = False
    End Sub

    Private Sub cmbYear_EditValueChanging(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ChangingEventArgs) Handles cmbYear.EditValueChanging
        If m_IsFirstLoad Then
            Exit Sub
        End If

        '변경 데이타 유무 확인
        If m_DataChanged Then
            MsgBox("데이터가 변경되었습니다. 저장하지 않으면 변경된 데이터는 유실됩니다.", MsgBoxStyle.Information, "boounge")
            ' The combo stays on the old year until btSave_Click clears m_DataChanged.
            e.Cancel = True
        Else
            ' Without this, refilling txtLoss and the cost boxes for the new year would set
            ' m_DataChanged and block the next year change.
            m_IsFirstLoad = True
            Call DisplayData(e.NewValue)
            m_IsFirstLoad = False
        End If
    End Sub

    Private Sub btSave_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If m_IsFirstLoad Then
            Exit Sub
        End If
    End Sub

    Private Sub txtLoss_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLoss.GotFocus
        If m_IsFirstLoad Then
            Exit Sub
        End If
    End Sub

    Private Sub txtLoss_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLoss.EditValueChanged
        If m_IsFirstLoad Then
            Exit Sub
        End If
        m_DataChanged = True
    End Sub

    ''' <summary>
    ''' Both cost boxes share this handler, so an edit to either one marks the form dirty.
    ''' </summary>
    Private Sub txtCost_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCost1.EditValueChanged, txtCost2.EditValueChanged
        If m_IsFirstLoad Then
            Exit Sub
        End If
        m_DataChanged = True
    End Sub

    Private Sub btClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btClose.Click
        ' Answering Yes closes the form and discards the pending edits.
        If m_DataChanged Then
            If MsgBox("데이터가 변경되었습니다. 저장하지 않으면 변경된 데이터는 유실됩니다.그래도 종료할까요?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "boounge") = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        ' A modal form is not disposed by Close, so the caller can still read dlgDataChanged.
        Me.Close()
    End Sub

    Private Sub btSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSave.Click
        ' Returns when nothing has been edited since the last load or save.
        If m_DataChanged = False Then
            Exit Sub
        End If

        '손익 계산서 총액
        Try
            ' If lossinfo fails, the message is shown and salecost is not written. m_DataChanged
            ' stays True, so the edits remain pending.
            Call SaveLossInfo(cmbYear.EditValue)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "boounge")
            Exit Sub
        End Try

        '매출 원가
        Call SaveSaleCost(cmbYear.EditValue)

        ' Once set, this stays True for the life of the form, so after ShowDialog returns the
        ' caller sees that stored figures changed.
        dlgDataChanged = True
        m_DataChanged = False

    End Sub

    ''' <summary>
    ''' Upserts the lossinfo row for iYear. With no row, AddNew creates one and sets lossyear;
    ''' otherwise the first row is overwritten. If OpenQueryRecord returns False, nothing is
    ''' written.
    ''' </summary>
    Private Function SaveLossInfo(ByVal iYear As Integer) As Boolean
        Dim rs As ADODB.Recordset = New ADODB.Recordset

        If mdDB.OpenQueryRecord(dlgMFile.MBookCon, rs, "SELECT * FROM lossinfo WHERE lossyear=" & iYear.ToString(), _
                                  ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic) Then

            If rs.RecordCount = 0 Then
                rs.AddNew()
                rs.Fields("lossyear").Value = iYear
            Else
                rs.MoveFirst()
            End If

            rs.Fields("lossvalue").Value = txtLoss.EditValue

            rs.Update()
            rs.Close()
        End If

        rs = Nothing

        Return True
    End Function

    ''' <summary>
    ''' Same upsert for salecost, except that costyear is written in both branches. Errors here are
    ''' shown and swallowed, and an unfinished AddNew is cancelled. Because of that, btSave_Click
    ''' still goes on to clear m_DataChanged.
    ''' </summary>
    Private Function SaveSaleCost(ByVal iYear As Integer) As Boolean
        Dim rs As ADODB.Recordset = New ADODB.Recordset
        Dim bNewRecord As Boolean = False

        If mdDB.OpenQueryRecord(dlgMFile.MBookCon, rs, "SELECT * FROM salecost WHERE costyear=" & iYear.ToString(), _
                                  ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic) Then

            Try
                If rs.RecordCount = 0 Then
                    rs.AddNew()
                    bNewRecord = True
                Else
                    rs.MoveFirst()
                End If

                rs.Fields("costyear").Value = iYear
                rs.Fields("costmoney1").Value = txtCost1.EditValue
                rs.Fields("costmoney2").Value = txtCost2.EditValue

                rs.Update()
                rs.Close()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "매출원가 저장")

                If bNewRecord Then
                    rs.CancelUpdate()
                End If

            End Try
        End If

        rs = Nothing

        Return True
    End Function

    Private Function DisplayData(ByVal iYear As Integer) As Boolean
        ' And, not AndAlso, so both loaders always run. Each one returns True.
        Return DisplayLossInfo(iYear) And DisplaySaleCost(iYear)
    End Function

    Private Function DisplaySaleCost(ByVal iYear As Integer) As Boolean
        Dim rs As ADODB.Recordset = New ADODB.Recordset

        Dim strQuery As String = "SELECT * FROM salecost WHERE costyear=" & iYear.ToString()

        ' Zeroed before the query, so a year with no salecost row, or a failed open, shows 0.
        ' Option Strict Off allows the integer-to-Text conversion.
        txtCost1.Text = 0
        txtCost2.Text = 0

        Try
            If mdDB.OpenQueryRecord(dlgMFile.MBookCon, rs, strQuery, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic) Then

                If rs.RecordCount > 0 Then
                    rs.MoveFirst()

                    txtCost1.Text = rs.Fields("costmoney1").Value
                    txtCost2.Text = rs.Fields("costmoney2").Value
                End If
                rs.Close()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "매출원가")
        End Try

        rs = Nothing
        Return True

    End Function

    Private Function DisplayLossInfo(ByVal iYear As Integer) As Boolean
        Dim rs As ADODB.Recordset = New ADODB.Recordset

        If mdDB.OpenQueryRecord(dlgMFile.MBookCon, rs, "SELECT * FROM lossinfo WHERE lossyear=" & iYear, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic) Then

            If rs.RecordCount > 0 Then
                rs.MoveFirst()
                txtLoss.EditValue = rs.Fields("lossvalue").Value
            Else
                ' Unlike the cost boxes, txtLoss is zeroed only when the query opens and finds no
                ' row. If the open fails, it keeps the previous year's value.
                txtLoss.EditValue = 0
            End If

            rs.Close()
        End If

        rs = Nothing

        Return True
    End Function

    ' Form 이미지 설정
    Private Sub SetFormImage()

        Icon = New System.Drawing.Icon(dlgMFile.MBookAppPath + "\images\service.ico")
        ' Panel1.Tag holds the title file name. Each button's Tag is a base name: a Tag of "save"
        ' loads images\pop\save_up.png.
        Panel1.BackgroundImage = Image.FromFile(dlgMFile.MBookAppPath + "\images\title\" & Panel1.Tag)

        btSave.Appearance.Image = Image.FromFile(dlgMFile.MBookAppPath + "\images\pop\" & btSave.Tag & "_up.png")
        btClose.Appearance.Image = Image.FromFile(dlgMFile.MBookAppPath + "\images\pop\" & btClose.Tag & "_up.png")
    End Sub

    Private Sub bt_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btSave.MouseDown, btClose.MouseDown
        '누름
        Dim oldImage As Image = sender.Appearance.Image
        ' sender is Object, so Appearance and Tag are resolved at run time, which Option Strict
        ' Off permits. The new image is assigned before the old one is disposed, so the button
        ' never points at a disposed image.
        sender.Appearance.Image = Image.FromFile(dlgMFile.MBookAppPath + "\images\pop\" & sender.tag & "_dn.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub
    Private Sub bt_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btSave.MouseUp, btClose.MouseUp
        '누름해제
        Dim oldImage As Image = sender.Appearance.Image
        sender.Appearance.Image = Image.FromFile(dlgMFile.MBookAppPath + "\images\pop\" & sender.tag & "_up.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

End Class
