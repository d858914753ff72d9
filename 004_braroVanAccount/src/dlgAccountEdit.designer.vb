<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgAccountEdit
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.tmrStart = New System.Windows.Forms.Timer(Me.components)
        Me.txtFocus = New DevExpress.XtraEditors.TextEdit
        Me.txtAccountType = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.lblOrganLists = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.lueOrganLists = New DevExpress.XtraEditors.LookUpEdit
        Me.lueAccountPart = New DevExpress.XtraEditors.LookUpEdit
        Me.lblAccountPart = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.lueOwnerLists = New DevExpress.XtraEditors.LookUpEdit
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.txtName = New DevExpress.XtraEditors.TextEdit
        Me.txtNumber = New DevExpress.XtraEditors.TextEdit
        Me.lblNumber = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.txtPwd = New DevExpress.XtraEditors.TextEdit
        Me.lblPWD = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.txtSiteID = New DevExpress.XtraEditors.TextEdit
        Me.lblSiteID = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl
        Me.txtSitePwd = New DevExpress.XtraEditors.TextEdit
        Me.lblSitePwd = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl
        Me.lblSignLists = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl
        Me.txtSignPwd = New DevExpress.XtraEditors.TextEdit
        Me.lblSignPwd = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl
        Me.txtExceptLists = New DevExpress.XtraEditors.TextEdit
        Me.lblExceptNumber = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl
        Me.txtMemo = New DevExpress.XtraEditors.MemoEdit
        Me.glueSignLists = New DevExpress.XtraEditors.GridLookUpEdit
        Me.GridLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.pnTitle = New System.Windows.Forms.Panel
        Me.btSave = New System.Windows.Forms.PictureBox
        Me.btClose = New System.Windows.Forms.PictureBox
        CType(Me.txtFocus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lueOrganLists.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lueAccountPart.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lueOwnerLists.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSiteID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSitePwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSignPwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtExceptLists.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMemo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.glueSignLists.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btClose, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tmrStart
        '
        '
        'txtFocus
        '
        Me.txtFocus.Location = New System.Drawing.Point(-165, 549)
        Me.txtFocus.Name = "txtFocus"
        Me.txtFocus.Size = New System.Drawing.Size(49, 21)
        Me.txtFocus.TabIndex = 136
        Me.txtFocus.TabStop = False
        '
        'txtAccountType
        '
        Me.txtAccountType.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.txtAccountType.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.txtAccountType.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtAccountType.Appearance.Options.UseBackColor = True
        Me.txtAccountType.Appearance.Options.UseBorderColor = True
        Me.txtAccountType.Appearance.Options.UseFont = True
        Me.txtAccountType.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtAccountType.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.txtAccountType.Location = New System.Drawing.Point(115, 52)
        Me.txtAccountType.Name = "txtAccountType"
        Me.txtAccountType.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.txtAccountType.Size = New System.Drawing.Size(453, 31)
        Me.txtAccountType.TabIndex = 139
        Me.txtAccountType.Text = "은행"
        '
        'LabelControl1
        '
        Me.LabelControl1.AllowHtmlString = True
        Me.LabelControl1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.LabelControl1.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl1.Appearance.Options.UseBackColor = True
        Me.LabelControl1.Appearance.Options.UseBorderColor = True
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Appearance.Options.UseForeColor = True
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl1.Location = New System.Drawing.Point(12, 52)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.LabelControl1.Size = New System.Drawing.Size(104, 31)
        Me.LabelControl1.TabIndex = 138
        Me.LabelControl1.Text = "장부종류"
        '
        'lblOrganLists
        '
        Me.lblOrganLists.Appearance.BackColor = System.Drawing.Color.White
        Me.lblOrganLists.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.lblOrganLists.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblOrganLists.Appearance.Options.UseBackColor = True
        Me.lblOrganLists.Appearance.Options.UseBorderColor = True
        Me.lblOrganLists.Appearance.Options.UseFont = True
        Me.lblOrganLists.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblOrganLists.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblOrganLists.Location = New System.Drawing.Point(115, 82)
        Me.lblOrganLists.Name = "lblOrganLists"
        Me.lblOrganLists.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.lblOrganLists.Size = New System.Drawing.Size(453, 31)
        Me.lblOrganLists.TabIndex = 141
        '
        'LabelControl3
        '
        Me.LabelControl3.AllowHtmlString = True
        Me.LabelControl3.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.LabelControl3.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl3.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl3.Appearance.Options.UseBackColor = True
        Me.LabelControl3.Appearance.Options.UseBorderColor = True
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Appearance.Options.UseForeColor = True
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl3.Location = New System.Drawing.Point(12, 82)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.LabelControl3.Size = New System.Drawing.Size(104, 31)
        Me.LabelControl3.TabIndex = 140
        Me.LabelControl3.Text = "금융기관"
        '
        'lueOrganLists
        '
        Me.lueOrganLists.Location = New System.Drawing.Point(122, 87)
        Me.lueOrganLists.Name = "lueOrganLists"
        Me.lueOrganLists.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lueOrganLists.Properties.Appearance.Options.UseFont = True
        Me.lueOrganLists.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.lueOrganLists.Properties.AppearanceDisabled.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lueOrganLists.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.lueOrganLists.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.lueOrganLists.Properties.AppearanceDisabled.Options.UseFont = True
        Me.lueOrganLists.Properties.AppearanceDisabled.Options.UseForeColor = True
        SerializableAppearanceObject1.BackColor = System.Drawing.Color.White
        SerializableAppearanceObject1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        SerializableAppearanceObject1.Options.UseBackColor = True
        SerializableAppearanceObject1.Options.UseForeColor = True
        Me.lueOrganLists.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", 13, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True)})
        Me.lueOrganLists.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.lueOrganLists.Properties.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.lueOrganLists.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.lueOrganLists.Properties.NullText = "지정안함"
        Me.lueOrganLists.Properties.PopupFormMinSize = New System.Drawing.Size(0, 200)
        Me.lueOrganLists.Size = New System.Drawing.Size(355, 22)
        Me.lueOrganLists.TabIndex = 1
        '
        'lueAccountPart
        '
        Me.lueAccountPart.Location = New System.Drawing.Point(122, 118)
        Me.lueAccountPart.Name = "lueAccountPart"
        Me.lueAccountPart.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lueAccountPart.Properties.Appearance.Options.UseFont = True
        Me.lueAccountPart.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.lueAccountPart.Properties.AppearanceDisabled.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lueAccountPart.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.lueAccountPart.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.lueAccountPart.Properties.AppearanceDisabled.Options.UseFont = True
        Me.lueAccountPart.Properties.AppearanceDisabled.Options.UseForeColor = True
        SerializableAppearanceObject2.BackColor = System.Drawing.Color.White
        SerializableAppearanceObject2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        SerializableAppearanceObject2.Options.UseBackColor = True
        SerializableAppearanceObject2.Options.UseForeColor = True
        Me.lueAccountPart.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", 13, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.lueAccountPart.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.lueAccountPart.Properties.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.lueAccountPart.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.lueAccountPart.Properties.NullText = "지정안함"
        Me.lueAccountPart.Size = New System.Drawing.Size(355, 22)
        Me.lueAccountPart.TabIndex = 2
        '
        'lblAccountPart
        '
        Me.lblAccountPart.Appearance.BackColor = System.Drawing.Color.White
        Me.lblAccountPart.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.lblAccountPart.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblAccountPart.Appearance.Options.UseBackColor = True
        Me.lblAccountPart.Appearance.Options.UseBorderColor = True
        Me.lblAccountPart.Appearance.Options.UseFont = True
        Me.lblAccountPart.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblAccountPart.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblAccountPart.Location = New System.Drawing.Point(115, 112)
        Me.lblAccountPart.Name = "lblAccountPart"
        Me.lblAccountPart.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.lblAccountPart.Size = New System.Drawing.Size(453, 31)
        Me.lblAccountPart.TabIndex = 144
        '
        'LabelControl6
        '
        Me.LabelControl6.AllowHtmlString = True
        Me.LabelControl6.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.LabelControl6.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl6.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl6.Appearance.Options.UseBackColor = True
        Me.LabelControl6.Appearance.Options.UseBorderColor = True
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Appearance.Options.UseForeColor = True
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl6.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl6.Location = New System.Drawing.Point(12, 112)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.LabelControl6.Size = New System.Drawing.Size(104, 31)
        Me.LabelControl6.TabIndex = 143
        Me.LabelControl6.Text = "장부구분"
        '
        'lueOwnerLists
        '
        Me.lueOwnerLists.Location = New System.Drawing.Point(122, 148)
        Me.lueOwnerLists.Name = "lueOwnerLists"
        Me.lueOwnerLists.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lueOwnerLists.Properties.Appearance.Options.UseFont = True
        Me.lueOwnerLists.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.lueOwnerLists.Properties.AppearanceDisabled.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lueOwnerLists.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.lueOwnerLists.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.lueOwnerLists.Properties.AppearanceDisabled.Options.UseFont = True
        Me.lueOwnerLists.Properties.AppearanceDisabled.Options.UseForeColor = True
        SerializableAppearanceObject3.BackColor = System.Drawing.Color.White
        SerializableAppearanceObject3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        SerializableAppearanceObject3.Options.UseBackColor = True
        SerializableAppearanceObject3.Options.UseForeColor = True
        Me.lueOwnerLists.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", 13, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, "", Nothing, Nothing, True)})
        Me.lueOwnerLists.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.lueOwnerLists.Properties.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.lueOwnerLists.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.lueOwnerLists.Properties.NullText = "지정안함"
        Me.lueOwnerLists.Size = New System.Drawing.Size(355, 22)
        Me.lueOwnerLists.TabIndex = 3
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl4.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl4.Appearance.Options.UseBackColor = True
        Me.LabelControl4.Appearance.Options.UseBorderColor = True
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl4.Location = New System.Drawing.Point(115, 142)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.LabelControl4.Size = New System.Drawing.Size(453, 31)
        Me.LabelControl4.TabIndex = 147
        '
        'LabelControl7
        '
        Me.LabelControl7.AllowHtmlString = True
        Me.LabelControl7.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.LabelControl7.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl7.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl7.Appearance.Options.UseBackColor = True
        Me.LabelControl7.Appearance.Options.UseBorderColor = True
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Appearance.Options.UseForeColor = True
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl7.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl7.Location = New System.Drawing.Point(12, 142)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.LabelControl7.Size = New System.Drawing.Size(104, 31)
        Me.LabelControl7.TabIndex = 146
        Me.LabelControl7.Text = "소유자"
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl8.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl8.Appearance.Options.UseBackColor = True
        Me.LabelControl8.Appearance.Options.UseBorderColor = True
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl8.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl8.Location = New System.Drawing.Point(115, 172)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.LabelControl8.Size = New System.Drawing.Size(453, 31)
        Me.LabelControl8.TabIndex = 149
        '
        'LabelControl9
        '
        Me.LabelControl9.AllowHtmlString = True
        Me.LabelControl9.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.LabelControl9.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl9.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl9.Appearance.Options.UseBackColor = True
        Me.LabelControl9.Appearance.Options.UseBorderColor = True
        Me.LabelControl9.Appearance.Options.UseFont = True
        Me.LabelControl9.Appearance.Options.UseForeColor = True
        Me.LabelControl9.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl9.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl9.Location = New System.Drawing.Point(12, 172)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.LabelControl9.Size = New System.Drawing.Size(104, 31)
        Me.LabelControl9.TabIndex = 148
        Me.LabelControl9.Text = "장부이름"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(122, 178)
        Me.txtName.Name = "txtName"
        Me.txtName.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtName.Properties.Appearance.Options.UseFont = True
        Me.txtName.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.txtName.Properties.AppearanceDisabled.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtName.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtName.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtName.Properties.AppearanceDisabled.Options.UseFont = True
        Me.txtName.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtName.Size = New System.Drawing.Size(437, 20)
        Me.txtName.TabIndex = 4
        '
        'txtNumber
        '
        Me.txtNumber.Location = New System.Drawing.Point(122, 208)
        Me.txtNumber.Name = "txtNumber"
        Me.txtNumber.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtNumber.Properties.Appearance.Options.UseFont = True
        Me.txtNumber.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.txtNumber.Properties.AppearanceDisabled.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtNumber.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtNumber.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtNumber.Properties.AppearanceDisabled.Options.UseFont = True
        Me.txtNumber.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtNumber.Size = New System.Drawing.Size(437, 20)
        Me.txtNumber.TabIndex = 5
        '
        'lblNumber
        '
        Me.lblNumber.Appearance.BackColor = System.Drawing.Color.White
        Me.lblNumber.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.lblNumber.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblNumber.Appearance.Options.UseBackColor = True
        Me.lblNumber.Appearance.Options.UseBorderColor = True
        Me.lblNumber.Appearance.Options.UseFont = True
        Me.lblNumber.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblNumber.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblNumber.Location = New System.Drawing.Point(115, 202)
        Me.lblNumber.Name = "lblNumber"
        Me.lblNumber.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.lblNumber.Size = New System.Drawing.Size(453, 31)
        Me.lblNumber.TabIndex = 152
        '
        'LabelControl11
        '
        Me.LabelControl11.AllowHtmlString = True
        Me.LabelControl11.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.LabelControl11.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl11.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl11.Appearance.Options.UseBackColor = True
        Me.LabelControl11.Appearance.Options.UseBorderColor = True
        Me.LabelControl11.Appearance.Options.UseFont = True
        Me.LabelControl11.Appearance.Options.UseForeColor = True
        Me.LabelControl11.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl11.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl11.Location = New System.Drawing.Point(12, 202)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.LabelControl11.Size = New System.Drawing.Size(104, 31)
        Me.LabelControl11.TabIndex = 151
        Me.LabelControl11.Text = "계좌번호"
        '
        'txtPwd
        '
        Me.txtPwd.Location = New System.Drawing.Point(122, 238)
        Me.txtPwd.Name = "txtPwd"
        Me.txtPwd.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtPwd.Properties.Appearance.Options.UseFont = True
        Me.txtPwd.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.txtPwd.Properties.AppearanceDisabled.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtPwd.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtPwd.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtPwd.Properties.AppearanceDisabled.Options.UseFont = True
        Me.txtPwd.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtPwd.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPwd.Size = New System.Drawing.Size(437, 20)
        Me.txtPwd.TabIndex = 6
        '
        'lblPWD
        '
        Me.lblPWD.Appearance.BackColor = System.Drawing.Color.White
        Me.lblPWD.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.lblPWD.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblPWD.Appearance.Options.UseBackColor = True
        Me.lblPWD.Appearance.Options.UseBorderColor = True
        Me.lblPWD.Appearance.Options.UseFont = True
        Me.lblPWD.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblPWD.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblPWD.Location = New System.Drawing.Point(115, 232)
        Me.lblPWD.Name = "lblPWD"
        Me.lblPWD.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.lblPWD.Size = New System.Drawing.Size(453, 31)
        Me.lblPWD.TabIndex = 155
        '
        'LabelControl13
        '
        Me.LabelControl13.AllowHtmlString = True
        Me.LabelControl13.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.LabelControl13.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl13.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl13.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl13.Appearance.Options.UseBackColor = True
        Me.LabelControl13.Appearance.Options.UseBorderColor = True
        Me.LabelControl13.Appearance.Options.UseFont = True
        Me.LabelControl13.Appearance.Options.UseForeColor = True
        Me.LabelControl13.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl13.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl13.Location = New System.Drawing.Point(12, 232)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.LabelControl13.Size = New System.Drawing.Size(104, 31)
        Me.LabelControl13.TabIndex = 154
        Me.LabelControl13.Text = "비밀번호"
        '
        'txtSiteID
        '
        Me.txtSiteID.Location = New System.Drawing.Point(122, 268)
        Me.txtSiteID.Name = "txtSiteID"
        Me.txtSiteID.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtSiteID.Properties.Appearance.Options.UseFont = True
        Me.txtSiteID.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.txtSiteID.Properties.AppearanceDisabled.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtSiteID.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtSiteID.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtSiteID.Properties.AppearanceDisabled.Options.UseFont = True
        Me.txtSiteID.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtSiteID.Size = New System.Drawing.Size(437, 20)
        Me.txtSiteID.TabIndex = 7
        '
        'lblSiteID
        '
        Me.lblSiteID.Appearance.BackColor = System.Drawing.Color.White
        Me.lblSiteID.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.lblSiteID.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblSiteID.Appearance.Options.UseBackColor = True
        Me.lblSiteID.Appearance.Options.UseBorderColor = True
        Me.lblSiteID.Appearance.Options.UseFont = True
        Me.lblSiteID.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblSiteID.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblSiteID.Location = New System.Drawing.Point(115, 262)
        Me.lblSiteID.Name = "lblSiteID"
        Me.lblSiteID.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.lblSiteID.Size = New System.Drawing.Size(453, 31)
        Me.lblSiteID.TabIndex = 158
        '
        'LabelControl15
        '
        Me.LabelControl15.AllowHtmlString = True
        Me.LabelControl15.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.LabelControl15.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl15.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl15.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl15.Appearance.Options.UseBackColor = True
        Me.LabelControl15.Appearance.Options.UseBorderColor = True
        Me.LabelControl15.Appearance.Options.UseFont = True
        Me.LabelControl15.Appearance.Options.UseForeColor = True
        Me.LabelControl15.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl15.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl15.Location = New System.Drawing.Point(12, 262)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.LabelControl15.Size = New System.Drawing.Size(104, 31)
        Me.LabelControl15.TabIndex = 157
        Me.LabelControl15.Text = "접속아이디"
        '
        'txtSitePwd
        '
        Me.txtSitePwd.Location = New System.Drawing.Point(122, 298)
        Me.txtSitePwd.Name = "txtSitePwd"
        Me.txtSitePwd.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtSitePwd.Properties.Appearance.Options.UseFont = True
        Me.txtSitePwd.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.txtSitePwd.Properties.AppearanceDisabled.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtSitePwd.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtSitePwd.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtSitePwd.Properties.AppearanceDisabled.Options.UseFont = True
        Me.txtSitePwd.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtSitePwd.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSitePwd.Size = New System.Drawing.Size(437, 20)
        Me.txtSitePwd.TabIndex = 8
        '
        'lblSitePwd
        '
        Me.lblSitePwd.Appearance.BackColor = System.Drawing.Color.White
        Me.lblSitePwd.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.lblSitePwd.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblSitePwd.Appearance.Options.UseBackColor = True
        Me.lblSitePwd.Appearance.Options.UseBorderColor = True
        Me.lblSitePwd.Appearance.Options.UseFont = True
        Me.lblSitePwd.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblSitePwd.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblSitePwd.Location = New System.Drawing.Point(115, 292)
        Me.lblSitePwd.Name = "lblSitePwd"
        Me.lblSitePwd.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.lblSitePwd.Size = New System.Drawing.Size(453, 31)
        Me.lblSitePwd.TabIndex = 161
        '
        'LabelControl17
        '
        Me.LabelControl17.AllowHtmlString = True
        Me.LabelControl17.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.LabelControl17.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl17.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl17.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl17.Appearance.Options.UseBackColor = True
        Me.LabelControl17.Appearance.Options.UseBorderColor = True
        Me.LabelControl17.Appearance.Options.UseFont = True
        Me.LabelControl17.Appearance.Options.UseForeColor = True
        Me.LabelControl17.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl17.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl17.Location = New System.Drawing.Point(12, 292)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.LabelControl17.Size = New System.Drawing.Size(104, 31)
        Me.LabelControl17.TabIndex = 160
        Me.LabelControl17.Text = "접속비밀번호"
        '
        'lblSignLists
        '
        Me.lblSignLists.Appearance.BackColor = System.Drawing.Color.White
        Me.lblSignLists.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.lblSignLists.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblSignLists.Appearance.Options.UseBackColor = True
        Me.lblSignLists.Appearance.Options.UseBorderColor = True
        Me.lblSignLists.Appearance.Options.UseFont = True
        Me.lblSignLists.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblSignLists.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblSignLists.Location = New System.Drawing.Point(115, 322)
        Me.lblSignLists.Name = "lblSignLists"
        Me.lblSignLists.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.lblSignLists.Size = New System.Drawing.Size(453, 31)
        Me.lblSignLists.TabIndex = 164
        '
        'LabelControl19
        '
        Me.LabelControl19.AllowHtmlString = True
        Me.LabelControl19.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.LabelControl19.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl19.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl19.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl19.Appearance.Options.UseBackColor = True
        Me.LabelControl19.Appearance.Options.UseBorderColor = True
        Me.LabelControl19.Appearance.Options.UseFont = True
        Me.LabelControl19.Appearance.Options.UseForeColor = True
        Me.LabelControl19.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl19.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl19.Location = New System.Drawing.Point(12, 322)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.LabelControl19.Size = New System.Drawing.Size(104, 31)
        Me.LabelControl19.TabIndex = 163
        Me.LabelControl19.Text = "인증서"
        '
        'txtSignPwd
        '
        Me.txtSignPwd.Location = New System.Drawing.Point(122, 358)
        Me.txtSignPwd.Name = "txtSignPwd"
        Me.txtSignPwd.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtSignPwd.Properties.Appearance.Options.UseFont = True
        Me.txtSignPwd.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.txtSignPwd.Properties.AppearanceDisabled.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtSignPwd.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtSignPwd.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtSignPwd.Properties.AppearanceDisabled.Options.UseFont = True
        Me.txtSignPwd.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtSignPwd.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSignPwd.Size = New System.Drawing.Size(437, 20)
        Me.txtSignPwd.TabIndex = 10
        '
        'lblSignPwd
        '
        Me.lblSignPwd.Appearance.BackColor = System.Drawing.Color.White
        Me.lblSignPwd.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.lblSignPwd.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblSignPwd.Appearance.Options.UseBackColor = True
        Me.lblSignPwd.Appearance.Options.UseBorderColor = True
        Me.lblSignPwd.Appearance.Options.UseFont = True
        Me.lblSignPwd.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblSignPwd.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblSignPwd.Location = New System.Drawing.Point(115, 352)
        Me.lblSignPwd.Name = "lblSignPwd"
        Me.lblSignPwd.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.lblSignPwd.Size = New System.Drawing.Size(453, 31)
        Me.lblSignPwd.TabIndex = 167
        '
        'LabelControl21
        '
        Me.LabelControl21.AllowHtmlString = True
        Me.LabelControl21.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.LabelControl21.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl21.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl21.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl21.Appearance.Options.UseBackColor = True
        Me.LabelControl21.Appearance.Options.UseBorderColor = True
        Me.LabelControl21.Appearance.Options.UseFont = True
        Me.LabelControl21.Appearance.Options.UseForeColor = True
        Me.LabelControl21.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl21.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl21.Location = New System.Drawing.Point(12, 352)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.LabelControl21.Size = New System.Drawing.Size(104, 31)
        Me.LabelControl21.TabIndex = 166
        Me.LabelControl21.Text = "인증서비밀번호"
        '
        'txtExceptLists
        '
        Me.txtExceptLists.Location = New System.Drawing.Point(122, 388)
        Me.txtExceptLists.Name = "txtExceptLists"
        Me.txtExceptLists.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtExceptLists.Properties.Appearance.Options.UseFont = True
        Me.txtExceptLists.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.txtExceptLists.Properties.AppearanceDisabled.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtExceptLists.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.txtExceptLists.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtExceptLists.Properties.AppearanceDisabled.Options.UseFont = True
        Me.txtExceptLists.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtExceptLists.Size = New System.Drawing.Size(287, 20)
        Me.txtExceptLists.TabIndex = 11
        '
        'lblExceptNumber
        '
        Me.lblExceptNumber.Appearance.BackColor = System.Drawing.Color.White
        Me.lblExceptNumber.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.lblExceptNumber.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblExceptNumber.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblExceptNumber.Appearance.Options.UseBackColor = True
        Me.lblExceptNumber.Appearance.Options.UseBorderColor = True
        Me.lblExceptNumber.Appearance.Options.UseFont = True
        Me.lblExceptNumber.Appearance.Options.UseForeColor = True
        Me.lblExceptNumber.Appearance.Options.UseTextOptions = True
        Me.lblExceptNumber.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblExceptNumber.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblExceptNumber.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblExceptNumber.Location = New System.Drawing.Point(115, 382)
        Me.lblExceptNumber.Name = "lblExceptNumber"
        Me.lblExceptNumber.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.lblExceptNumber.Size = New System.Drawing.Size(453, 31)
        Me.lblExceptNumber.TabIndex = 170
        Me.lblExceptNumber.Text = "( : 로 구분해서 뒤 4자리)"
        '
        'LabelControl23
        '
        Me.LabelControl23.AllowHtmlString = True
        Me.LabelControl23.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.LabelControl23.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl23.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl23.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl23.Appearance.Options.UseBackColor = True
        Me.LabelControl23.Appearance.Options.UseBorderColor = True
        Me.LabelControl23.Appearance.Options.UseFont = True
        Me.LabelControl23.Appearance.Options.UseForeColor = True
        Me.LabelControl23.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl23.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl23.Location = New System.Drawing.Point(12, 382)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.LabelControl23.Size = New System.Drawing.Size(104, 31)
        Me.LabelControl23.TabIndex = 169
        Me.LabelControl23.Text = "제외카드"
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
        Me.LabelControl24.Location = New System.Drawing.Point(115, 412)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.LabelControl24.Size = New System.Drawing.Size(453, 88)
        Me.LabelControl24.TabIndex = 173
        '
        'LabelControl25
        '
        Me.LabelControl25.AllowHtmlString = True
        Me.LabelControl25.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.LabelControl25.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl25.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl25.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl25.Appearance.Options.UseBackColor = True
        Me.LabelControl25.Appearance.Options.UseBorderColor = True
        Me.LabelControl25.Appearance.Options.UseFont = True
        Me.LabelControl25.Appearance.Options.UseForeColor = True
        Me.LabelControl25.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl25.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl25.Location = New System.Drawing.Point(12, 412)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.LabelControl25.Size = New System.Drawing.Size(104, 88)
        Me.LabelControl25.TabIndex = 172
        Me.LabelControl25.Text = "메모"
        '
        'txtMemo
        '
        Me.txtMemo.Location = New System.Drawing.Point(122, 418)
        Me.txtMemo.Name = "txtMemo"
        Me.txtMemo.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtMemo.Properties.Appearance.Options.UseFont = True
        Me.txtMemo.Size = New System.Drawing.Size(437, 76)
        Me.txtMemo.TabIndex = 12
        '
        'glueSignLists
        '
        Me.glueSignLists.EditValue = ""
        Me.glueSignLists.Location = New System.Drawing.Point(122, 328)
        Me.glueSignLists.Name = "glueSignLists"
        Me.glueSignLists.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueSignLists.Properties.Appearance.Options.UseFont = True
        Me.glueSignLists.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.glueSignLists.Properties.AppearanceDisabled.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueSignLists.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.glueSignLists.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.glueSignLists.Properties.AppearanceDisabled.Options.UseFont = True
        Me.glueSignLists.Properties.AppearanceDisabled.Options.UseForeColor = True
        SerializableAppearanceObject4.BackColor = System.Drawing.Color.White
        SerializableAppearanceObject4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        SerializableAppearanceObject4.Options.UseBackColor = True
        SerializableAppearanceObject4.Options.UseForeColor = True
        Me.glueSignLists.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject4, "", Nothing, Nothing, True)})
        Me.glueSignLists.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.glueSignLists.Properties.NullText = "사용안함"
        Me.glueSignLists.Properties.PopupFormMinSize = New System.Drawing.Size(500, 250)
        Me.glueSignLists.Properties.PopupFormSize = New System.Drawing.Size(500, 250)
        Me.glueSignLists.Properties.ShowFooter = False
        Me.glueSignLists.Properties.View = Me.GridLookUpEdit1View
        Me.glueSignLists.Size = New System.Drawing.Size(355, 20)
        Me.glueSignLists.TabIndex = 9
        '
        'GridLookUpEdit1View
        '
        Me.GridLookUpEdit1View.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.GridLookUpEdit1View.Appearance.Empty.Options.UseBackColor = True
        Me.GridLookUpEdit1View.Appearance.EvenRow.BackColor = System.Drawing.Color.White
        Me.GridLookUpEdit1View.Appearance.EvenRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.GridLookUpEdit1View.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridLookUpEdit1View.Appearance.EvenRow.Options.UseFont = True
        Me.GridLookUpEdit1View.Appearance.FocusedCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridLookUpEdit1View.Appearance.FocusedCell.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.GridLookUpEdit1View.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEdit1View.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridLookUpEdit1View.Appearance.FocusedCell.Options.UseFont = True
        Me.GridLookUpEdit1View.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridLookUpEdit1View.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridLookUpEdit1View.Appearance.FocusedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.GridLookUpEdit1View.Appearance.FocusedRow.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEdit1View.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridLookUpEdit1View.Appearance.FocusedRow.Options.UseFont = True
        Me.GridLookUpEdit1View.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridLookUpEdit1View.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.GridLookUpEdit1View.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.GridLookUpEdit1View.Appearance.FooterPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.GridLookUpEdit1View.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridLookUpEdit1View.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridLookUpEdit1View.Appearance.FooterPanel.Options.UseFont = True
        Me.GridLookUpEdit1View.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.GridLookUpEdit1View.Appearance.GroupFooter.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.GridLookUpEdit1View.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEdit1View.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridLookUpEdit1View.Appearance.GroupFooter.Options.UseFont = True
        Me.GridLookUpEdit1View.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridLookUpEdit1View.Appearance.GroupPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.GridLookUpEdit1View.Appearance.GroupPanel.Options.UseFont = True
        Me.GridLookUpEdit1View.Appearance.GroupRow.BackColor = System.Drawing.Color.White
        Me.GridLookUpEdit1View.Appearance.GroupRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.GridLookUpEdit1View.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEdit1View.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridLookUpEdit1View.Appearance.GroupRow.Options.UseFont = True
        Me.GridLookUpEdit1View.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridLookUpEdit1View.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.GridLookUpEdit1View.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.GridLookUpEdit1View.Appearance.HeaderPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.GridLookUpEdit1View.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridLookUpEdit1View.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridLookUpEdit1View.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridLookUpEdit1View.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.GridLookUpEdit1View.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridLookUpEdit1View.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridLookUpEdit1View.Appearance.HideSelectionRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.GridLookUpEdit1View.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEdit1View.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridLookUpEdit1View.Appearance.HideSelectionRow.Options.UseFont = True
        Me.GridLookUpEdit1View.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridLookUpEdit1View.Appearance.HorzLine.BackColor = System.Drawing.Color.White
        Me.GridLookUpEdit1View.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridLookUpEdit1View.Appearance.OddRow.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridLookUpEdit1View.Appearance.OddRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.GridLookUpEdit1View.Appearance.OddRow.Options.UseBackColor = True
        Me.GridLookUpEdit1View.Appearance.OddRow.Options.UseFont = True
        Me.GridLookUpEdit1View.Appearance.Preview.BackColor = System.Drawing.Color.White
        Me.GridLookUpEdit1View.Appearance.Preview.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.GridLookUpEdit1View.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.GridLookUpEdit1View.Appearance.Preview.Options.UseBackColor = True
        Me.GridLookUpEdit1View.Appearance.Preview.Options.UseFont = True
        Me.GridLookUpEdit1View.Appearance.Preview.Options.UseForeColor = True
        Me.GridLookUpEdit1View.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridLookUpEdit1View.Appearance.Row.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.GridLookUpEdit1View.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEdit1View.Appearance.Row.Options.UseBackColor = True
        Me.GridLookUpEdit1View.Appearance.Row.Options.UseFont = True
        Me.GridLookUpEdit1View.Appearance.Row.Options.UseForeColor = True
        Me.GridLookUpEdit1View.Appearance.RowSeparator.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.GridLookUpEdit1View.Appearance.RowSeparator.Options.UseFont = True
        Me.GridLookUpEdit1View.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridLookUpEdit1View.Appearance.SelectedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.GridLookUpEdit1View.Appearance.SelectedRow.ForeColor = System.Drawing.Color.Black
        Me.GridLookUpEdit1View.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridLookUpEdit1View.Appearance.SelectedRow.Options.UseFont = True
        Me.GridLookUpEdit1View.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridLookUpEdit1View.Appearance.VertLine.BackColor = System.Drawing.Color.White
        Me.GridLookUpEdit1View.Appearance.VertLine.Options.UseBackColor = True
        Me.GridLookUpEdit1View.Appearance.ViewCaption.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.GridLookUpEdit1View.Appearance.ViewCaption.Options.UseFont = True
        Me.GridLookUpEdit1View.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.GridLookUpEdit1View.ColumnPanelRowHeight = 25
        Me.GridLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridLookUpEdit1View.GroupRowHeight = 23
        Me.GridLookUpEdit1View.LevelIndent = 30
        Me.GridLookUpEdit1View.Name = "GridLookUpEdit1View"
        Me.GridLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridLookUpEdit1View.OptionsView.EnableAppearanceEvenRow = True
        Me.GridLookUpEdit1View.OptionsView.EnableAppearanceOddRow = True
        Me.GridLookUpEdit1View.OptionsView.ShowDetailButtons = False
        Me.GridLookUpEdit1View.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.GridLookUpEdit1View.OptionsView.ShowGroupPanel = False
        Me.GridLookUpEdit1View.PaintStyleName = "Flat"
        Me.GridLookUpEdit1View.RowHeight = 25
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.Panel2.Location = New System.Drawing.Point(86, -4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(502, 50)
        Me.Panel2.TabIndex = 175
        '
        'pnTitle
        '
        Me.pnTitle.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnTitle.Location = New System.Drawing.Point(-2, -4)
        Me.pnTitle.Name = "pnTitle"
        Me.pnTitle.Size = New System.Drawing.Size(133, 50)
        Me.pnTitle.TabIndex = 174
        Me.pnTitle.Tag = "pop_title_account_select.png"
        '
        'btSave
        '
        Me.btSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btSave.Location = New System.Drawing.Point(442, 509)
        Me.btSave.Name = "btSave"
        Me.btSave.Size = New System.Drawing.Size(60, 24)
        Me.btSave.TabIndex = 176
        Me.btSave.TabStop = False
        Me.btSave.Tag = "bt_save_pop"
        '
        'btClose
        '
        Me.btClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btClose.Location = New System.Drawing.Point(508, 509)
        Me.btClose.Name = "btClose"
        Me.btClose.Size = New System.Drawing.Size(60, 24)
        Me.btClose.TabIndex = 177
        Me.btClose.TabStop = False
        Me.btClose.Tag = "bt_close_pop"
        '
        'dlgAccountEdit
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(580, 545)
        Me.Controls.Add(Me.btSave)
        Me.Controls.Add(Me.btClose)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.pnTitle)
        Me.Controls.Add(Me.glueSignLists)
        Me.Controls.Add(Me.txtMemo)
        Me.Controls.Add(Me.LabelControl24)
        Me.Controls.Add(Me.LabelControl25)
        Me.Controls.Add(Me.txtExceptLists)
        Me.Controls.Add(Me.lblExceptNumber)
        Me.Controls.Add(Me.LabelControl23)
        Me.Controls.Add(Me.txtSignPwd)
        Me.Controls.Add(Me.lblSignPwd)
        Me.Controls.Add(Me.LabelControl21)
        Me.Controls.Add(Me.lblSignLists)
        Me.Controls.Add(Me.LabelControl19)
        Me.Controls.Add(Me.txtSitePwd)
        Me.Controls.Add(Me.lblSitePwd)
        Me.Controls.Add(Me.LabelControl17)
        Me.Controls.Add(Me.txtSiteID)
        Me.Controls.Add(Me.lblSiteID)
        Me.Controls.Add(Me.LabelControl15)
        Me.Controls.Add(Me.txtPwd)
        Me.Controls.Add(Me.lblPWD)
        Me.Controls.Add(Me.LabelControl13)
        Me.Controls.Add(Me.txtNumber)
        Me.Controls.Add(Me.lblNumber)
        Me.Controls.Add(Me.LabelControl11)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.LabelControl8)
        Me.Controls.Add(Me.LabelControl9)
        Me.Controls.Add(Me.lueOwnerLists)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.LabelControl7)
        Me.Controls.Add(Me.lueAccountPart)
        Me.Controls.Add(Me.lblAccountPart)
        Me.Controls.Add(Me.LabelControl6)
        Me.Controls.Add(Me.lueOrganLists)
        Me.Controls.Add(Me.lblOrganLists)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.txtAccountType)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.txtFocus)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgAccountEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "닥터북"
        CType(Me.txtFocus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lueOrganLists.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lueAccountPart.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lueOwnerLists.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSiteID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSitePwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSignPwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExceptLists.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMemo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.glueSignLists.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btClose, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tmrStart As System.Windows.Forms.Timer
    Friend WithEvents txtFocus As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtAccountType As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblOrganLists As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lueOrganLists As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents lueAccountPart As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents lblAccountPart As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lueOwnerLists As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblNumber As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblPWD As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSiteID As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblSiteID As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSitePwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblSitePwd As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSignLists As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSignPwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblSignPwd As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl21 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtExceptLists As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblExceptNumber As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl23 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl24 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl25 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtMemo As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents glueSignLists As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents pnTitle As System.Windows.Forms.Panel
    Friend WithEvents btSave As System.Windows.Forms.PictureBox
    Friend WithEvents btClose As System.Windows.Forms.PictureBox
End Class
