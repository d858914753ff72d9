Partial Class dlgCommImput
    Inherits System.Windows.Forms.Form

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오. 
    '코드 편집기로 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblAccountName = New System.Windows.Forms.Label
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.bbDate = New System.Windows.Forms.Panel
        Me.txtDate = New DevExpress.XtraEditors.DateEdit
        Me.bbTime = New System.Windows.Forms.Panel
        Me.txtTime = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.bbItem = New System.Windows.Forms.Panel
        Me.glueItem = New DevExpress.XtraEditors.GridLookUpEdit
        Me.riLueUpper = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.glueItemView = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.bbRemark = New System.Windows.Forms.Panel
        Me.txtRemark = New DevExpress.XtraEditors.TextEdit
        Me.lblRemark = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.bbcardName = New System.Windows.Forms.Panel
        Me.txtCardName = New DevExpress.XtraEditors.TextEdit
        Me.lblCardName = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.bbCardNumber = New System.Windows.Forms.Panel
        Me.txtCardNumber = New DevExpress.XtraEditors.TextEdit
        Me.lblCardNumber = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.bbBizNumber = New System.Windows.Forms.Panel
        Me.txtBizNumber = New DevExpress.XtraEditors.TextEdit
        Me.lblBizNumber = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.bbTaxType = New System.Windows.Forms.Panel
        Me.txtTaxType = New DevExpress.XtraEditors.TextEdit
        Me.lblTaxType = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl
        Me.bbBizType = New System.Windows.Forms.Panel
        Me.txtBizType = New DevExpress.XtraEditors.TextEdit
        Me.lblBizType = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl
        Me.bbBizTypename = New System.Windows.Forms.Panel
        Me.txtBizTypeName = New DevExpress.XtraEditors.TextEdit
        Me.lblBizTypeName = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl
        Me.bbDeduct = New System.Windows.Forms.Panel
        Me.txtDeduct = New DevExpress.XtraEditors.TextEdit
        Me.lblDeduct = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl
        Me.bbDate1 = New System.Windows.Forms.Panel
        Me.txtDate1 = New DevExpress.XtraEditors.TextEdit
        Me.lblDate1 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl
        Me.bbAddFile = New System.Windows.Forms.Panel
        Me.btAddFile = New System.Windows.Forms.PictureBox
        Me.txtAddFile = New DevExpress.XtraEditors.TextEdit
        Me.lblAddFile = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl26 = New DevExpress.XtraEditors.LabelControl
        Me.bbLMoney = New System.Windows.Forms.Panel
        Me.txtLMoney = New DevExpress.XtraEditors.TextEdit
        Me.lblLMoney = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl28 = New DevExpress.XtraEditors.LabelControl
        Me.bbRMoney = New System.Windows.Forms.Panel
        Me.txtRMoney = New DevExpress.XtraEditors.TextEdit
        Me.lblRMoney = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl30 = New DevExpress.XtraEditors.LabelControl
        Me.bbTaxMoney = New System.Windows.Forms.Panel
        Me.txtTaxMoney = New DevExpress.XtraEditors.TextEdit
        Me.lblTaxMoney = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl32 = New DevExpress.XtraEditors.LabelControl
        Me.bbTotalMoney = New System.Windows.Forms.Panel
        Me.txtTotalMoney = New DevExpress.XtraEditors.TextEdit
        Me.lblTotalMoney = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl34 = New DevExpress.XtraEditors.LabelControl
        Me.bbMemo = New System.Windows.Forms.Panel
        Me.txtMemo = New DevExpress.XtraEditors.MemoEdit
        Me.LabelControl35 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl36 = New DevExpress.XtraEditors.LabelControl
        Me.bbCommand = New System.Windows.Forms.Panel
        Me.btSave = New System.Windows.Forms.PictureBox
        Me.btClose = New System.Windows.Forms.PictureBox
        Me.tmrStart = New System.Windows.Forms.Timer
        Me.Panel1.SuspendLayout()
        Me.bbDate.SuspendLayout()
        CType(Me.txtDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bbTime.SuspendLayout()
        CType(Me.txtTime.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bbItem.SuspendLayout()
        CType(Me.glueItem.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.riLueUpper, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.glueItemView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bbRemark.SuspendLayout()
        CType(Me.txtRemark.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bbcardName.SuspendLayout()
        CType(Me.txtCardName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bbCardNumber.SuspendLayout()
        CType(Me.txtCardNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bbBizNumber.SuspendLayout()
        CType(Me.txtBizNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bbTaxType.SuspendLayout()
        CType(Me.txtTaxType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bbBizType.SuspendLayout()
        CType(Me.txtBizType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bbBizTypename.SuspendLayout()
        CType(Me.txtBizTypeName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bbDeduct.SuspendLayout()
        CType(Me.txtDeduct.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bbDate1.SuspendLayout()
        CType(Me.txtDate1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bbAddFile.SuspendLayout()
        CType(Me.btAddFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddFile.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bbLMoney.SuspendLayout()
        CType(Me.txtLMoney.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bbRMoney.SuspendLayout()
        CType(Me.txtRMoney.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bbTaxMoney.SuspendLayout()
        CType(Me.txtTaxMoney.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bbTotalMoney.SuspendLayout()
        CType(Me.txtTotalMoney.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bbMemo.SuspendLayout()
        CType(Me.txtMemo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bbCommand.SuspendLayout()
        CType(Me.btSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btClose, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel1.Controls.Add(Me.lblAccountName)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(406, 40)
        Me.Panel1.TabIndex = 145
        Me.Panel1.Tag = ""
        '
        'lblAccountName
        '
        Me.lblAccountName.AutoSize = True
        Me.lblAccountName.ForeColor = System.Drawing.Color.White
        Me.lblAccountName.Location = New System.Drawing.Point(15, 13)
        Me.lblAccountName.Name = "lblAccountName"
        Me.lblAccountName.Size = New System.Drawing.Size(111, 12)
        Me.lblAccountName.TabIndex = 0
        Me.lblAccountName.Text = "계정과목 추가/편집"
        '
        'LabelControl1
        '
        Me.LabelControl1.AllowHtmlString = True
        Me.LabelControl1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.LabelControl1.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl1.Appearance.Options.UseBackColor = True
        Me.LabelControl1.Appearance.Options.UseBorderColor = True
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Appearance.Options.UseForeColor = True
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl1.Location = New System.Drawing.Point(12, 6)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.LabelControl1.Size = New System.Drawing.Size(102, 28)
        Me.LabelControl1.TabIndex = 148
        Me.LabelControl1.Text = "거래일자"
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl11.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl11.Appearance.Options.UseBackColor = True
        Me.LabelControl11.Appearance.Options.UseBorderColor = True
        Me.LabelControl11.Appearance.Options.UseFont = True
        Me.LabelControl11.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl11.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl11.Location = New System.Drawing.Point(113, 6)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(283, 28)
        Me.LabelControl11.TabIndex = 147
        '
        'bbDate
        '
        Me.bbDate.Controls.Add(Me.txtDate)
        Me.bbDate.Controls.Add(Me.LabelControl1)
        Me.bbDate.Controls.Add(Me.LabelControl11)
        Me.bbDate.Dock = System.Windows.Forms.DockStyle.Top
        Me.bbDate.Location = New System.Drawing.Point(0, 40)
        Me.bbDate.Name = "bbDate"
        Me.bbDate.Size = New System.Drawing.Size(406, 35)
        Me.bbDate.TabIndex = 149
        '
        'txtDate
        '
        Me.txtDate.EditValue = Nothing
        Me.txtDate.Location = New System.Drawing.Point(120, 10)
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.txtDate.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.txtDate.Properties.Appearance.Options.UseFont = True
        Me.txtDate.Properties.Appearance.Options.UseForeColor = True
        SerializableAppearanceObject1.BackColor = System.Drawing.Color.White
        SerializableAppearanceObject1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        SerializableAppearanceObject1.Options.UseBackColor = True
        SerializableAppearanceObject1.Options.UseForeColor = True
        Me.txtDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", 13, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True)})
        Me.txtDate.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtDate.Size = New System.Drawing.Size(269, 21)
        Me.txtDate.TabIndex = 149
        '
        'bbTime
        '
        Me.bbTime.Controls.Add(Me.txtTime)
        Me.bbTime.Controls.Add(Me.LabelControl2)
        Me.bbTime.Controls.Add(Me.LabelControl3)
        Me.bbTime.Dock = System.Windows.Forms.DockStyle.Top
        Me.bbTime.Location = New System.Drawing.Point(0, 75)
        Me.bbTime.Name = "bbTime"
        Me.bbTime.Size = New System.Drawing.Size(406, 28)
        Me.bbTime.TabIndex = 150
        '
        'txtTime
        '
        Me.txtTime.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.txtTime.Location = New System.Drawing.Point(120, 4)
        Me.txtTime.Name = "txtTime"
        Me.txtTime.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtTime.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.txtTime.Properties.Appearance.Options.UseFont = True
        Me.txtTime.Properties.Appearance.Options.UseForeColor = True
        Me.txtTime.Properties.MaxLength = 50
        Me.txtTime.Size = New System.Drawing.Size(269, 20)
        Me.txtTime.TabIndex = 152
        '
        'LabelControl2
        '
        Me.LabelControl2.AllowHtmlString = True
        Me.LabelControl2.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.LabelControl2.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl2.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl2.Appearance.Options.UseBackColor = True
        Me.LabelControl2.Appearance.Options.UseBorderColor = True
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Appearance.Options.UseForeColor = True
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl2.Location = New System.Drawing.Point(12, 0)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.LabelControl2.Size = New System.Drawing.Size(102, 28)
        Me.LabelControl2.TabIndex = 152
        Me.LabelControl2.Text = "거래시간"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl3.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl3.Appearance.Options.UseBackColor = True
        Me.LabelControl3.Appearance.Options.UseBorderColor = True
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl3.Location = New System.Drawing.Point(113, 0)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(283, 28)
        Me.LabelControl3.TabIndex = 151
        '
        'bbItem
        '
        Me.bbItem.Controls.Add(Me.glueItem)
        Me.bbItem.Controls.Add(Me.LabelControl4)
        Me.bbItem.Controls.Add(Me.LabelControl5)
        Me.bbItem.Dock = System.Windows.Forms.DockStyle.Top
        Me.bbItem.Location = New System.Drawing.Point(0, 103)
        Me.bbItem.Name = "bbItem"
        Me.bbItem.Size = New System.Drawing.Size(406, 28)
        Me.bbItem.TabIndex = 151
        '
        'glueItem
        '
        Me.glueItem.Location = New System.Drawing.Point(120, 4)
        Me.glueItem.Name = "glueItem"
        Me.glueItem.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueItem.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.glueItem.Properties.Appearance.Options.UseFont = True
        Me.glueItem.Properties.Appearance.Options.UseForeColor = True
        SerializableAppearanceObject2.BackColor = System.Drawing.Color.White
        SerializableAppearanceObject2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        SerializableAppearanceObject2.Options.UseBackColor = True
        SerializableAppearanceObject2.Options.UseForeColor = True
        Me.glueItem.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", 13, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.glueItem.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.glueItem.Properties.NullText = "[계정과목을 선택하세요.]"
        Me.glueItem.Properties.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.riLueUpper})
        Me.glueItem.Properties.View = Me.glueItemView
        Me.glueItem.Size = New System.Drawing.Size(269, 20)
        Me.glueItem.TabIndex = 145
        '
        'riLueUpper
        '
        Me.riLueUpper.AutoHeight = False
        Me.riLueUpper.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.riLueUpper.Name = "riLueUpper"
        '
        'glueItemView
        '
        Me.glueItemView.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.glueItemView.Appearance.Empty.Options.UseBackColor = True
        Me.glueItemView.Appearance.EvenRow.BackColor = System.Drawing.Color.White
        Me.glueItemView.Appearance.EvenRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueItemView.Appearance.EvenRow.Options.UseBackColor = True
        Me.glueItemView.Appearance.EvenRow.Options.UseFont = True
        Me.glueItemView.Appearance.FocusedCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.glueItemView.Appearance.FocusedCell.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueItemView.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.glueItemView.Appearance.FocusedCell.Options.UseBackColor = True
        Me.glueItemView.Appearance.FocusedCell.Options.UseFont = True
        Me.glueItemView.Appearance.FocusedCell.Options.UseForeColor = True
        Me.glueItemView.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.glueItemView.Appearance.FocusedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueItemView.Appearance.FocusedRow.ForeColor = System.Drawing.Color.Black
        Me.glueItemView.Appearance.FocusedRow.Options.UseBackColor = True
        Me.glueItemView.Appearance.FocusedRow.Options.UseFont = True
        Me.glueItemView.Appearance.FocusedRow.Options.UseForeColor = True
        Me.glueItemView.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.glueItemView.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.glueItemView.Appearance.FooterPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueItemView.Appearance.FooterPanel.Options.UseBackColor = True
        Me.glueItemView.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.glueItemView.Appearance.FooterPanel.Options.UseFont = True
        Me.glueItemView.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.glueItemView.Appearance.GroupFooter.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueItemView.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.glueItemView.Appearance.GroupFooter.Options.UseBackColor = True
        Me.glueItemView.Appearance.GroupFooter.Options.UseFont = True
        Me.glueItemView.Appearance.GroupFooter.Options.UseForeColor = True
        Me.glueItemView.Appearance.GroupPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueItemView.Appearance.GroupPanel.Options.UseFont = True
        Me.glueItemView.Appearance.GroupRow.BackColor = System.Drawing.Color.White
        Me.glueItemView.Appearance.GroupRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueItemView.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.glueItemView.Appearance.GroupRow.Options.UseBackColor = True
        Me.glueItemView.Appearance.GroupRow.Options.UseFont = True
        Me.glueItemView.Appearance.GroupRow.Options.UseForeColor = True
        Me.glueItemView.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.glueItemView.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.glueItemView.Appearance.HeaderPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueItemView.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.glueItemView.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.glueItemView.Appearance.HeaderPanel.Options.UseFont = True
        Me.glueItemView.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.glueItemView.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.glueItemView.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.glueItemView.Appearance.HideSelectionRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueItemView.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.Black
        Me.glueItemView.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.glueItemView.Appearance.HideSelectionRow.Options.UseFont = True
        Me.glueItemView.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.glueItemView.Appearance.HorzLine.BackColor = System.Drawing.Color.White
        Me.glueItemView.Appearance.HorzLine.Options.UseBackColor = True
        Me.glueItemView.Appearance.OddRow.BackColor = System.Drawing.Color.WhiteSmoke
        Me.glueItemView.Appearance.OddRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueItemView.Appearance.OddRow.Options.UseBackColor = True
        Me.glueItemView.Appearance.OddRow.Options.UseFont = True
        Me.glueItemView.Appearance.Preview.BackColor = System.Drawing.Color.White
        Me.glueItemView.Appearance.Preview.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueItemView.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.glueItemView.Appearance.Preview.Options.UseBackColor = True
        Me.glueItemView.Appearance.Preview.Options.UseFont = True
        Me.glueItemView.Appearance.Preview.Options.UseForeColor = True
        Me.glueItemView.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.glueItemView.Appearance.Row.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueItemView.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.glueItemView.Appearance.Row.Options.UseBackColor = True
        Me.glueItemView.Appearance.Row.Options.UseFont = True
        Me.glueItemView.Appearance.Row.Options.UseForeColor = True
        Me.glueItemView.Appearance.RowSeparator.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueItemView.Appearance.RowSeparator.Options.UseFont = True
        Me.glueItemView.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.glueItemView.Appearance.SelectedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueItemView.Appearance.SelectedRow.ForeColor = System.Drawing.Color.Black
        Me.glueItemView.Appearance.SelectedRow.Options.UseBackColor = True
        Me.glueItemView.Appearance.SelectedRow.Options.UseFont = True
        Me.glueItemView.Appearance.SelectedRow.Options.UseForeColor = True
        Me.glueItemView.Appearance.VertLine.BackColor = System.Drawing.Color.White
        Me.glueItemView.Appearance.VertLine.Options.UseBackColor = True
        Me.glueItemView.Appearance.ViewCaption.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueItemView.Appearance.ViewCaption.Options.UseFont = True
        Me.glueItemView.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.glueItemView.ColumnPanelRowHeight = 25
        Me.glueItemView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.glueItemView.GroupRowHeight = 23
        Me.glueItemView.LevelIndent = 30
        Me.glueItemView.Name = "glueItemView"
        Me.glueItemView.OptionsBehavior.AutoExpandAllGroups = True
        Me.glueItemView.OptionsBehavior.Editable = False
        Me.glueItemView.OptionsCustomization.AllowColumnMoving = False
        Me.glueItemView.OptionsCustomization.AllowColumnResizing = False
        Me.glueItemView.OptionsCustomization.AllowFilter = False
        Me.glueItemView.OptionsFilter.AllowFilterEditor = False
        Me.glueItemView.OptionsLayout.StoreVisualOptions = False
        Me.glueItemView.OptionsMenu.EnableColumnMenu = False
        Me.glueItemView.OptionsMenu.EnableFooterMenu = False
        Me.glueItemView.OptionsMenu.EnableGroupPanelMenu = False
        Me.glueItemView.OptionsPrint.AutoWidth = False
        Me.glueItemView.OptionsPrint.ExpandAllDetails = True
        Me.glueItemView.OptionsPrint.PrintDetails = True
        Me.glueItemView.OptionsPrint.PrintPreview = True
        Me.glueItemView.OptionsPrint.UsePrintStyles = True
        Me.glueItemView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.glueItemView.OptionsView.EnableAppearanceEvenRow = True
        Me.glueItemView.OptionsView.EnableAppearanceOddRow = True
        Me.glueItemView.OptionsView.ShowDetailButtons = False
        Me.glueItemView.OptionsView.ShowGroupPanel = False
        Me.glueItemView.PaintStyleName = "Flat"
        Me.glueItemView.RowHeight = 25
        Me.glueItemView.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        '
        'LabelControl4
        '
        Me.LabelControl4.AllowHtmlString = True
        Me.LabelControl4.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.LabelControl4.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl4.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl4.Appearance.Options.UseBackColor = True
        Me.LabelControl4.Appearance.Options.UseBorderColor = True
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Appearance.Options.UseForeColor = True
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl4.Location = New System.Drawing.Point(12, 0)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.LabelControl4.Size = New System.Drawing.Size(102, 28)
        Me.LabelControl4.TabIndex = 152
        Me.LabelControl4.Text = "계정과목"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl5.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl5.Appearance.Options.UseBackColor = True
        Me.LabelControl5.Appearance.Options.UseBorderColor = True
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl5.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl5.Location = New System.Drawing.Point(113, 0)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(283, 28)
        Me.LabelControl5.TabIndex = 151
        '
        'bbRemark
        '
        Me.bbRemark.Controls.Add(Me.txtRemark)
        Me.bbRemark.Controls.Add(Me.lblRemark)
        Me.bbRemark.Controls.Add(Me.LabelControl7)
        Me.bbRemark.Dock = System.Windows.Forms.DockStyle.Top
        Me.bbRemark.Location = New System.Drawing.Point(0, 131)
        Me.bbRemark.Name = "bbRemark"
        Me.bbRemark.Size = New System.Drawing.Size(406, 28)
        Me.bbRemark.TabIndex = 152
        '
        'txtRemark
        '
        Me.txtRemark.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.txtRemark.Location = New System.Drawing.Point(120, 4)
        Me.txtRemark.Name = "txtRemark"
        Me.txtRemark.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtRemark.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.txtRemark.Properties.Appearance.Options.UseFont = True
        Me.txtRemark.Properties.Appearance.Options.UseForeColor = True
        Me.txtRemark.Properties.MaxLength = 50
        Me.txtRemark.Size = New System.Drawing.Size(269, 20)
        Me.txtRemark.TabIndex = 167
        '
        'lblRemark
        '
        Me.lblRemark.AllowHtmlString = True
        Me.lblRemark.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblRemark.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.lblRemark.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblRemark.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblRemark.Appearance.Options.UseBackColor = True
        Me.lblRemark.Appearance.Options.UseBorderColor = True
        Me.lblRemark.Appearance.Options.UseFont = True
        Me.lblRemark.Appearance.Options.UseForeColor = True
        Me.lblRemark.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblRemark.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblRemark.Location = New System.Drawing.Point(12, 0)
        Me.lblRemark.Name = "lblRemark"
        Me.lblRemark.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblRemark.Size = New System.Drawing.Size(102, 28)
        Me.lblRemark.TabIndex = 152
        Me.lblRemark.Text = "Remark"
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl7.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl7.Appearance.Options.UseBackColor = True
        Me.LabelControl7.Appearance.Options.UseBorderColor = True
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl7.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl7.Location = New System.Drawing.Point(113, 0)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(283, 28)
        Me.LabelControl7.TabIndex = 151
        '
        'bbcardName
        '
        Me.bbcardName.Controls.Add(Me.txtCardName)
        Me.bbcardName.Controls.Add(Me.lblCardName)
        Me.bbcardName.Controls.Add(Me.LabelControl9)
        Me.bbcardName.Dock = System.Windows.Forms.DockStyle.Top
        Me.bbcardName.Location = New System.Drawing.Point(0, 159)
        Me.bbcardName.Name = "bbcardName"
        Me.bbcardName.Size = New System.Drawing.Size(406, 28)
        Me.bbcardName.TabIndex = 153
        '
        'txtCardName
        '
        Me.txtCardName.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.txtCardName.Location = New System.Drawing.Point(120, 4)
        Me.txtCardName.Name = "txtCardName"
        Me.txtCardName.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtCardName.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.txtCardName.Properties.Appearance.Options.UseFont = True
        Me.txtCardName.Properties.Appearance.Options.UseForeColor = True
        Me.txtCardName.Properties.MaxLength = 50
        Me.txtCardName.Size = New System.Drawing.Size(269, 20)
        Me.txtCardName.TabIndex = 168
        '
        'lblCardName
        '
        Me.lblCardName.AllowHtmlString = True
        Me.lblCardName.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblCardName.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.lblCardName.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblCardName.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblCardName.Appearance.Options.UseBackColor = True
        Me.lblCardName.Appearance.Options.UseBorderColor = True
        Me.lblCardName.Appearance.Options.UseFont = True
        Me.lblCardName.Appearance.Options.UseForeColor = True
        Me.lblCardName.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblCardName.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblCardName.Location = New System.Drawing.Point(12, 0)
        Me.lblCardName.Name = "lblCardName"
        Me.lblCardName.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblCardName.Size = New System.Drawing.Size(102, 28)
        Me.lblCardName.TabIndex = 152
        Me.lblCardName.Text = "CardName"
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl9.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl9.Appearance.Options.UseBackColor = True
        Me.LabelControl9.Appearance.Options.UseBorderColor = True
        Me.LabelControl9.Appearance.Options.UseFont = True
        Me.LabelControl9.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl9.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl9.Location = New System.Drawing.Point(113, 0)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(283, 28)
        Me.LabelControl9.TabIndex = 151
        '
        'bbCardNumber
        '
        Me.bbCardNumber.Controls.Add(Me.txtCardNumber)
        Me.bbCardNumber.Controls.Add(Me.lblCardNumber)
        Me.bbCardNumber.Controls.Add(Me.LabelControl12)
        Me.bbCardNumber.Dock = System.Windows.Forms.DockStyle.Top
        Me.bbCardNumber.Location = New System.Drawing.Point(0, 187)
        Me.bbCardNumber.Name = "bbCardNumber"
        Me.bbCardNumber.Size = New System.Drawing.Size(406, 28)
        Me.bbCardNumber.TabIndex = 154
        '
        'txtCardNumber
        '
        Me.txtCardNumber.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.txtCardNumber.Location = New System.Drawing.Point(120, 4)
        Me.txtCardNumber.Name = "txtCardNumber"
        Me.txtCardNumber.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtCardNumber.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.txtCardNumber.Properties.Appearance.Options.UseFont = True
        Me.txtCardNumber.Properties.Appearance.Options.UseForeColor = True
        Me.txtCardNumber.Properties.MaxLength = 50
        Me.txtCardNumber.Size = New System.Drawing.Size(269, 20)
        Me.txtCardNumber.TabIndex = 168
        '
        'lblCardNumber
        '
        Me.lblCardNumber.AllowHtmlString = True
        Me.lblCardNumber.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblCardNumber.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.lblCardNumber.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblCardNumber.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblCardNumber.Appearance.Options.UseBackColor = True
        Me.lblCardNumber.Appearance.Options.UseBorderColor = True
        Me.lblCardNumber.Appearance.Options.UseFont = True
        Me.lblCardNumber.Appearance.Options.UseForeColor = True
        Me.lblCardNumber.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblCardNumber.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblCardNumber.Location = New System.Drawing.Point(12, 0)
        Me.lblCardNumber.Name = "lblCardNumber"
        Me.lblCardNumber.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblCardNumber.Size = New System.Drawing.Size(102, 28)
        Me.lblCardNumber.TabIndex = 152
        Me.lblCardNumber.Text = "CardNumber"
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl12.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl12.Appearance.Options.UseBackColor = True
        Me.LabelControl12.Appearance.Options.UseBorderColor = True
        Me.LabelControl12.Appearance.Options.UseFont = True
        Me.LabelControl12.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl12.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl12.Location = New System.Drawing.Point(113, 0)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(283, 28)
        Me.LabelControl12.TabIndex = 151
        '
        'bbBizNumber
        '
        Me.bbBizNumber.Controls.Add(Me.txtBizNumber)
        Me.bbBizNumber.Controls.Add(Me.lblBizNumber)
        Me.bbBizNumber.Controls.Add(Me.LabelControl14)
        Me.bbBizNumber.Dock = System.Windows.Forms.DockStyle.Top
        Me.bbBizNumber.Location = New System.Drawing.Point(0, 215)
        Me.bbBizNumber.Name = "bbBizNumber"
        Me.bbBizNumber.Size = New System.Drawing.Size(406, 28)
        Me.bbBizNumber.TabIndex = 155
        '
        'txtBizNumber
        '
        Me.txtBizNumber.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.txtBizNumber.Location = New System.Drawing.Point(120, 4)
        Me.txtBizNumber.Name = "txtBizNumber"
        Me.txtBizNumber.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtBizNumber.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.txtBizNumber.Properties.Appearance.Options.UseFont = True
        Me.txtBizNumber.Properties.Appearance.Options.UseForeColor = True
        Me.txtBizNumber.Properties.MaxLength = 50
        Me.txtBizNumber.Size = New System.Drawing.Size(269, 20)
        Me.txtBizNumber.TabIndex = 168
        '
        'lblBizNumber
        '
        Me.lblBizNumber.AllowHtmlString = True
        Me.lblBizNumber.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblBizNumber.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.lblBizNumber.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblBizNumber.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblBizNumber.Appearance.Options.UseBackColor = True
        Me.lblBizNumber.Appearance.Options.UseBorderColor = True
        Me.lblBizNumber.Appearance.Options.UseFont = True
        Me.lblBizNumber.Appearance.Options.UseForeColor = True
        Me.lblBizNumber.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblBizNumber.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblBizNumber.Location = New System.Drawing.Point(12, 0)
        Me.lblBizNumber.Name = "lblBizNumber"
        Me.lblBizNumber.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblBizNumber.Size = New System.Drawing.Size(102, 28)
        Me.lblBizNumber.TabIndex = 152
        Me.lblBizNumber.Text = "bizNumber"
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl14.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl14.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl14.Appearance.Options.UseBackColor = True
        Me.LabelControl14.Appearance.Options.UseBorderColor = True
        Me.LabelControl14.Appearance.Options.UseFont = True
        Me.LabelControl14.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl14.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl14.Location = New System.Drawing.Point(113, 0)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(283, 28)
        Me.LabelControl14.TabIndex = 151
        '
        'bbTaxType
        '
        Me.bbTaxType.Controls.Add(Me.txtTaxType)
        Me.bbTaxType.Controls.Add(Me.lblTaxType)
        Me.bbTaxType.Controls.Add(Me.LabelControl16)
        Me.bbTaxType.Dock = System.Windows.Forms.DockStyle.Top
        Me.bbTaxType.Location = New System.Drawing.Point(0, 243)
        Me.bbTaxType.Name = "bbTaxType"
        Me.bbTaxType.Size = New System.Drawing.Size(406, 28)
        Me.bbTaxType.TabIndex = 156
        '
        'txtTaxType
        '
        Me.txtTaxType.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.txtTaxType.Location = New System.Drawing.Point(120, 4)
        Me.txtTaxType.Name = "txtTaxType"
        Me.txtTaxType.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtTaxType.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.txtTaxType.Properties.Appearance.Options.UseFont = True
        Me.txtTaxType.Properties.Appearance.Options.UseForeColor = True
        Me.txtTaxType.Properties.MaxLength = 50
        Me.txtTaxType.Size = New System.Drawing.Size(269, 20)
        Me.txtTaxType.TabIndex = 168
        '
        'lblTaxType
        '
        Me.lblTaxType.AllowHtmlString = True
        Me.lblTaxType.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblTaxType.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.lblTaxType.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblTaxType.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblTaxType.Appearance.Options.UseBackColor = True
        Me.lblTaxType.Appearance.Options.UseBorderColor = True
        Me.lblTaxType.Appearance.Options.UseFont = True
        Me.lblTaxType.Appearance.Options.UseForeColor = True
        Me.lblTaxType.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblTaxType.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblTaxType.Location = New System.Drawing.Point(12, 0)
        Me.lblTaxType.Name = "lblTaxType"
        Me.lblTaxType.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblTaxType.Size = New System.Drawing.Size(102, 28)
        Me.lblTaxType.TabIndex = 152
        Me.lblTaxType.Text = "TaxType"
        '
        'LabelControl16
        '
        Me.LabelControl16.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl16.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl16.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl16.Appearance.Options.UseBackColor = True
        Me.LabelControl16.Appearance.Options.UseBorderColor = True
        Me.LabelControl16.Appearance.Options.UseFont = True
        Me.LabelControl16.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl16.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl16.Location = New System.Drawing.Point(113, 0)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(283, 28)
        Me.LabelControl16.TabIndex = 151
        '
        'bbBizType
        '
        Me.bbBizType.Controls.Add(Me.txtBizType)
        Me.bbBizType.Controls.Add(Me.lblBizType)
        Me.bbBizType.Controls.Add(Me.LabelControl18)
        Me.bbBizType.Dock = System.Windows.Forms.DockStyle.Top
        Me.bbBizType.Location = New System.Drawing.Point(0, 271)
        Me.bbBizType.Name = "bbBizType"
        Me.bbBizType.Size = New System.Drawing.Size(406, 28)
        Me.bbBizType.TabIndex = 157
        '
        'txtBizType
        '
        Me.txtBizType.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.txtBizType.Location = New System.Drawing.Point(120, 4)
        Me.txtBizType.Name = "txtBizType"
        Me.txtBizType.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtBizType.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.txtBizType.Properties.Appearance.Options.UseFont = True
        Me.txtBizType.Properties.Appearance.Options.UseForeColor = True
        Me.txtBizType.Properties.MaxLength = 50
        Me.txtBizType.Size = New System.Drawing.Size(269, 20)
        Me.txtBizType.TabIndex = 168
        '
        'lblBizType
        '
        Me.lblBizType.AllowHtmlString = True
        Me.lblBizType.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblBizType.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.lblBizType.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblBizType.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblBizType.Appearance.Options.UseBackColor = True
        Me.lblBizType.Appearance.Options.UseBorderColor = True
        Me.lblBizType.Appearance.Options.UseFont = True
        Me.lblBizType.Appearance.Options.UseForeColor = True
        Me.lblBizType.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblBizType.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblBizType.Location = New System.Drawing.Point(12, 0)
        Me.lblBizType.Name = "lblBizType"
        Me.lblBizType.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblBizType.Size = New System.Drawing.Size(102, 28)
        Me.lblBizType.TabIndex = 152
        Me.lblBizType.Text = "BizType"
        '
        'LabelControl18
        '
        Me.LabelControl18.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl18.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl18.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl18.Appearance.Options.UseBackColor = True
        Me.LabelControl18.Appearance.Options.UseBorderColor = True
        Me.LabelControl18.Appearance.Options.UseFont = True
        Me.LabelControl18.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl18.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl18.Location = New System.Drawing.Point(113, 0)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(283, 28)
        Me.LabelControl18.TabIndex = 151
        '
        'bbBizTypename
        '
        Me.bbBizTypename.Controls.Add(Me.txtBizTypeName)
        Me.bbBizTypename.Controls.Add(Me.lblBizTypeName)
        Me.bbBizTypename.Controls.Add(Me.LabelControl20)
        Me.bbBizTypename.Dock = System.Windows.Forms.DockStyle.Top
        Me.bbBizTypename.Location = New System.Drawing.Point(0, 299)
        Me.bbBizTypename.Name = "bbBizTypename"
        Me.bbBizTypename.Size = New System.Drawing.Size(406, 28)
        Me.bbBizTypename.TabIndex = 158
        '
        'txtBizTypeName
        '
        Me.txtBizTypeName.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.txtBizTypeName.Location = New System.Drawing.Point(120, 4)
        Me.txtBizTypeName.Name = "txtBizTypeName"
        Me.txtBizTypeName.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtBizTypeName.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.txtBizTypeName.Properties.Appearance.Options.UseFont = True
        Me.txtBizTypeName.Properties.Appearance.Options.UseForeColor = True
        Me.txtBizTypeName.Properties.MaxLength = 50
        Me.txtBizTypeName.Size = New System.Drawing.Size(269, 20)
        Me.txtBizTypeName.TabIndex = 168
        '
        'lblBizTypeName
        '
        Me.lblBizTypeName.AllowHtmlString = True
        Me.lblBizTypeName.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblBizTypeName.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.lblBizTypeName.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblBizTypeName.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblBizTypeName.Appearance.Options.UseBackColor = True
        Me.lblBizTypeName.Appearance.Options.UseBorderColor = True
        Me.lblBizTypeName.Appearance.Options.UseFont = True
        Me.lblBizTypeName.Appearance.Options.UseForeColor = True
        Me.lblBizTypeName.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblBizTypeName.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblBizTypeName.Location = New System.Drawing.Point(12, 0)
        Me.lblBizTypeName.Name = "lblBizTypeName"
        Me.lblBizTypeName.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblBizTypeName.Size = New System.Drawing.Size(102, 28)
        Me.lblBizTypeName.TabIndex = 152
        Me.lblBizTypeName.Text = "BizTypename"
        '
        'LabelControl20
        '
        Me.LabelControl20.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl20.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl20.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl20.Appearance.Options.UseBackColor = True
        Me.LabelControl20.Appearance.Options.UseBorderColor = True
        Me.LabelControl20.Appearance.Options.UseFont = True
        Me.LabelControl20.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl20.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl20.Location = New System.Drawing.Point(113, 0)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(283, 28)
        Me.LabelControl20.TabIndex = 151
        '
        'bbDeduct
        '
        Me.bbDeduct.Controls.Add(Me.txtDeduct)
        Me.bbDeduct.Controls.Add(Me.lblDeduct)
        Me.bbDeduct.Controls.Add(Me.LabelControl22)
        Me.bbDeduct.Dock = System.Windows.Forms.DockStyle.Top
        Me.bbDeduct.Location = New System.Drawing.Point(0, 327)
        Me.bbDeduct.Name = "bbDeduct"
        Me.bbDeduct.Size = New System.Drawing.Size(406, 28)
        Me.bbDeduct.TabIndex = 159
        '
        'txtDeduct
        '
        Me.txtDeduct.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.txtDeduct.Location = New System.Drawing.Point(120, 4)
        Me.txtDeduct.Name = "txtDeduct"
        Me.txtDeduct.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtDeduct.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.txtDeduct.Properties.Appearance.Options.UseFont = True
        Me.txtDeduct.Properties.Appearance.Options.UseForeColor = True
        Me.txtDeduct.Properties.MaxLength = 50
        Me.txtDeduct.Size = New System.Drawing.Size(269, 20)
        Me.txtDeduct.TabIndex = 168
        '
        'lblDeduct
        '
        Me.lblDeduct.AllowHtmlString = True
        Me.lblDeduct.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblDeduct.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.lblDeduct.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblDeduct.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblDeduct.Appearance.Options.UseBackColor = True
        Me.lblDeduct.Appearance.Options.UseBorderColor = True
        Me.lblDeduct.Appearance.Options.UseFont = True
        Me.lblDeduct.Appearance.Options.UseForeColor = True
        Me.lblDeduct.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblDeduct.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblDeduct.Location = New System.Drawing.Point(12, 0)
        Me.lblDeduct.Name = "lblDeduct"
        Me.lblDeduct.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblDeduct.Size = New System.Drawing.Size(102, 28)
        Me.lblDeduct.TabIndex = 152
        Me.lblDeduct.Text = "Deduct"
        '
        'LabelControl22
        '
        Me.LabelControl22.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl22.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl22.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl22.Appearance.Options.UseBackColor = True
        Me.LabelControl22.Appearance.Options.UseBorderColor = True
        Me.LabelControl22.Appearance.Options.UseFont = True
        Me.LabelControl22.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl22.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl22.Location = New System.Drawing.Point(113, 0)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(283, 28)
        Me.LabelControl22.TabIndex = 151
        '
        'bbDate1
        '
        Me.bbDate1.Controls.Add(Me.txtDate1)
        Me.bbDate1.Controls.Add(Me.lblDate1)
        Me.bbDate1.Controls.Add(Me.LabelControl24)
        Me.bbDate1.Dock = System.Windows.Forms.DockStyle.Top
        Me.bbDate1.Location = New System.Drawing.Point(0, 355)
        Me.bbDate1.Name = "bbDate1"
        Me.bbDate1.Size = New System.Drawing.Size(406, 28)
        Me.bbDate1.TabIndex = 160
        '
        'txtDate1
        '
        Me.txtDate1.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.txtDate1.Location = New System.Drawing.Point(120, 4)
        Me.txtDate1.Name = "txtDate1"
        Me.txtDate1.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtDate1.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.txtDate1.Properties.Appearance.Options.UseFont = True
        Me.txtDate1.Properties.Appearance.Options.UseForeColor = True
        Me.txtDate1.Properties.MaxLength = 50
        Me.txtDate1.Size = New System.Drawing.Size(269, 20)
        Me.txtDate1.TabIndex = 169
        '
        'lblDate1
        '
        Me.lblDate1.AllowHtmlString = True
        Me.lblDate1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblDate1.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.lblDate1.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblDate1.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblDate1.Appearance.Options.UseBackColor = True
        Me.lblDate1.Appearance.Options.UseBorderColor = True
        Me.lblDate1.Appearance.Options.UseFont = True
        Me.lblDate1.Appearance.Options.UseForeColor = True
        Me.lblDate1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblDate1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblDate1.Location = New System.Drawing.Point(12, 0)
        Me.lblDate1.Name = "lblDate1"
        Me.lblDate1.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblDate1.Size = New System.Drawing.Size(102, 28)
        Me.lblDate1.TabIndex = 152
        Me.lblDate1.Text = "Date1"
        '
        'LabelControl24
        '
        Me.LabelControl24.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl24.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl24.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl24.Appearance.Options.UseBackColor = True
        Me.LabelControl24.Appearance.Options.UseBorderColor = True
        Me.LabelControl24.Appearance.Options.UseFont = True
        Me.LabelControl24.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl24.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl24.Location = New System.Drawing.Point(113, 0)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(283, 28)
        Me.LabelControl24.TabIndex = 151
        '
        'bbAddFile
        '
        Me.bbAddFile.Controls.Add(Me.btAddFile)
        Me.bbAddFile.Controls.Add(Me.txtAddFile)
        Me.bbAddFile.Controls.Add(Me.lblAddFile)
        Me.bbAddFile.Controls.Add(Me.LabelControl26)
        Me.bbAddFile.Dock = System.Windows.Forms.DockStyle.Top
        Me.bbAddFile.Location = New System.Drawing.Point(0, 383)
        Me.bbAddFile.Name = "bbAddFile"
        Me.bbAddFile.Size = New System.Drawing.Size(406, 28)
        Me.bbAddFile.TabIndex = 161
        '
        'btAddFile
        '
        Me.btAddFile.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btAddFile.Location = New System.Drawing.Point(329, 4)
        Me.btAddFile.Name = "btAddFile"
        Me.btAddFile.Size = New System.Drawing.Size(60, 20)
        Me.btAddFile.TabIndex = 180
        Me.btAddFile.TabStop = False
        Me.btAddFile.Tag = "bt_attach"
        '
        'txtAddFile
        '
        Me.txtAddFile.Enabled = False
        Me.txtAddFile.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.txtAddFile.Location = New System.Drawing.Point(120, 4)
        Me.txtAddFile.Name = "txtAddFile"
        Me.txtAddFile.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtAddFile.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.txtAddFile.Properties.Appearance.Options.UseFont = True
        Me.txtAddFile.Properties.Appearance.Options.UseForeColor = True
        Me.txtAddFile.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.txtAddFile.Properties.AppearanceDisabled.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtAddFile.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.txtAddFile.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtAddFile.Properties.AppearanceDisabled.Options.UseFont = True
        Me.txtAddFile.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtAddFile.Properties.AppearanceReadOnly.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.txtAddFile.Properties.AppearanceReadOnly.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtAddFile.Properties.AppearanceReadOnly.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.txtAddFile.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtAddFile.Properties.AppearanceReadOnly.Options.UseFont = True
        Me.txtAddFile.Properties.AppearanceReadOnly.Options.UseForeColor = True
        Me.txtAddFile.Properties.MaxLength = 50
        Me.txtAddFile.Properties.ReadOnly = True
        Me.txtAddFile.Size = New System.Drawing.Size(202, 20)
        Me.txtAddFile.TabIndex = 169
        Me.txtAddFile.TabStop = False
        '
        'lblAddFile
        '
        Me.lblAddFile.AllowHtmlString = True
        Me.lblAddFile.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblAddFile.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.lblAddFile.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblAddFile.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblAddFile.Appearance.Options.UseBackColor = True
        Me.lblAddFile.Appearance.Options.UseBorderColor = True
        Me.lblAddFile.Appearance.Options.UseFont = True
        Me.lblAddFile.Appearance.Options.UseForeColor = True
        Me.lblAddFile.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblAddFile.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblAddFile.Location = New System.Drawing.Point(12, 0)
        Me.lblAddFile.Name = "lblAddFile"
        Me.lblAddFile.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblAddFile.Size = New System.Drawing.Size(102, 28)
        Me.lblAddFile.TabIndex = 152
        Me.lblAddFile.Text = "첨부파일"
        '
        'LabelControl26
        '
        Me.LabelControl26.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl26.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl26.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl26.Appearance.Options.UseBackColor = True
        Me.LabelControl26.Appearance.Options.UseBorderColor = True
        Me.LabelControl26.Appearance.Options.UseFont = True
        Me.LabelControl26.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl26.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl26.Location = New System.Drawing.Point(113, 0)
        Me.LabelControl26.Name = "LabelControl26"
        Me.LabelControl26.Size = New System.Drawing.Size(283, 28)
        Me.LabelControl26.TabIndex = 151
        '
        'bbLMoney
        '
        Me.bbLMoney.Controls.Add(Me.txtLMoney)
        Me.bbLMoney.Controls.Add(Me.lblLMoney)
        Me.bbLMoney.Controls.Add(Me.LabelControl28)
        Me.bbLMoney.Dock = System.Windows.Forms.DockStyle.Top
        Me.bbLMoney.Location = New System.Drawing.Point(0, 411)
        Me.bbLMoney.Name = "bbLMoney"
        Me.bbLMoney.Size = New System.Drawing.Size(406, 28)
        Me.bbLMoney.TabIndex = 162
        '
        'txtLMoney
        '
        Me.txtLMoney.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.txtLMoney.Location = New System.Drawing.Point(120, 4)
        Me.txtLMoney.Name = "txtLMoney"
        Me.txtLMoney.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtLMoney.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.txtLMoney.Properties.Appearance.Options.UseFont = True
        Me.txtLMoney.Properties.Appearance.Options.UseForeColor = True
        Me.txtLMoney.Properties.Appearance.Options.UseTextOptions = True
        Me.txtLMoney.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtLMoney.Properties.DisplayFormat.FormatString = "n0"
        Me.txtLMoney.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtLMoney.Properties.Mask.EditMask = "n0"
        Me.txtLMoney.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtLMoney.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtLMoney.Properties.MaxLength = 50
        Me.txtLMoney.Properties.NullText = "0"
        Me.txtLMoney.Size = New System.Drawing.Size(269, 20)
        Me.txtLMoney.TabIndex = 170
        '
        'lblLMoney
        '
        Me.lblLMoney.AllowHtmlString = True
        Me.lblLMoney.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblLMoney.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.lblLMoney.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblLMoney.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblLMoney.Appearance.Options.UseBackColor = True
        Me.lblLMoney.Appearance.Options.UseBorderColor = True
        Me.lblLMoney.Appearance.Options.UseFont = True
        Me.lblLMoney.Appearance.Options.UseForeColor = True
        Me.lblLMoney.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblLMoney.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblLMoney.Location = New System.Drawing.Point(12, 0)
        Me.lblLMoney.Name = "lblLMoney"
        Me.lblLMoney.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblLMoney.Size = New System.Drawing.Size(102, 28)
        Me.lblLMoney.TabIndex = 152
        Me.lblLMoney.Text = "LMoney"
        '
        'LabelControl28
        '
        Me.LabelControl28.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl28.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl28.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl28.Appearance.Options.UseBackColor = True
        Me.LabelControl28.Appearance.Options.UseBorderColor = True
        Me.LabelControl28.Appearance.Options.UseFont = True
        Me.LabelControl28.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl28.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl28.Location = New System.Drawing.Point(113, 0)
        Me.LabelControl28.Name = "LabelControl28"
        Me.LabelControl28.Size = New System.Drawing.Size(283, 28)
        Me.LabelControl28.TabIndex = 151
        '
        'bbRMoney
        '
        Me.bbRMoney.Controls.Add(Me.txtRMoney)
        Me.bbRMoney.Controls.Add(Me.lblRMoney)
        Me.bbRMoney.Controls.Add(Me.LabelControl30)
        Me.bbRMoney.Dock = System.Windows.Forms.DockStyle.Top
        Me.bbRMoney.Location = New System.Drawing.Point(0, 439)
        Me.bbRMoney.Name = "bbRMoney"
        Me.bbRMoney.Size = New System.Drawing.Size(406, 28)
        Me.bbRMoney.TabIndex = 163
        '
        'txtRMoney
        '
        Me.txtRMoney.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.txtRMoney.Location = New System.Drawing.Point(120, 4)
        Me.txtRMoney.Name = "txtRMoney"
        Me.txtRMoney.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtRMoney.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.txtRMoney.Properties.Appearance.Options.UseFont = True
        Me.txtRMoney.Properties.Appearance.Options.UseForeColor = True
        Me.txtRMoney.Properties.Appearance.Options.UseTextOptions = True
        Me.txtRMoney.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtRMoney.Properties.DisplayFormat.FormatString = "n0"
        Me.txtRMoney.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtRMoney.Properties.Mask.EditMask = "n0"
        Me.txtRMoney.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtRMoney.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtRMoney.Properties.MaxLength = 50
        Me.txtRMoney.Properties.NullText = "0"
        Me.txtRMoney.Size = New System.Drawing.Size(269, 20)
        Me.txtRMoney.TabIndex = 170
        '
        'lblRMoney
        '
        Me.lblRMoney.AllowHtmlString = True
        Me.lblRMoney.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblRMoney.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.lblRMoney.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblRMoney.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblRMoney.Appearance.Options.UseBackColor = True
        Me.lblRMoney.Appearance.Options.UseBorderColor = True
        Me.lblRMoney.Appearance.Options.UseFont = True
        Me.lblRMoney.Appearance.Options.UseForeColor = True
        Me.lblRMoney.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblRMoney.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblRMoney.Location = New System.Drawing.Point(12, 0)
        Me.lblRMoney.Name = "lblRMoney"
        Me.lblRMoney.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblRMoney.Size = New System.Drawing.Size(102, 28)
        Me.lblRMoney.TabIndex = 152
        Me.lblRMoney.Text = "RMoney"
        '
        'LabelControl30
        '
        Me.LabelControl30.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl30.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl30.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl30.Appearance.Options.UseBackColor = True
        Me.LabelControl30.Appearance.Options.UseBorderColor = True
        Me.LabelControl30.Appearance.Options.UseFont = True
        Me.LabelControl30.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl30.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl30.Location = New System.Drawing.Point(113, 0)
        Me.LabelControl30.Name = "LabelControl30"
        Me.LabelControl30.Size = New System.Drawing.Size(283, 28)
        Me.LabelControl30.TabIndex = 151
        '
        'bbTaxMoney
        '
        Me.bbTaxMoney.Controls.Add(Me.txtTaxMoney)
        Me.bbTaxMoney.Controls.Add(Me.lblTaxMoney)
        Me.bbTaxMoney.Controls.Add(Me.LabelControl32)
        Me.bbTaxMoney.Dock = System.Windows.Forms.DockStyle.Top
        Me.bbTaxMoney.Location = New System.Drawing.Point(0, 467)
        Me.bbTaxMoney.Name = "bbTaxMoney"
        Me.bbTaxMoney.Size = New System.Drawing.Size(406, 28)
        Me.bbTaxMoney.TabIndex = 164
        '
        'txtTaxMoney
        '
        Me.txtTaxMoney.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.txtTaxMoney.Location = New System.Drawing.Point(120, 4)
        Me.txtTaxMoney.Name = "txtTaxMoney"
        Me.txtTaxMoney.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtTaxMoney.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.txtTaxMoney.Properties.Appearance.Options.UseFont = True
        Me.txtTaxMoney.Properties.Appearance.Options.UseForeColor = True
        Me.txtTaxMoney.Properties.Appearance.Options.UseTextOptions = True
        Me.txtTaxMoney.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtTaxMoney.Properties.DisplayFormat.FormatString = "n0"
        Me.txtTaxMoney.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtTaxMoney.Properties.Mask.EditMask = "n0"
        Me.txtTaxMoney.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtTaxMoney.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtTaxMoney.Properties.MaxLength = 50
        Me.txtTaxMoney.Properties.NullText = "0"
        Me.txtTaxMoney.Size = New System.Drawing.Size(269, 20)
        Me.txtTaxMoney.TabIndex = 170
        '
        'lblTaxMoney
        '
        Me.lblTaxMoney.AllowHtmlString = True
        Me.lblTaxMoney.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblTaxMoney.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.lblTaxMoney.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblTaxMoney.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblTaxMoney.Appearance.Options.UseBackColor = True
        Me.lblTaxMoney.Appearance.Options.UseBorderColor = True
        Me.lblTaxMoney.Appearance.Options.UseFont = True
        Me.lblTaxMoney.Appearance.Options.UseForeColor = True
        Me.lblTaxMoney.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblTaxMoney.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblTaxMoney.Location = New System.Drawing.Point(12, 0)
        Me.lblTaxMoney.Name = "lblTaxMoney"
        Me.lblTaxMoney.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblTaxMoney.Size = New System.Drawing.Size(102, 28)
        Me.lblTaxMoney.TabIndex = 152
        Me.lblTaxMoney.Text = "TaxMoney"
        '
        'LabelControl32
        '
        Me.LabelControl32.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl32.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl32.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl32.Appearance.Options.UseBackColor = True
        Me.LabelControl32.Appearance.Options.UseBorderColor = True
        Me.LabelControl32.Appearance.Options.UseFont = True
        Me.LabelControl32.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl32.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl32.Location = New System.Drawing.Point(113, 0)
        Me.LabelControl32.Name = "LabelControl32"
        Me.LabelControl32.Size = New System.Drawing.Size(283, 28)
        Me.LabelControl32.TabIndex = 151
        '
        'bbTotalMoney
        '
        Me.bbTotalMoney.Controls.Add(Me.txtTotalMoney)
        Me.bbTotalMoney.Controls.Add(Me.lblTotalMoney)
        Me.bbTotalMoney.Controls.Add(Me.LabelControl34)
        Me.bbTotalMoney.Dock = System.Windows.Forms.DockStyle.Top
        Me.bbTotalMoney.Location = New System.Drawing.Point(0, 495)
        Me.bbTotalMoney.Name = "bbTotalMoney"
        Me.bbTotalMoney.Size = New System.Drawing.Size(406, 28)
        Me.bbTotalMoney.TabIndex = 165
        '
        'txtTotalMoney
        '
        Me.txtTotalMoney.Enabled = False
        Me.txtTotalMoney.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.txtTotalMoney.Location = New System.Drawing.Point(120, 4)
        Me.txtTotalMoney.Name = "txtTotalMoney"
        Me.txtTotalMoney.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtTotalMoney.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.txtTotalMoney.Properties.Appearance.Options.UseFont = True
        Me.txtTotalMoney.Properties.Appearance.Options.UseForeColor = True
        Me.txtTotalMoney.Properties.Appearance.Options.UseTextOptions = True
        Me.txtTotalMoney.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtTotalMoney.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.txtTotalMoney.Properties.AppearanceDisabled.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtTotalMoney.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.txtTotalMoney.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtTotalMoney.Properties.AppearanceDisabled.Options.UseFont = True
        Me.txtTotalMoney.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtTotalMoney.Properties.AppearanceReadOnly.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.txtTotalMoney.Properties.AppearanceReadOnly.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtTotalMoney.Properties.AppearanceReadOnly.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.txtTotalMoney.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtTotalMoney.Properties.AppearanceReadOnly.Options.UseFont = True
        Me.txtTotalMoney.Properties.AppearanceReadOnly.Options.UseForeColor = True
        Me.txtTotalMoney.Properties.DisplayFormat.FormatString = "n0"
        Me.txtTotalMoney.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtTotalMoney.Properties.Mask.EditMask = "n0"
        Me.txtTotalMoney.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtTotalMoney.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtTotalMoney.Properties.MaxLength = 50
        Me.txtTotalMoney.Properties.NullText = "0"
        Me.txtTotalMoney.Properties.ReadOnly = True
        Me.txtTotalMoney.Size = New System.Drawing.Size(269, 20)
        Me.txtTotalMoney.TabIndex = 170
        Me.txtTotalMoney.TabStop = False
        '
        'lblTotalMoney
        '
        Me.lblTotalMoney.AllowHtmlString = True
        Me.lblTotalMoney.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblTotalMoney.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.lblTotalMoney.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblTotalMoney.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblTotalMoney.Appearance.Options.UseBackColor = True
        Me.lblTotalMoney.Appearance.Options.UseBorderColor = True
        Me.lblTotalMoney.Appearance.Options.UseFont = True
        Me.lblTotalMoney.Appearance.Options.UseForeColor = True
        Me.lblTotalMoney.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblTotalMoney.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblTotalMoney.Location = New System.Drawing.Point(12, 0)
        Me.lblTotalMoney.Name = "lblTotalMoney"
        Me.lblTotalMoney.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblTotalMoney.Size = New System.Drawing.Size(102, 28)
        Me.lblTotalMoney.TabIndex = 152
        Me.lblTotalMoney.Text = "합계금액"
        '
        'LabelControl34
        '
        Me.LabelControl34.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl34.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl34.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl34.Appearance.Options.UseBackColor = True
        Me.LabelControl34.Appearance.Options.UseBorderColor = True
        Me.LabelControl34.Appearance.Options.UseFont = True
        Me.LabelControl34.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl34.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl34.Location = New System.Drawing.Point(113, 0)
        Me.LabelControl34.Name = "LabelControl34"
        Me.LabelControl34.Size = New System.Drawing.Size(283, 28)
        Me.LabelControl34.TabIndex = 151
        '
        'bbMemo
        '
        Me.bbMemo.Controls.Add(Me.txtMemo)
        Me.bbMemo.Controls.Add(Me.LabelControl35)
        Me.bbMemo.Controls.Add(Me.LabelControl36)
        Me.bbMemo.Dock = System.Windows.Forms.DockStyle.Top
        Me.bbMemo.Location = New System.Drawing.Point(0, 523)
        Me.bbMemo.Name = "bbMemo"
        Me.bbMemo.Size = New System.Drawing.Size(406, 91)
        Me.bbMemo.TabIndex = 166
        '
        'txtMemo
        '
        Me.txtMemo.Location = New System.Drawing.Point(120, 3)
        Me.txtMemo.Name = "txtMemo"
        Me.txtMemo.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtMemo.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.txtMemo.Properties.Appearance.Options.UseFont = True
        Me.txtMemo.Properties.Appearance.Options.UseForeColor = True
        Me.txtMemo.Size = New System.Drawing.Size(269, 85)
        Me.txtMemo.TabIndex = 153
        '
        'LabelControl35
        '
        Me.LabelControl35.AllowHtmlString = True
        Me.LabelControl35.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.LabelControl35.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl35.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl35.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl35.Appearance.Options.UseBackColor = True
        Me.LabelControl35.Appearance.Options.UseBorderColor = True
        Me.LabelControl35.Appearance.Options.UseFont = True
        Me.LabelControl35.Appearance.Options.UseForeColor = True
        Me.LabelControl35.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl35.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl35.Location = New System.Drawing.Point(12, 0)
        Me.LabelControl35.Name = "LabelControl35"
        Me.LabelControl35.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.LabelControl35.Size = New System.Drawing.Size(102, 91)
        Me.LabelControl35.TabIndex = 152
        Me.LabelControl35.Text = "메모"
        '
        'LabelControl36
        '
        Me.LabelControl36.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl36.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl36.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl36.Appearance.Options.UseBackColor = True
        Me.LabelControl36.Appearance.Options.UseBorderColor = True
        Me.LabelControl36.Appearance.Options.UseFont = True
        Me.LabelControl36.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl36.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl36.Location = New System.Drawing.Point(113, 0)
        Me.LabelControl36.Name = "LabelControl36"
        Me.LabelControl36.Size = New System.Drawing.Size(283, 91)
        Me.LabelControl36.TabIndex = 151
        '
        'bbCommand
        '
        Me.bbCommand.Controls.Add(Me.btSave)
        Me.bbCommand.Controls.Add(Me.btClose)
        Me.bbCommand.Dock = System.Windows.Forms.DockStyle.Top
        Me.bbCommand.Location = New System.Drawing.Point(0, 614)
        Me.bbCommand.Name = "bbCommand"
        Me.bbCommand.Size = New System.Drawing.Size(406, 53)
        Me.bbCommand.TabIndex = 167
        '
        'btSave
        '
        Me.btSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btSave.Location = New System.Drawing.Point(270, 18)
        Me.btSave.Name = "btSave"
        Me.btSave.Size = New System.Drawing.Size(60, 24)
        Me.btSave.TabIndex = 178
        Me.btSave.TabStop = False
        Me.btSave.Tag = "bt_save_pop"
        '
        'btClose
        '
        Me.btClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btClose.Location = New System.Drawing.Point(336, 18)
        Me.btClose.Name = "btClose"
        Me.btClose.Size = New System.Drawing.Size(60, 24)
        Me.btClose.TabIndex = 179
        Me.btClose.TabStop = False
        Me.btClose.Tag = "bt_close_pop"
        '
        'tmrStart
        '
        Me.tmrStart.Interval = 50
        '
        'dlgCommImput
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(406, 668)
        Me.Controls.Add(Me.bbCommand)
        Me.Controls.Add(Me.bbMemo)
        Me.Controls.Add(Me.bbTotalMoney)
        Me.Controls.Add(Me.bbTaxMoney)
        Me.Controls.Add(Me.bbRMoney)
        Me.Controls.Add(Me.bbLMoney)
        Me.Controls.Add(Me.bbAddFile)
        Me.Controls.Add(Me.bbDate1)
        Me.Controls.Add(Me.bbDeduct)
        Me.Controls.Add(Me.bbBizTypename)
        Me.Controls.Add(Me.bbBizType)
        Me.Controls.Add(Me.bbTaxType)
        Me.Controls.Add(Me.bbBizNumber)
        Me.Controls.Add(Me.bbCardNumber)
        Me.Controls.Add(Me.bbcardName)
        Me.Controls.Add(Me.bbRemark)
        Me.Controls.Add(Me.bbItem)
        Me.Controls.Add(Me.bbTime)
        Me.Controls.Add(Me.bbDate)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgCommImput"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.bbDate.ResumeLayout(False)
        CType(Me.txtDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bbTime.ResumeLayout(False)
        CType(Me.txtTime.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bbItem.ResumeLayout(False)
        CType(Me.glueItem.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.riLueUpper, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.glueItemView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bbRemark.ResumeLayout(False)
        CType(Me.txtRemark.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bbcardName.ResumeLayout(False)
        CType(Me.txtCardName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bbCardNumber.ResumeLayout(False)
        CType(Me.txtCardNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bbBizNumber.ResumeLayout(False)
        CType(Me.txtBizNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bbTaxType.ResumeLayout(False)
        CType(Me.txtTaxType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bbBizType.ResumeLayout(False)
        CType(Me.txtBizType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bbBizTypename.ResumeLayout(False)
        CType(Me.txtBizTypeName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bbDeduct.ResumeLayout(False)
        CType(Me.txtDeduct.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bbDate1.ResumeLayout(False)
        CType(Me.txtDate1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bbAddFile.ResumeLayout(False)
        CType(Me.btAddFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddFile.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bbLMoney.ResumeLayout(False)
        CType(Me.txtLMoney.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bbRMoney.ResumeLayout(False)
        CType(Me.txtRMoney.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bbTaxMoney.ResumeLayout(False)
        CType(Me.txtTaxMoney.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bbTotalMoney.ResumeLayout(False)
        CType(Me.txtTotalMoney.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bbMemo.ResumeLayout(False)
        CType(Me.txtMemo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bbCommand.ResumeLayout(False)
        CType(Me.btSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btClose, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
