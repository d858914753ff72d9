<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgAutoInput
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
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.gcLists = New DevExpress.XtraGrid.GridControl
        Me.gvLists = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.lueDispKey = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.richkSelect = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.txtKeyWord = New DevExpress.XtraEditors.TextEdit
        Me.cmbCondition = New DevExpress.XtraEditors.ComboBoxEdit
        Me.chkALL = New DevExpress.XtraEditors.CheckEdit
        Me.glueItem = New DevExpress.XtraEditors.GridLookUpEdit
        Me.rilueUpper = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.glueItemView = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.tmrStart = New System.Windows.Forms.Timer
        Me.txtFocus = New DevExpress.XtraEditors.TextEdit
        Me.glueOpponent = New DevExpress.XtraEditors.GridLookUpEdit
        Me.glueOppView = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.pnTitle = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.btSave = New System.Windows.Forms.PictureBox
        Me.btClose = New System.Windows.Forms.PictureBox
        CType(Me.gcLists, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvLists, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lueDispKey, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.richkSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKeyWord.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCondition.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkALL.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.glueItem.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rilueUpper, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.glueItemView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFocus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.glueOpponent.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.glueOppView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btClose, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gcLists
        '
        Me.gcLists.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gcLists.Location = New System.Drawing.Point(12, 158)
        Me.gcLists.MainView = Me.gvLists
        Me.gcLists.Name = "gcLists"
        Me.gcLists.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.lueDispKey, Me.richkSelect})
        Me.gcLists.Size = New System.Drawing.Size(610, 249)
        Me.gcLists.TabIndex = 9
        Me.gcLists.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvLists})
        '
        'gvLists
        '
        Me.gvLists.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.gvLists.Appearance.Empty.Options.UseBackColor = True
        Me.gvLists.Appearance.EvenRow.BackColor = System.Drawing.Color.White
        Me.gvLists.Appearance.EvenRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.EvenRow.Options.UseBackColor = True
        Me.gvLists.Appearance.EvenRow.Options.UseFont = True
        Me.gvLists.Appearance.FocusedCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.gvLists.Appearance.FocusedCell.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.gvLists.Appearance.FocusedCell.Options.UseBackColor = True
        Me.gvLists.Appearance.FocusedCell.Options.UseFont = True
        Me.gvLists.Appearance.FocusedCell.Options.UseForeColor = True
        Me.gvLists.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.gvLists.Appearance.FocusedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.FocusedRow.ForeColor = System.Drawing.Color.Black
        Me.gvLists.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gvLists.Appearance.FocusedRow.Options.UseFont = True
        Me.gvLists.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gvLists.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.gvLists.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.gvLists.Appearance.FooterPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.FooterPanel.Options.UseBackColor = True
        Me.gvLists.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.gvLists.Appearance.FooterPanel.Options.UseFont = True
        Me.gvLists.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.gvLists.Appearance.GroupFooter.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.gvLists.Appearance.GroupFooter.Options.UseBackColor = True
        Me.gvLists.Appearance.GroupFooter.Options.UseFont = True
        Me.gvLists.Appearance.GroupFooter.Options.UseForeColor = True
        Me.gvLists.Appearance.GroupPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.GroupPanel.Options.UseFont = True
        Me.gvLists.Appearance.GroupRow.BackColor = System.Drawing.Color.White
        Me.gvLists.Appearance.GroupRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.gvLists.Appearance.GroupRow.Options.UseBackColor = True
        Me.gvLists.Appearance.GroupRow.Options.UseFont = True
        Me.gvLists.Appearance.GroupRow.Options.UseForeColor = True
        Me.gvLists.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.gvLists.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.gvLists.Appearance.HeaderPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.gvLists.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.gvLists.Appearance.HeaderPanel.Options.UseFont = True
        Me.gvLists.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.gvLists.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gvLists.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.gvLists.Appearance.HideSelectionRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.Black
        Me.gvLists.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.gvLists.Appearance.HideSelectionRow.Options.UseFont = True
        Me.gvLists.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.gvLists.Appearance.HorzLine.BackColor = System.Drawing.Color.White
        Me.gvLists.Appearance.HorzLine.Options.UseBackColor = True
        Me.gvLists.Appearance.OddRow.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gvLists.Appearance.OddRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.OddRow.Options.UseBackColor = True
        Me.gvLists.Appearance.OddRow.Options.UseFont = True
        Me.gvLists.Appearance.Preview.BackColor = System.Drawing.Color.White
        Me.gvLists.Appearance.Preview.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvLists.Appearance.Preview.Options.UseBackColor = True
        Me.gvLists.Appearance.Preview.Options.UseFont = True
        Me.gvLists.Appearance.Preview.Options.UseForeColor = True
        Me.gvLists.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.gvLists.Appearance.Row.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.gvLists.Appearance.Row.Options.UseBackColor = True
        Me.gvLists.Appearance.Row.Options.UseFont = True
        Me.gvLists.Appearance.Row.Options.UseForeColor = True
        Me.gvLists.Appearance.RowSeparator.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.RowSeparator.Options.UseFont = True
        Me.gvLists.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.gvLists.Appearance.SelectedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.SelectedRow.ForeColor = System.Drawing.Color.Black
        Me.gvLists.Appearance.SelectedRow.Options.UseBackColor = True
        Me.gvLists.Appearance.SelectedRow.Options.UseFont = True
        Me.gvLists.Appearance.SelectedRow.Options.UseForeColor = True
        Me.gvLists.Appearance.VertLine.BackColor = System.Drawing.Color.White
        Me.gvLists.Appearance.VertLine.Options.UseBackColor = True
        Me.gvLists.Appearance.ViewCaption.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.ViewCaption.Options.UseFont = True
        Me.gvLists.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.gvLists.ColumnPanelRowHeight = 25
        Me.gvLists.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvLists.GridControl = Me.gcLists
        Me.gvLists.GroupRowHeight = 23
        Me.gvLists.LevelIndent = 30
        Me.gvLists.Name = "gvLists"
        Me.gvLists.OptionsBehavior.AutoExpandAllGroups = True
        Me.gvLists.OptionsBehavior.Editable = False
        Me.gvLists.OptionsCustomization.AllowColumnMoving = False
        Me.gvLists.OptionsCustomization.AllowColumnResizing = False
        Me.gvLists.OptionsCustomization.AllowFilter = False
        Me.gvLists.OptionsFilter.AllowFilterEditor = False
        Me.gvLists.OptionsLayout.StoreVisualOptions = False
        Me.gvLists.OptionsMenu.EnableColumnMenu = False
        Me.gvLists.OptionsMenu.EnableFooterMenu = False
        Me.gvLists.OptionsMenu.EnableGroupPanelMenu = False
        Me.gvLists.OptionsPrint.AutoWidth = False
        Me.gvLists.OptionsPrint.ExpandAllDetails = True
        Me.gvLists.OptionsPrint.PrintDetails = True
        Me.gvLists.OptionsPrint.PrintPreview = True
        Me.gvLists.OptionsPrint.UsePrintStyles = True
        Me.gvLists.OptionsView.EnableAppearanceEvenRow = True
        Me.gvLists.OptionsView.EnableAppearanceOddRow = True
        Me.gvLists.OptionsView.ShowDetailButtons = False
        Me.gvLists.OptionsView.ShowGroupPanel = False
        Me.gvLists.PaintStyleName = "Flat"
        Me.gvLists.RowHeight = 25
        Me.gvLists.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        '
        'lueDispKey
        '
        Me.lueDispKey.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lueDispKey.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lueDispKey.Appearance.Options.UseFont = True
        Me.lueDispKey.Appearance.Options.UseForeColor = True
        Me.lueDispKey.AutoHeight = False
        Me.lueDispKey.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lueDispKey.Name = "lueDispKey"
        '
        'richkSelect
        '
        Me.richkSelect.AutoHeight = False
        Me.richkSelect.Caption = ""
        Me.richkSelect.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Standard
        Me.richkSelect.Name = "richkSelect"
        Me.richkSelect.ValueChecked = CType(1, Short)
        Me.richkSelect.ValueUnchecked = CType(0, Short)
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.LabelControl6.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl6.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl6.Appearance.Options.UseBackColor = True
        Me.LabelControl6.Appearance.Options.UseBorderColor = True
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Appearance.Options.UseForeColor = True
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl6.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl6.Location = New System.Drawing.Point(12, 56)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(102, 28)
        Me.LabelControl6.TabIndex = 42
        Me.LabelControl6.Text = "  키워드"
        '
        'LabelControl2
        '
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
        Me.LabelControl2.Location = New System.Drawing.Point(12, 90)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(102, 28)
        Me.LabelControl2.TabIndex = 44
        Me.LabelControl2.Text = "  계정과목 지정"
        '
        'LabelControl4
        '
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
        Me.LabelControl4.Location = New System.Drawing.Point(12, 413)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(102, 28)
        Me.LabelControl4.TabIndex = 46
        Me.LabelControl4.Text = "  거래추가 장부"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.LabelControl5.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl5.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl5.Appearance.Options.UseBackColor = True
        Me.LabelControl5.Appearance.Options.UseBorderColor = True
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Appearance.Options.UseForeColor = True
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl5.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl5.Location = New System.Drawing.Point(12, 124)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(102, 28)
        Me.LabelControl5.TabIndex = 47
        Me.LabelControl5.Text = "  찾을 장부 선택"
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
        Me.LabelControl7.Location = New System.Drawing.Point(113, 56)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(277, 28)
        Me.LabelControl7.TabIndex = 48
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
        Me.LabelControl8.Location = New System.Drawing.Point(389, 56)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(233, 28)
        Me.LabelControl8.TabIndex = 49
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl10.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl10.Appearance.Options.UseBackColor = True
        Me.LabelControl10.Appearance.Options.UseBorderColor = True
        Me.LabelControl10.Appearance.Options.UseFont = True
        Me.LabelControl10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl10.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl10.Location = New System.Drawing.Point(113, 90)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(277, 28)
        Me.LabelControl10.TabIndex = 51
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
        Me.LabelControl12.Location = New System.Drawing.Point(113, 413)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(509, 28)
        Me.LabelControl12.TabIndex = 53
        '
        'txtKeyWord
        '
        Me.txtKeyWord.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.txtKeyWord.Location = New System.Drawing.Point(120, 60)
        Me.txtKeyWord.Name = "txtKeyWord"
        Me.txtKeyWord.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtKeyWord.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.txtKeyWord.Properties.Appearance.Options.UseFont = True
        Me.txtKeyWord.Properties.Appearance.Options.UseForeColor = True
        Me.txtKeyWord.Properties.MaxLength = 50
        Me.txtKeyWord.Size = New System.Drawing.Size(263, 20)
        Me.txtKeyWord.TabIndex = 0
        '
        'cmbCondition
        '
        Me.cmbCondition.Location = New System.Drawing.Point(396, 60)
        Me.cmbCondition.Name = "cmbCondition"
        Me.cmbCondition.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.cmbCondition.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.cmbCondition.Properties.Appearance.Options.UseFont = True
        Me.cmbCondition.Properties.Appearance.Options.UseForeColor = True
        SerializableAppearanceObject1.BackColor = System.Drawing.Color.White
        SerializableAppearanceObject1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        SerializableAppearanceObject1.Options.UseBackColor = True
        SerializableAppearanceObject1.Options.UseForeColor = True
        Me.cmbCondition.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", 13, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True)})
        Me.cmbCondition.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmbCondition.Properties.Items.AddRange(New Object() {"포함할 때", "똑같을 때", "시작할 때", "끝날 때"})
        Me.cmbCondition.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbCondition.Size = New System.Drawing.Size(219, 20)
        Me.cmbCondition.TabIndex = 1
        Me.cmbCondition.TabStop = False
        '
        'chkALL
        '
        Me.chkALL.Location = New System.Drawing.Point(547, 133)
        Me.chkALL.Name = "chkALL"
        Me.chkALL.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.chkALL.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.chkALL.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.chkALL.Properties.Appearance.Options.UseBackColor = True
        Me.chkALL.Properties.Appearance.Options.UseFont = True
        Me.chkALL.Properties.Appearance.Options.UseForeColor = True
        Me.chkALL.Properties.Caption = "모두선택"
        Me.chkALL.Size = New System.Drawing.Size(75, 19)
        Me.chkALL.TabIndex = 54
        Me.chkALL.TabStop = False
        '
        'glueItem
        '
        Me.glueItem.Location = New System.Drawing.Point(120, 94)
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
        Me.glueItem.Properties.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.rilueUpper})
        Me.glueItem.Properties.View = Me.glueItemView
        Me.glueItem.Size = New System.Drawing.Size(263, 20)
        Me.glueItem.TabIndex = 6
        '
        'rilueUpper
        '
        Me.rilueUpper.AutoHeight = False
        Me.rilueUpper.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.rilueUpper.Name = "rilueUpper"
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
        'tmrStart
        '
        Me.tmrStart.Interval = 10
        '
        'txtFocus
        '
        Me.txtFocus.Location = New System.Drawing.Point(-274, 425)
        Me.txtFocus.Name = "txtFocus"
        Me.txtFocus.Size = New System.Drawing.Size(40, 21)
        Me.txtFocus.TabIndex = 138
        Me.txtFocus.TabStop = False
        '
        'glueOpponent
        '
        Me.glueOpponent.EditValue = ""
        Me.glueOpponent.Location = New System.Drawing.Point(120, 417)
        Me.glueOpponent.Name = "glueOpponent"
        Me.glueOpponent.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueOpponent.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.glueOpponent.Properties.Appearance.Options.UseFont = True
        Me.glueOpponent.Properties.Appearance.Options.UseForeColor = True
        Me.glueOpponent.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        SerializableAppearanceObject3.BackColor = System.Drawing.Color.White
        SerializableAppearanceObject3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        SerializableAppearanceObject3.Options.UseBackColor = True
        SerializableAppearanceObject3.Options.UseForeColor = True
        Me.glueOpponent.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", 13, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, "", Nothing, Nothing, True)})
        Me.glueOpponent.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.glueOpponent.Properties.NullText = ""
        Me.glueOpponent.Properties.PopupFormMinSize = New System.Drawing.Size(480, 350)
        Me.glueOpponent.Properties.PopupFormSize = New System.Drawing.Size(500, 400)
        Me.glueOpponent.Properties.View = Me.glueOppView
        Me.glueOpponent.Size = New System.Drawing.Size(495, 20)
        Me.glueOpponent.TabIndex = 139
        '
        'glueOppView
        '
        Me.glueOppView.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.glueOppView.Appearance.Empty.Options.UseBackColor = True
        Me.glueOppView.Appearance.EvenRow.BackColor = System.Drawing.Color.White
        Me.glueOppView.Appearance.EvenRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueOppView.Appearance.EvenRow.Options.UseBackColor = True
        Me.glueOppView.Appearance.EvenRow.Options.UseFont = True
        Me.glueOppView.Appearance.FocusedCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.glueOppView.Appearance.FocusedCell.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueOppView.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.glueOppView.Appearance.FocusedCell.Options.UseBackColor = True
        Me.glueOppView.Appearance.FocusedCell.Options.UseFont = True
        Me.glueOppView.Appearance.FocusedCell.Options.UseForeColor = True
        Me.glueOppView.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.glueOppView.Appearance.FocusedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueOppView.Appearance.FocusedRow.ForeColor = System.Drawing.Color.Black
        Me.glueOppView.Appearance.FocusedRow.Options.UseBackColor = True
        Me.glueOppView.Appearance.FocusedRow.Options.UseFont = True
        Me.glueOppView.Appearance.FocusedRow.Options.UseForeColor = True
        Me.glueOppView.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.glueOppView.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.glueOppView.Appearance.FooterPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueOppView.Appearance.FooterPanel.Options.UseBackColor = True
        Me.glueOppView.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.glueOppView.Appearance.FooterPanel.Options.UseFont = True
        Me.glueOppView.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.glueOppView.Appearance.GroupFooter.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueOppView.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.glueOppView.Appearance.GroupFooter.Options.UseBackColor = True
        Me.glueOppView.Appearance.GroupFooter.Options.UseFont = True
        Me.glueOppView.Appearance.GroupFooter.Options.UseForeColor = True
        Me.glueOppView.Appearance.GroupPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueOppView.Appearance.GroupPanel.Options.UseFont = True
        Me.glueOppView.Appearance.GroupRow.BackColor = System.Drawing.Color.White
        Me.glueOppView.Appearance.GroupRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueOppView.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.glueOppView.Appearance.GroupRow.Options.UseBackColor = True
        Me.glueOppView.Appearance.GroupRow.Options.UseFont = True
        Me.glueOppView.Appearance.GroupRow.Options.UseForeColor = True
        Me.glueOppView.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.glueOppView.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.glueOppView.Appearance.HeaderPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueOppView.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.glueOppView.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.glueOppView.Appearance.HeaderPanel.Options.UseFont = True
        Me.glueOppView.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.glueOppView.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.glueOppView.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.glueOppView.Appearance.HideSelectionRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueOppView.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.Black
        Me.glueOppView.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.glueOppView.Appearance.HideSelectionRow.Options.UseFont = True
        Me.glueOppView.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.glueOppView.Appearance.HorzLine.BackColor = System.Drawing.Color.White
        Me.glueOppView.Appearance.HorzLine.Options.UseBackColor = True
        Me.glueOppView.Appearance.OddRow.BackColor = System.Drawing.Color.WhiteSmoke
        Me.glueOppView.Appearance.OddRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueOppView.Appearance.OddRow.Options.UseBackColor = True
        Me.glueOppView.Appearance.OddRow.Options.UseFont = True
        Me.glueOppView.Appearance.Preview.BackColor = System.Drawing.Color.White
        Me.glueOppView.Appearance.Preview.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueOppView.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.glueOppView.Appearance.Preview.Options.UseBackColor = True
        Me.glueOppView.Appearance.Preview.Options.UseFont = True
        Me.glueOppView.Appearance.Preview.Options.UseForeColor = True
        Me.glueOppView.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.glueOppView.Appearance.Row.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueOppView.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.glueOppView.Appearance.Row.Options.UseBackColor = True
        Me.glueOppView.Appearance.Row.Options.UseFont = True
        Me.glueOppView.Appearance.Row.Options.UseForeColor = True
        Me.glueOppView.Appearance.RowSeparator.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueOppView.Appearance.RowSeparator.Options.UseFont = True
        Me.glueOppView.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.glueOppView.Appearance.SelectedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueOppView.Appearance.SelectedRow.ForeColor = System.Drawing.Color.Black
        Me.glueOppView.Appearance.SelectedRow.Options.UseBackColor = True
        Me.glueOppView.Appearance.SelectedRow.Options.UseFont = True
        Me.glueOppView.Appearance.SelectedRow.Options.UseForeColor = True
        Me.glueOppView.Appearance.VertLine.BackColor = System.Drawing.Color.White
        Me.glueOppView.Appearance.VertLine.Options.UseBackColor = True
        Me.glueOppView.Appearance.ViewCaption.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueOppView.Appearance.ViewCaption.Options.UseFont = True
        Me.glueOppView.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.glueOppView.ColumnPanelRowHeight = 25
        Me.glueOppView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.glueOppView.GroupRowHeight = 23
        Me.glueOppView.LevelIndent = 30
        Me.glueOppView.Name = "glueOppView"
        Me.glueOppView.OptionsBehavior.AutoExpandAllGroups = True
        Me.glueOppView.OptionsBehavior.Editable = False
        Me.glueOppView.OptionsCustomization.AllowColumnMoving = False
        Me.glueOppView.OptionsCustomization.AllowColumnResizing = False
        Me.glueOppView.OptionsCustomization.AllowFilter = False
        Me.glueOppView.OptionsFilter.AllowFilterEditor = False
        Me.glueOppView.OptionsLayout.StoreVisualOptions = False
        Me.glueOppView.OptionsMenu.EnableColumnMenu = False
        Me.glueOppView.OptionsMenu.EnableFooterMenu = False
        Me.glueOppView.OptionsMenu.EnableGroupPanelMenu = False
        Me.glueOppView.OptionsPrint.AutoWidth = False
        Me.glueOppView.OptionsPrint.ExpandAllDetails = True
        Me.glueOppView.OptionsPrint.PrintDetails = True
        Me.glueOppView.OptionsPrint.PrintPreview = True
        Me.glueOppView.OptionsPrint.UsePrintStyles = True
        Me.glueOppView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.glueOppView.OptionsView.EnableAppearanceEvenRow = True
        Me.glueOppView.OptionsView.EnableAppearanceOddRow = True
        Me.glueOppView.OptionsView.ShowDetailButtons = False
        Me.glueOppView.OptionsView.ShowGroupPanel = False
        Me.glueOppView.PaintStyleName = "Flat"
        Me.glueOppView.RowHeight = 25
        Me.glueOppView.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        '
        'pnTitle
        '
        Me.pnTitle.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnTitle.Location = New System.Drawing.Point(0, 0)
        Me.pnTitle.Name = "pnTitle"
        Me.pnTitle.Size = New System.Drawing.Size(148, 50)
        Me.pnTitle.TabIndex = 158
        Me.pnTitle.Tag = "pop_title_auto_sort.png"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.Panel2.Location = New System.Drawing.Point(147, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(652, 50)
        Me.Panel2.TabIndex = 159
        '
        'btSave
        '
        Me.btSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btSave.Location = New System.Drawing.Point(496, 447)
        Me.btSave.Name = "btSave"
        Me.btSave.Size = New System.Drawing.Size(60, 24)
        Me.btSave.TabIndex = 180
        Me.btSave.TabStop = False
        Me.btSave.Tag = "bt_save_pop"
        '
        'btClose
        '
        Me.btClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btClose.Location = New System.Drawing.Point(562, 447)
        Me.btClose.Name = "btClose"
        Me.btClose.Size = New System.Drawing.Size(60, 24)
        Me.btClose.TabIndex = 181
        Me.btClose.TabStop = False
        Me.btClose.Tag = "bt_close_pop"
        '
        'dlgAutoInput
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(634, 483)
        Me.Controls.Add(Me.btSave)
        Me.Controls.Add(Me.btClose)
        Me.Controls.Add(Me.pnTitle)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.glueOpponent)
        Me.Controls.Add(Me.txtFocus)
        Me.Controls.Add(Me.glueItem)
        Me.Controls.Add(Me.chkALL)
        Me.Controls.Add(Me.cmbCondition)
        Me.Controls.Add(Me.txtKeyWord)
        Me.Controls.Add(Me.LabelControl12)
        Me.Controls.Add(Me.LabelControl10)
        Me.Controls.Add(Me.LabelControl8)
        Me.Controls.Add(Me.LabelControl7)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.LabelControl6)
        Me.Controls.Add(Me.gcLists)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgAutoInput"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "자동분류"
        CType(Me.gcLists, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvLists, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lueDispKey, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.richkSelect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKeyWord.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCondition.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkALL.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.glueItem.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rilueUpper, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.glueItemView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFocus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.glueOpponent.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.glueOppView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btClose, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gcLists As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvLists As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtKeyWord As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cmbCondition As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents chkALL As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents glueItem As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents glueItemView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents rilueUpper As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents lueDispKey As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents richkSelect As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents tmrStart As System.Windows.Forms.Timer
    Friend WithEvents txtFocus As DevExpress.XtraEditors.TextEdit
    Friend WithEvents glueOpponent As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents glueOppView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents pnTitle As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btSave As System.Windows.Forms.PictureBox
    Friend WithEvents btClose As System.Windows.Forms.PictureBox
End Class
