' A modal dialog for entering or editing one trade record, configured by the caller through the
' properties below before it is shown. On load, setMakeForm picks label captions from the account
' type and part and hides rows whose caption is empty; a one-shot timer then runs DisplayData.
' DisplayData fills the form from the row, loads it by trade index, or clears it. Saving runs
' InvalidData first and closes only when SaveData returns 0. While typing, the money editors keep
' the total in step, and Enter advances focus like Tab.
Imports sylaVio
Imports MyTaxBookTelmevik
Imports DevExpress.XtraGrid.Views.Grid

Imports System.Windows.Forms.KeyPressEventArgs
Imports System.Windows.Forms.SendKeys
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Data


Partial Public Class dlgCommImput
    Inherits System.Windows.Forms.Form

#Region "Property"
    Public Property dlgMFile() As cMBFile
        Get
            Return _dlgMFile
        End Get
        Set(ByVal value As cMBFile)
            _dlgMFile = value
        End Set
    End Property

    ''' <summary>
    ''' DisplayData reads the "tidate" column of this row with no null check, so the caller must set
    ''' it before the dialog loads.
    ''' </summary>
    Public Property dlgDataRow() As DataRow
        Get
            Return _dlgDataRow
        End Get
        Set(ByVal value As DataRow)
            _dlgDataRow = value
        End Set
    End Property

    Public Property dlgAccountName() As String
        Get
            Return _dlgAccountName
        End Get
        Set(ByVal value As String)
            _dlgAccountName = value
        End Set
    End Property

    Public Property dlgAccountIDX() As String
        Get
            Return _dlgAccountIDX
        End Get
        Set(ByVal value As String)
            _dlgAccountIDX = value
        End Set
    End Property

    ''' <summary>
    ''' Used as a 1-based Choose index in setMakeForm: 3 selects card-style captions and 6 defers to
    ''' dlgAccountPart. Out-of-range values make Choose return Nothing.
    ''' </summary>
    Public Property dlgAccountType() As Integer
        Get
            Return _dlgAccountType
        End Get
        Set(ByVal value As Integer)
            _dlgAccountType = value
        End Set
    End Property

    Public Property dlgAccountPart() As Integer
        Get
            Return _dlgAccountPart
        End Get
        Set(ByVal value As Integer)
            _dlgAccountPart = value
        End Set
    End Property

    Public Property dlgTradeIDX() As String
        Get
            Return _dlgTradeIDX
        End Get
        Set(ByVal value As String)
            _dlgTradeIDX = value
        End Set
    End Property

    ''' <summary>
    ''' 0 shows the values held in dlgDataRow; any other value reloads the record through
    ''' LoadTradeData using dlgTradeIDX.
    ''' </summary>
    Public Property dlgFormType() As Integer
        Get
            Return _dlgFormType
        End Get
        Set(ByVal value As Integer)
            _dlgFormType = value
        End Set
    End Property

#End Region

