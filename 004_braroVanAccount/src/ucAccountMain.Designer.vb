<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucAccountMain
    Inherits System.Windows.Forms.UserControl

    'UserControl은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucAccountMain))
        Me.pnBottom = New DevExpress.XtraEditors.PanelControl
        Me.lblProfit = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.lblDebt = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.lblAsset = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.gcLists = New DevExpress.XtraGrid.GridControl
        Me.gvLists = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.ripopeRType = New DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
        Me.popccRefreshType = New DevExpress.XtraEditors.PopupContainerControl
        Me.btRTypeOK = New System.Windows.Forms.PictureBox
        Me.rgRefreshType = New DevExpress.XtraEditors.RadioGroup
        Me.ripopcRDate = New DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
        Me.popccRefreshTerm = New DevExpress.XtraEditors.PopupContainerControl
        Me.btTermOK = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.rdate2 = New DevExpress.XtraEditors.DateEdit
        Me.rdate1 = New DevExpress.XtraEditors.DateEdit
        Me.rgRefreshTerm = New DevExpress.XtraEditors.RadioGroup
        Me.lueDispKey = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.riimgcmbRefresh = New DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox
        Me.imglstRefresh = New System.Windows.Forms.ImageList(Me.components)
        Me.riMoney = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.tmrStart = New System.Windows.Forms.Timer(Me.components)
        Me.btDel = New System.Windows.Forms.PictureBox
        Me.btEdit = New System.Windows.Forms.PictureBox
        Me.btAdd = New System.Windows.Forms.PictureBox
        Me.btRefreshAll = New System.Windows.Forms.PictureBox
        CType(Me.pnBottom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnBottom.SuspendLayout()
        CType(Me.gcLists, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvLists, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ripopeRType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popccRefreshType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popccRefreshType.SuspendLayout()
        CType(Me.btRTypeOK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgRefreshType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ripopcRDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popccRefreshTerm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popccRefreshTerm.SuspendLayout()
        CType(Me.btTermOK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdate2.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdate2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdate1.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdate1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgRefreshTerm.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lueDispKey, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.riimgcmbRefresh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.riMoney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btDel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btRefreshAll, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnBottom
        '
        Me.pnBottom.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnBottom.Appearance.BackColor = System.Drawing.Color.White
        Me.pnBottom.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.pnBottom.Appearance.Options.UseBackColor = True
        Me.pnBottom.Appearance.Options.UseBorderColor = True
        Me.pnBottom.Controls.Add(Me.lblProfit)
        Me.pnBottom.Controls.Add(Me.LabelControl5)
        Me.pnBottom.Controls.Add(Me.lblDebt)
        Me.pnBottom.Controls.Add(Me.LabelControl3)
        Me.pnBottom.Controls.Add(Me.lblAsset)
        Me.pnBottom.Controls.Add(Me.LabelControl1)
        Me.pnBottom.Location = New System.Drawing.Point(0, 529)
        Me.pnBottom.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.pnBottom.LookAndFeel.UseDefaultLookAndFeel = False
        Me.pnBottom.Name = "pnBottom"
        Me.pnBottom.Size = New System.Drawing.Size(796, 30)
        Me.pnBottom.TabIndex = 5
        Me.pnBottom.Visible = False
        '
        'lblProfit
        '
        Me.lblProfit.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblProfit.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblProfit.Appearance.ForeColor = System.Drawing.Color.Blue
        Me.lblProfit.Appearance.Options.UseFont = True
        Me.lblProfit.Appearance.Options.UseForeColor = True
        Me.lblProfit.Location = New System.Drawing.Point(672, 8)
        Me.lblProfit.Name = "lblProfit"
        Me.lblProfit.Size = New System.Drawing.Size(6, 12)
        Me.lblProfit.TabIndex = 5
        Me.lblProfit.Text = "0"
        '
        'LabelControl5
        '
        Me.LabelControl5.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl5.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Appearance.Options.UseForeColor = True
        Me.LabelControl5.Location = New System.Drawing.Point(649, 8)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(44, 12)
        Me.LabelControl5.TabIndex = 4
        Me.LabelControl5.Text = "순자산 :"
        '
        'lblDebt
        '
        Me.lblDebt.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblDebt.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblDebt.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblDebt.Appearance.Options.UseFont = True
        Me.lblDebt.Appearance.Options.UseForeColor = True
        Me.lblDebt.Location = New System.Drawing.Point(535, 8)
        Me.lblDebt.Name = "lblDebt"
        Me.lblDebt.Size = New System.Drawing.Size(6, 12)
        Me.lblDebt.TabIndex = 3
        Me.lblDebt.Text = "0"
        '
        'LabelControl3
        '
        Me.LabelControl3.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl3.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Appearance.Options.UseForeColor = True
        Me.LabelControl3.Location = New System.Drawing.Point(524, 8)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(32, 12)
        Me.LabelControl3.TabIndex = 2
        Me.LabelControl3.Text = "부채 :"
        '
        'lblAsset
        '
        Me.lblAsset.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblAsset.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblAsset.Appearance.ForeColor = System.Drawing.Color.Blue
        Me.lblAsset.Appearance.Options.UseFont = True
        Me.lblAsset.Appearance.Options.UseForeColor = True
        Me.lblAsset.Location = New System.Drawing.Point(415, 8)
        Me.lblAsset.Name = "lblAsset"
        Me.lblAsset.Size = New System.Drawing.Size(6, 12)
        Me.lblAsset.TabIndex = 1
        Me.lblAsset.Text = "0"
        '
        'LabelControl1
        '
        Me.LabelControl1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Appearance.Options.UseForeColor = True
        Me.LabelControl1.Location = New System.Drawing.Point(402, 8)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(32, 12)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "자산 :"
        '
        'gcLists
        '
        Me.gcLists.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gcLists.Location = New System.Drawing.Point(0, 30)
        Me.gcLists.MainView = Me.gvLists
        Me.gcLists.Name = "gcLists"
        Me.gcLists.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.ripopeRType, Me.ripopcRDate, Me.lueDispKey, Me.riimgcmbRefresh, Me.riMoney})
        Me.gcLists.Size = New System.Drawing.Size(796, 526)
        Me.gcLists.TabIndex = 16
        Me.gcLists.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvLists})
        '
        'gvLists
        '
        Me.gvLists.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.gvLists.Appearance.Empty.Options.UseBackColor = True
        Me.gvLists.Appearance.EvenRow.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gvLists.Appearance.EvenRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.EvenRow.Options.UseBackColor = True
        Me.gvLists.Appearance.EvenRow.Options.UseFont = True
        Me.gvLists.Appearance.FocusedCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.gvLists.Appearance.FocusedCell.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.FocusedCell.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvLists.Appearance.FocusedCell.Options.UseBackColor = True
        Me.gvLists.Appearance.FocusedCell.Options.UseFont = True
        Me.gvLists.Appearance.FocusedCell.Options.UseForeColor = True
        Me.gvLists.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.gvLists.Appearance.FocusedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.FocusedRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvLists.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gvLists.Appearance.FocusedRow.Options.UseFont = True
        Me.gvLists.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gvLists.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.gvLists.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.gvLists.Appearance.FooterPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.FooterPanel.Options.UseBackColor = True
        Me.gvLists.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.gvLists.Appearance.FooterPanel.Options.UseFont = True
        Me.gvLists.Appearance.GroupFooter.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gvLists.Appearance.GroupFooter.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.GroupFooter.Options.UseBackColor = True
        Me.gvLists.Appearance.GroupFooter.Options.UseFont = True
        Me.gvLists.Appearance.GroupPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.GroupPanel.Options.UseFont = True
        Me.gvLists.Appearance.GroupRow.BackColor = System.Drawing.Color.White
        Me.gvLists.Appearance.GroupRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.GroupRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvLists.Appearance.GroupRow.Options.UseBackColor = True
        Me.gvLists.Appearance.GroupRow.Options.UseFont = True
        Me.gvLists.Appearance.GroupRow.Options.UseForeColor = True
        Me.gvLists.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.gvLists.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.gvLists.Appearance.HeaderPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvLists.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.gvLists.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.gvLists.Appearance.HeaderPanel.Options.UseFont = True
        Me.gvLists.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.gvLists.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.gvLists.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gvLists.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.gvLists.Appearance.HideSelectionRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvLists.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.gvLists.Appearance.HideSelectionRow.Options.UseFont = True
        Me.gvLists.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.gvLists.Appearance.HorzLine.BackColor = System.Drawing.Color.White
        Me.gvLists.Appearance.HorzLine.Options.UseBackColor = True
        Me.gvLists.Appearance.OddRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.gvLists.Appearance.OddRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.OddRow.Options.UseBackColor = True
        Me.gvLists.Appearance.OddRow.Options.UseFont = True
        Me.gvLists.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.gvLists.Appearance.Preview.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvLists.Appearance.Preview.Options.UseBackColor = True
        Me.gvLists.Appearance.Preview.Options.UseFont = True
        Me.gvLists.Appearance.Preview.Options.UseForeColor = True
        Me.gvLists.Appearance.Row.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.gvLists.Appearance.Row.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.Row.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvLists.Appearance.Row.Options.UseBackColor = True
        Me.gvLists.Appearance.Row.Options.UseFont = True
        Me.gvLists.Appearance.Row.Options.UseForeColor = True
        Me.gvLists.Appearance.RowSeparator.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.RowSeparator.Options.UseFont = True
        Me.gvLists.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.gvLists.Appearance.SelectedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.SelectedRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvLists.Appearance.SelectedRow.Options.UseBackColor = True
        Me.gvLists.Appearance.SelectedRow.Options.UseFont = True
        Me.gvLists.Appearance.SelectedRow.Options.UseForeColor = True
        Me.gvLists.Appearance.VertLine.BackColor = System.Drawing.Color.White
        Me.gvLists.Appearance.VertLine.Options.UseBackColor = True
        Me.gvLists.Appearance.ViewCaption.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.ViewCaption.Options.UseFont = True
        Me.gvLists.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.gvLists.ColumnPanelRowHeight = 25
        Me.gvLists.FooterPanelHeight = 27
        Me.gvLists.GridControl = Me.gcLists
        Me.gvLists.GroupRowHeight = 25
        Me.gvLists.LevelIndent = 25
        Me.gvLists.Name = "gvLists"
        Me.gvLists.OptionsBehavior.AutoExpandAllGroups = True
        Me.gvLists.OptionsBehavior.CopyToClipboardWithColumnHeaders = False
        Me.gvLists.OptionsCustomization.AllowColumnMoving = False
        Me.gvLists.OptionsCustomization.AllowFilter = False
        Me.gvLists.OptionsCustomization.AllowQuickHideColumns = False
        Me.gvLists.OptionsCustomization.AllowSort = False
        Me.gvLists.OptionsFilter.AllowFilterEditor = False
        Me.gvLists.OptionsLayout.StoreVisualOptions = False
        Me.gvLists.OptionsMenu.EnableColumnMenu = False
        Me.gvLists.OptionsMenu.EnableFooterMenu = False
        Me.gvLists.OptionsMenu.EnableGroupPanelMenu = False
        Me.gvLists.OptionsNavigation.AutoMoveRowFocus = False
        Me.gvLists.OptionsPrint.AutoWidth = False
        Me.gvLists.OptionsPrint.ExpandAllDetails = True
        Me.gvLists.OptionsPrint.PrintDetails = True
        Me.gvLists.OptionsPrint.PrintFilterInfo = True
        Me.gvLists.OptionsPrint.PrintPreview = True
        Me.gvLists.OptionsPrint.UsePrintStyles = True
        Me.gvLists.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
        Me.gvLists.OptionsView.EnableAppearanceEvenRow = True
        Me.gvLists.OptionsView.EnableAppearanceOddRow = True
        Me.gvLists.OptionsView.ShowDetailButtons = False
        Me.gvLists.OptionsView.ShowGroupedColumns = True
        Me.gvLists.OptionsView.ShowGroupPanel = False
        Me.gvLists.PaintStyleName = "Flat"
        Me.gvLists.RowHeight = 23
        Me.gvLists.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        '
        'ripopeRType
        '
        Me.ripopeRType.AutoHeight = False
        Me.ripopeRType.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        SerializableAppearanceObject1.BackColor = System.Drawing.Color.Transparent
        SerializableAppearanceObject1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        SerializableAppearanceObject1.Options.UseBackColor = True
        SerializableAppearanceObject1.Options.UseForeColor = True
        Me.ripopeRType.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", 10, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True)})
        Me.ripopeRType.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.ripopeRType.Name = "ripopeRType"
        Me.ripopeRType.PopupControl = Me.popccRefreshType
        Me.ripopeRType.ShowPopupCloseButton = False
        '
        'popccRefreshType
        '
        Me.popccRefreshType.Controls.Add(Me.btRTypeOK)
        Me.popccRefreshType.Controls.Add(Me.rgRefreshType)
        Me.popccRefreshType.Location = New System.Drawing.Point(42, 161)
        Me.popccRefreshType.Name = "popccRefreshType"
        Me.popccRefreshType.Size = New System.Drawing.Size(146, 124)
        Me.popccRefreshType.TabIndex = 17
        '
        'btRTypeOK
        '
        Me.btRTypeOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btRTypeOK.Location = New System.Drawing.Point(77, 89)
        Me.btRTypeOK.Name = "btRTypeOK"
        Me.btRTypeOK.Size = New System.Drawing.Size(60, 24)
        Me.btRTypeOK.TabIndex = 31
        Me.btRTypeOK.TabStop = False
        Me.btRTypeOK.Tag = "bt_confrim_pop"
        '
        'rgRefreshType
        '
        Me.rgRefreshType.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rgRefreshType.EditValue = ""
        Me.rgRefreshType.Location = New System.Drawing.Point(3, 3)
        Me.rgRefreshType.Name = "rgRefreshType"
        Me.rgRefreshType.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.rgRefreshType.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.rgRefreshType.Properties.Appearance.Options.UseFont = True
        Me.rgRefreshType.Properties.Appearance.Options.UseForeColor = True
        Me.rgRefreshType.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(1, Short), "인증서"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(2, Short), "아이디"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(3, Short), "빠른조회"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(0, Short), "OFF")})
        Me.rgRefreshType.Size = New System.Drawing.Size(141, 118)
        Me.rgRefreshType.TabIndex = 0
        '
        'ripopcRDate
        '
        Me.ripopcRDate.AutoHeight = False
        Me.ripopcRDate.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        SerializableAppearanceObject2.BackColor = System.Drawing.Color.Transparent
        SerializableAppearanceObject2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        SerializableAppearanceObject2.Options.UseBackColor = True
        SerializableAppearanceObject2.Options.UseForeColor = True
        Me.ripopcRDate.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", 10, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.ripopcRDate.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.ripopcRDate.Name = "ripopcRDate"
        Me.ripopcRDate.PopupControl = Me.popccRefreshTerm
        Me.ripopcRDate.ShowPopupCloseButton = False
        '
        'popccRefreshTerm
        '
        Me.popccRefreshTerm.Appearance.BackColor = System.Drawing.Color.White
        Me.popccRefreshTerm.Appearance.Options.UseBackColor = True
        Me.popccRefreshTerm.Controls.Add(Me.btTermOK)
        Me.popccRefreshTerm.Controls.Add(Me.Label1)
        Me.popccRefreshTerm.Controls.Add(Me.rdate2)
        Me.popccRefreshTerm.Controls.Add(Me.rdate1)
        Me.popccRefreshTerm.Controls.Add(Me.rgRefreshTerm)
        Me.popccRefreshTerm.Location = New System.Drawing.Point(233, 131)
        Me.popccRefreshTerm.Name = "popccRefreshTerm"
        Me.popccRefreshTerm.Size = New System.Drawing.Size(253, 253)
        Me.popccRefreshTerm.TabIndex = 18
        '
        'btTermOK
        '
        Me.btTermOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btTermOK.Location = New System.Drawing.Point(176, 220)
        Me.btTermOK.Name = "btTermOK"
        Me.btTermOK.Size = New System.Drawing.Size(60, 24)
        Me.btTermOK.TabIndex = 32
        Me.btTermOK.TabStop = False
        Me.btTermOK.Tag = "bt_confrim_pop"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(123, 195)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(14, 12)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "~"
        '
        'rdate2
        '
        Me.rdate2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rdate2.EditValue = Nothing
        Me.rdate2.Location = New System.Drawing.Point(141, 190)
        Me.rdate2.Name = "rdate2"
        Me.rdate2.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.rdate2.Properties.Appearance.Options.UseFont = True
        Me.rdate2.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.rdate2.Properties.AppearanceDisabled.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.rdate2.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.FromArgb(CType(CType(92, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(92, Byte), Integer))
        Me.rdate2.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.rdate2.Properties.AppearanceDisabled.Options.UseFont = True
        Me.rdate2.Properties.AppearanceDisabled.Options.UseForeColor = True
        SerializableAppearanceObject3.BackColor = System.Drawing.Color.White
        SerializableAppearanceObject3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        SerializableAppearanceObject3.Options.UseBackColor = True
        SerializableAppearanceObject3.Options.UseForeColor = True
        Me.rdate2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", 15, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, "", Nothing, Nothing, True)})
        Me.rdate2.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.rdate2.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.rdate2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.rdate2.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.rdate2.Size = New System.Drawing.Size(95, 21)
        Me.rdate2.TabIndex = 4
        '
        'rdate1
        '
        Me.rdate1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rdate1.EditValue = Nothing
        Me.rdate1.Location = New System.Drawing.Point(26, 190)
        Me.rdate1.Name = "rdate1"
        Me.rdate1.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.rdate1.Properties.Appearance.Options.UseFont = True
        Me.rdate1.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.rdate1.Properties.AppearanceDisabled.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.rdate1.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.FromArgb(CType(CType(92, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(92, Byte), Integer))
        Me.rdate1.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.rdate1.Properties.AppearanceDisabled.Options.UseFont = True
        Me.rdate1.Properties.AppearanceDisabled.Options.UseForeColor = True
        SerializableAppearanceObject4.BackColor = System.Drawing.Color.White
        SerializableAppearanceObject4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        SerializableAppearanceObject4.Options.UseBackColor = True
        SerializableAppearanceObject4.Options.UseForeColor = True
        Me.rdate1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", 15, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject4, "", Nothing, Nothing, True)})
        Me.rdate1.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.rdate1.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.rdate1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.rdate1.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.rdate1.Size = New System.Drawing.Size(95, 21)
        Me.rdate1.TabIndex = 3
        '
        'rgRefreshTerm
        '
        Me.rgRefreshTerm.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rgRefreshTerm.EditValue = CType(14, Short)
        Me.rgRefreshTerm.Location = New System.Drawing.Point(3, 3)
        Me.rgRefreshTerm.Name = "rgRefreshTerm"
        Me.rgRefreshTerm.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.rgRefreshTerm.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.rgRefreshTerm.Properties.Appearance.Options.UseFont = True
        Me.rgRefreshTerm.Properties.Appearance.Options.UseForeColor = True
        Me.rgRefreshTerm.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rgRefreshTerm.Properties.Columns = 1
        Me.rgRefreshTerm.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(0, Short), "자동기간"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(1, Short), "1개월"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(2, Short), "3개월"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(3, Short), "6개월"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(4, Short), "올해"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(5, Short), "작년"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(6, Short), "임의기간")})
        Me.rgRefreshTerm.Size = New System.Drawing.Size(238, 192)
        Me.rgRefreshTerm.TabIndex = 0
        '
        'lueDispKey
        '
        Me.lueDispKey.AutoHeight = False
        Me.lueDispKey.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lueDispKey.Name = "lueDispKey"
        '
        'riimgcmbRefresh
        '
        Me.riimgcmbRefresh.AutoHeight = False
        Me.riimgcmbRefresh.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.riimgcmbRefresh.GlyphAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.riimgcmbRefresh.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 0, -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 1, 1)})
        Me.riimgcmbRefresh.LargeImages = Me.imglstRefresh
        Me.riimgcmbRefresh.Name = "riimgcmbRefresh"
        Me.riimgcmbRefresh.SmallImages = Me.imglstRefresh
        '
        'imglstRefresh
        '
        Me.imglstRefresh.ImageStream = CType(resources.GetObject("imglstRefresh.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imglstRefresh.TransparentColor = System.Drawing.Color.Transparent
        Me.imglstRefresh.Images.SetKeyName(0, "없음.bmp")
        Me.imglstRefresh.Images.SetKeyName(1, "icon_quiry.png")
        '
        'riMoney
        '
        Me.riMoney.Appearance.Options.UseTextOptions = True
        Me.riMoney.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.riMoney.AutoHeight = False
        Me.riMoney.Mask.EditMask = "n0"
        Me.riMoney.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.riMoney.Mask.UseMaskAsDisplayFormat = True
        Me.riMoney.Name = "riMoney"
        '
        'tmrStart
        '
        Me.tmrStart.Interval = 10
        '
        'btDel
        '
        Me.btDel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btDel.Location = New System.Drawing.Point(132, 0)
        Me.btDel.Name = "btDel"
        Me.btDel.Size = New System.Drawing.Size(60, 24)
        Me.btDel.TabIndex = 29
        Me.btDel.TabStop = False
        Me.btDel.Tag = "bt_del"
        '
        'btEdit
        '
        Me.btEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btEdit.Location = New System.Drawing.Point(66, 0)
        Me.btEdit.Name = "btEdit"
        Me.btEdit.Size = New System.Drawing.Size(60, 24)
        Me.btEdit.TabIndex = 28
        Me.btEdit.TabStop = False
        Me.btEdit.Tag = "bt_modify"
        '
        'btAdd
        '
        Me.btAdd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btAdd.Location = New System.Drawing.Point(0, 0)
        Me.btAdd.Name = "btAdd"
        Me.btAdd.Size = New System.Drawing.Size(60, 24)
        Me.btAdd.TabIndex = 27
        Me.btAdd.TabStop = False
        Me.btAdd.Tag = "bt_insert"
        '
        'btRefreshAll
        '
        Me.btRefreshAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btRefreshAll.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btRefreshAll.Location = New System.Drawing.Point(716, 0)
        Me.btRefreshAll.Name = "btRefreshAll"
        Me.btRefreshAll.Size = New System.Drawing.Size(80, 24)
        Me.btRefreshAll.TabIndex = 30
        Me.btRefreshAll.TabStop = False
        Me.btRefreshAll.Tag = "bt_search"
        '
        'ucAccountMain
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.btRefreshAll)
        Me.Controls.Add(Me.btDel)
        Me.Controls.Add(Me.btEdit)
        Me.Controls.Add(Me.btAdd)
        Me.Controls.Add(Me.popccRefreshTerm)
        Me.Controls.Add(Me.popccRefreshType)
        Me.Controls.Add(Me.gcLists)
        Me.Controls.Add(Me.pnBottom)
        Me.Name = "ucAccountMain"
        Me.Size = New System.Drawing.Size(796, 559)
        CType(Me.pnBottom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnBottom.ResumeLayout(False)
        Me.pnBottom.PerformLayout()
        CType(Me.gcLists, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvLists, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ripopeRType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popccRefreshType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popccRefreshType.ResumeLayout(False)
        CType(Me.btRTypeOK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgRefreshType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ripopcRDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popccRefreshTerm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popccRefreshTerm.ResumeLayout(False)
        Me.popccRefreshTerm.PerformLayout()
        CType(Me.btTermOK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdate2.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdate2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdate1.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdate1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgRefreshTerm.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lueDispKey, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.riimgcmbRefresh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.riMoney, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btDel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btAdd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btRefreshAll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnBottom As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lblProfit As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDebt As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblAsset As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ripopeRType As DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
    Friend WithEvents ripopcRDate As DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
    Friend WithEvents lueDispKey As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents riimgcmbRefresh As DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox
    Friend WithEvents imglstRefresh As System.Windows.Forms.ImageList
    Friend WithEvents tmrStart As System.Windows.Forms.Timer
    Friend WithEvents popccRefreshType As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents rgRefreshType As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents popccRefreshTerm As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents rgRefreshTerm As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents riMoney As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Public WithEvents gcLists As DevExpress.XtraGrid.GridControl
    Public WithEvents gvLists As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rdate2 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents rdate1 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents btDel As System.Windows.Forms.PictureBox
    Friend WithEvents btEdit As System.Windows.Forms.PictureBox
    Friend WithEvents btAdd As System.Windows.Forms.PictureBox
    Friend WithEvents btRefreshAll As System.Windows.Forms.PictureBox
    Friend WithEvents btRTypeOK As System.Windows.Forms.PictureBox
    Friend WithEvents btTermOK As System.Windows.Forms.PictureBox

End Class