#Region "Chapter 0. Form Controls"
    Private Sub dlgCommImput_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormImage()
        InitItems()
        setMakeForm(Me.dlgAccountType, Me.dlgAccountPart)

        ' Filling the form is deferred to the timer so it runs after Load finishes and the form is
        ' on screen, where glueItem.Focus can take effect.
        tmrStart.Enabled = True
    End Sub

    Private Sub tmrStart_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrStart.Tick

        ' The timer is disabled before loading so DisplayData runs exactly once.
        tmrStart.Enabled = False
        DisplayData()

    End Sub

    Private Sub btAddFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAddFile.Click
        MsgBox("작업 중입니다.", MsgBoxStyle.Information, "닥터북")

    End Sub

    Private Sub btClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btClose.Click
        ' Closing a modal dialog keeps the instance and its properties for the caller.
        Me.Close()

    End Sub

    Private Sub btSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSave.Click
        ' A False result from InvalidData stops the save before SaveData is called.
        If InvalidData() = False Then Exit Sub

        ' Only a result of 0 closes the dialog; 1 or any other value leaves it open so the user
        ' can correct the entry.
        select case SaveData()
            case 0 : Me.Close()
            case 1
        End Select
    End Sub

    Private Sub txtRMoney_EditValueChanging(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ChangingEventArgs) Handles txtRMoney.EditValueChanging, txtTaxMoney.EditValueChanging
        Dim toEdit As DevExpress.XtraEditors.TextEdit = TryCast(sender, DevExpress.XtraEditors.TextEdit)

        ' One handler serves both editors, so the sender's name decides which value is changing.
        ' The changing editor has not committed its new value yet, so e.NewValue is used for it
        ' and EditValue for the other. Example: txtRMoney becomes 1000 while txtTaxMoney holds
        ' 100, so the total is 1100.
        If LCase(toEdit.Name) = "txtrmoney" Then
            txtTotalMoney.EditValue = e.NewValue + txtTaxMoney.EditValue
        Else
            txtTotalMoney.EditValue = e.NewValue + txtRMoney.EditValue
        End If


    End Sub

    Private Sub txtLMoney_EditValueChanging(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ChangingEventArgs) Handles txtLMoney.EditValueChanging

        ' A deposit amount has no tax part, so the total simply mirrors it.
        txtTotalMoney.EditValue = e.NewValue

    End Sub

    Private Sub setFocused(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBizNumber.GotFocus, txtBizType.GotFocus, txtBizTypeName.GotFocus, txtCardName.GotFocus, txtCardNumber.GotFocus, txtDate.GotFocus, txtDate1.GotFocus, txtDeduct.GotFocus, txtLMoney.GotFocus, txtMemo.GotFocus, txtRemark.GotFocus, txtRMoney.GotFocus, txtTaxMoney.GotFocus, txtTaxType.GotFocus, txtTime.GotFocus


        Dim toEdit As DevExpress.XtraEditors.TextEdit = TryCast(sender, DevExpress.XtraEditors.TextEdit)
        ' Selecting all on focus lets typing replace the whole value.
        toEdit.SelectAll()

    End Sub

    ''' <summary>
    ''' txtMemo and txtTaxMoney are not in this handler list, so pressing Enter in them does not
    ''' move focus.
    ''' </summary>
    Private Sub setNextFocus(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBizNumber.KeyPress, txtBizType.KeyPress, txtBizTypeName.KeyPress, txtCardName.KeyPress, txtCardNumber.KeyPress, txtDate.KeyPress, txtDate1.KeyPress, txtDeduct.KeyPress, txtLMoney.KeyPress, txtRemark.KeyPress, txtRMoney.KeyPress, txtTaxType.KeyPress, txtTime.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            SendKeys.Send("{TAB}")
        End If

    End Sub

#End Region

#Region "Chapter 3. Public Fuctions"
    Private Sub setMakeForm(ByVal iAccountType As Integer, ByVal iAccuntPart As Integer)
        ' Choose is 1-based and evaluates every argument, so the nested Choose on the part runs
        ' even when the type is not 6. Example: type 6 with part 4 gives "상호" for lblRemark,
        ' "대표자명" for lblCardName and "품목" for lblCardNumber, and no deposit caption.
        lblAccountName.Text = ">> " & Me.dlgAccountName

        '거래금액
        lblRemark.Text = Choose(iAccountType, "거래처", "거래처", "가맹점명", "거래처", "거래처", Choose(iAccuntPart, "가맹점명", "가맹점명", "", "상호", "상호", "상호", "상호", "", "", "", ""), "거래처", "거래처")
        lblCardName.Text = Choose(iAccountType, "", "", "", "", "", Choose(iAccuntPart, "", "", "", "대표자명", "대표자명", "대표자명", "대표자명", "", "", "", ""), "", "")
        lblCardNumber.Text = Choose(iAccountType, "", "", "카드번호", "", "", Choose(iAccuntPart, "", "", "", "품목", "품목", "품목", "품목", "", "", "", ""), "", "")
        lblBizNumber.Text = Choose(iAccountType, "", "", "사업자번호", "", "", Choose(iAccuntPart, "사업자번호", "사업자번호", "", "사업자번호", "사업자번호", "사업자번호", "사업자번호", "", "", "", ""), "", "")
        lblTaxType.Text = Choose(iAccountType, "", "", "과세유형", "", "", Choose(iAccuntPart, "과세유형", "과세유형", "", "", "", "", "", "", "", "", ""), "", "")
        lblBizType.Text = Choose(iAccountType, "", "", "업종코드", "", "", Choose(iAccuntPart, "업종코드", "업종코드", "", "", "", "", "", "", "", "", ""), "", "")
        lblBizTypeName.Text = Choose(iAccountType, "", "", "업종명", "", "", Choose(iAccuntPart, "업종명", "업종명", "", "", "", "", "", "", "", "", ""), "", "")
        lblDeduct.Text = Choose(iAccountType, "", "", "", "", "", Choose(iAccuntPart, "공제여부", "공제여부", "", "", "", "", "", "", "", "", ""), "", "")
        lblDate1.Text = Choose(iAccountType, "", "", "", "", "", Choose(iAccuntPart, "", "", "", "", "", "", "", "", "", "", ""), "", "")

        lblLMoney.Text = Choose(iAccountType, "입금", "입금", "", "입금", "입금", Choose(iAccuntPart, "", "", "", "", "", "", "", "", "", "", ""), "입금", "입금")
        lblRMoney.Text = Choose(iAccountType, "출금", "출금", "공급가액", "출금", "출금", Choose(iAccuntPart, "공급가액", "공급가액", "", "공급가액", "", "공급가액", "", "", "", "", ""), "출금", "출금")
        lblTaxMoney.Text = Choose(iAccountType, "", "", "세액", "", "", Choose(iAccuntPart, "세액", "세액", "", "세액", "", "세액", "", "", "", "", ""), "", "")
        lblTotalMoney.Text = Choose(iAccountType, "", "", "합계금액", "", "", Choose(iAccuntPart, "합계금액", "합계금액", "", "합계금액", "", "합계금액", "", "", "", "", ""), "", "")

        ' This parses as (Text = "") = False, so a band is shown only when its caption is
        ' non-empty. Example: type 1 shows the deposit and withdrawal bands and hides the tax and
        ' total bands.
        bbRemark.Visible = (lblRemark.Text = "" = False)
        bbcardName.Visible = (lblCardName.Text = "" = False)
        bbCardNumber.Visible = (lblCardNumber.Text = "" = False)
        bbBizNumber.Visible = (lblBizNumber.Text = "" = False)
        bbTaxType.Visible = (lblTaxType.Text = "" = False)
        bbBizType.Visible = (lblBizType.Text = "" = False)
        bbBizTypename.Visible = (lblBizTypeName.Text = "" = False)
        bbDeduct.Visible = (lblDeduct.Text = "" = False)
        ' Every branch of lblDate1 yields an empty string, and Nothing also equals "" here, so
        ' this band is always hidden.
        bbDate1.Visible = (lblDate1.Text = "" = False)
        bbLMoney.Visible = (lblLMoney.Text = "" = False)
        bbRMoney.Visible = (lblRMoney.Text = "" = False)
        bbTaxMoney.Visible = (lblTaxMoney.Text = "" = False)
        bbTotalMoney.Visible = (lblTotalMoney.Text = "" = False)

        ' The form height is recomputed after bands are hidden, so the dialog fits its command bar
        ' plus a 30-pixel margin.
        Me.Height = bbCommand.Top + bbCommand.Height + 30

    End Sub

    Private Function DisplayData() As Boolean

        ' A DBNull "tidate" marks a new entry, and the form is reset instead of being filled.
        If System.DBNull.Value.Equals(Me.dlgDataRow("tidate")) = True Then
            InitFormData()
        Else
            If Me.dlgFormType = 0 Then
                DisplayDataFromRow(Me.dlgDataRow)
            Else
                ' On a failed load the method returns before focusing glueItem. The timer ignores
                ' this result.
                If LoadTradeData(Me.dlgTradeIDX) = False Then
                    Return False
                End If
            End If
        End If
        glueItem.Focus()
        Return True

    End Function

#End Region


End Class
