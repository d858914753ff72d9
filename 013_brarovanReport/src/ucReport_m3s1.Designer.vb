<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucReport_m3s1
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
        Me.components = New System.ComponentModel.Container()
        Me.gcSale = New DevExpress.XtraGrid.GridControl()
        Me.gvSale = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.UcDateSelect = New brarovanReport.ucTermSelect()
        Me.gcSaleType = New DevExpress.XtraGrid.GridControl()
        Me.gvSaleType = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.gcCashRate = New DevExpress.XtraGrid.GridControl()
        Me.gvCashRate = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.tmrStart = New System.Windows.Forms.Timer(Me.components)
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.gcEtc = New DevExpress.XtraGrid.GridControl()
        Me.gvEtc = New DevExpress.XtraGrid.Views.Grid.GridView()
        CType(Me.gcSale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvSale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcSaleType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvSaleType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcCashRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvCashRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcEtc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvEtc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gcSale
        '
        Me.gcSale.Location = New System.Drawing.Point(0, 30)
        Me.gcSale.MainView = Me.gvSale
        Me.gcSale.Name = "gcSale"
        Me.gcSale.Size = New System.Drawing.Size(606, 235)
        Me.gcSale.TabIndex = 0
        Me.gcSale.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvSale})
        '
        'gvSale
        '
        Me.gvSale.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.gvSale.Appearance.Empty.Options.UseBackColor = True
        Me.gvSale.Appearance.EvenRow.BackColor = System.Drawing.Color.White
        Me.gvSale.Appearance.EvenRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvSale.Appearance.EvenRow.Options.UseBackColor = True
        Me.gvSale.Appearance.EvenRow.Options.UseFont = True
        Me.gvSale.Appearance.FocusedCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.gvSale.Appearance.FocusedCell.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvSale.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.gvSale.Appearance.FocusedCell.Options.UseBackColor = True
        Me.gvSale.Appearance.FocusedCell.Options.UseFont = True
        Me.gvSale.Appearance.FocusedCell.Options.UseForeColor = True
        Me.gvSale.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.gvSale.Appearance.FocusedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvSale.Appearance.FocusedRow.ForeColor = System.Drawing.Color.Black
        Me.gvSale.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gvSale.Appearance.FocusedRow.Options.UseFont = True
        Me.gvSale.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gvSale.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.gvSale.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.gvSale.Appearance.FooterPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvSale.Appearance.FooterPanel.Options.UseBackColor = True
        Me.gvSale.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.gvSale.Appearance.FooterPanel.Options.UseFont = True
        Me.gvSale.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.gvSale.Appearance.GroupFooter.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvSale.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.gvSale.Appearance.GroupFooter.Options.UseBackColor = True
        Me.gvSale.Appearance.GroupFooter.Options.UseFont = True
        Me.gvSale.Appearance.GroupFooter.Options.UseForeColor = True
        Me.gvSale.Appearance.GroupPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvSale.Appearance.GroupPanel.Options.UseFont = True
        Me.gvSale.Appearance.GroupRow.BackColor = System.Drawing.Color.White
        Me.gvSale.Appearance.GroupRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvSale.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.gvSale.Appearance.GroupRow.Options.UseBackColor = True
        Me.gvSale.Appearance.GroupRow.Options.UseFont = True
        Me.gvSale.Appearance.GroupRow.Options.UseForeColor = True
        Me.gvSale.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.gvSale.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.gvSale.Appearance.HeaderPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvSale.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.gvSale.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.gvSale.Appearance.HeaderPanel.Options.UseFont = True
        Me.gvSale.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.gvSale.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gvSale.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.gvSale.Appearance.HideSelectionRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvSale.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.Black
        Me.gvSale.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.gvSale.Appearance.HideSelectionRow.Options.UseFont = True
        Me.gvSale.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.gvSale.Appearance.HorzLine.BackColor = System.Drawing.Color.White
        Me.gvSale.Appearance.HorzLine.Options.UseBackColor = True
        Me.gvSale.Appearance.OddRow.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gvSale.Appearance.OddRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvSale.Appearance.OddRow.Options.UseBackColor = True
        Me.gvSale.Appearance.OddRow.Options.UseFont = True
        Me.gvSale.Appearance.Preview.BackColor = System.Drawing.Color.White
        Me.gvSale.Appearance.Preview.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvSale.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvSale.Appearance.Preview.Options.UseBackColor = True
        Me.gvSale.Appearance.Preview.Options.UseFont = True
        Me.gvSale.Appearance.Preview.Options.UseForeColor = True
        Me.gvSale.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.gvSale.Appearance.Row.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvSale.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.gvSale.Appearance.Row.Options.UseBackColor = True
        Me.gvSale.Appearance.Row.Options.UseFont = True
        Me.gvSale.Appearance.Row.Options.UseForeColor = True
        Me.gvSale.Appearance.RowSeparator.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvSale.Appearance.RowSeparator.Options.UseFont = True
        Me.gvSale.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.gvSale.Appearance.SelectedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvSale.Appearance.SelectedRow.ForeColor = System.Drawing.Color.Black
        Me.gvSale.Appearance.SelectedRow.Options.UseBackColor = True
        Me.gvSale.Appearance.SelectedRow.Options.UseFont = True
        Me.gvSale.Appearance.SelectedRow.Options.UseForeColor = True
        Me.gvSale.Appearance.VertLine.BackColor = System.Drawing.Color.White
        Me.gvSale.Appearance.VertLine.Options.UseBackColor = True
        Me.gvSale.Appearance.ViewCaption.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvSale.Appearance.ViewCaption.Options.UseFont = True
        Me.gvSale.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.gvSale.ColumnPanelRowHeight = 25
        Me.gvSale.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvSale.GridControl = Me.gcSale
        Me.gvSale.GroupRowHeight = 23
        Me.gvSale.LevelIndent = 30
        Me.gvSale.Name = "gvSale"
        Me.gvSale.OptionsBehavior.AutoExpandAllGroups = True
        Me.gvSale.OptionsBehavior.Editable = False
        Me.gvSale.OptionsCustomization.AllowColumnMoving = False
        Me.gvSale.OptionsCustomization.AllowColumnResizing = False
        Me.gvSale.OptionsCustomization.AllowFilter = False
        Me.gvSale.OptionsFilter.AllowFilterEditor = False
        Me.gvSale.OptionsLayout.StoreVisualOptions = False
        Me.gvSale.OptionsMenu.EnableColumnMenu = False
        Me.gvSale.OptionsMenu.EnableFooterMenu = False
        Me.gvSale.OptionsMenu.EnableGroupPanelMenu = False
        Me.gvSale.OptionsPrint.AutoWidth = False
        Me.gvSale.OptionsPrint.ExpandAllDetails = True
        Me.gvSale.OptionsPrint.PrintDetails = True
        Me.gvSale.OptionsPrint.PrintPreview = True
        Me.gvSale.OptionsPrint.UsePrintStyles = True
        Me.gvSale.OptionsView.EnableAppearanceEvenRow = True
        Me.gvSale.OptionsView.EnableAppearanceOddRow = True
        Me.gvSale.OptionsView.ShowDetailButtons = False
        Me.gvSale.OptionsView.ShowGroupPanel = False
        Me.gvSale.PaintStyleName = "Flat"
        Me.gvSale.RowHeight = 25
        Me.gvSale.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        '
        'UcDateSelect
        '
        Me.UcDateSelect.Location = New System.Drawing.Point(0, 0)
        Me.UcDateSelect.Name = "UcDateSelect"
        Me.UcDateSelect.Size = New System.Drawing.Size(351, 24)
        Me.UcDateSelect.TabIndex = 1
        Me.UcDateSelect.ucTermIndex = -1
        '
        'gcSaleType
        '
        Me.gcSaleType.Location = New System.Drawing.Point(616, 30)
        Me.gcSaleType.MainView = Me.gvSaleType
        Me.gcSaleType.Name = "gcSaleType"
        Me.gcSaleType.Size = New System.Drawing.Size(360, 79)
        Me.gcSaleType.TabIndex = 2
        Me.gcSaleType.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvSaleType})
        '
        'gvSaleType
        '
        Me.gvSaleType.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.gvSaleType.Appearance.Empty.Options.UseBackColor = True
        Me.gvSaleType.Appearance.EvenRow.BackColor = System.Drawing.Color.White
        Me.gvSaleType.Appearance.EvenRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvSaleType.Appearance.EvenRow.Options.UseBackColor = True
        Me.gvSaleType.Appearance.EvenRow.Options.UseFont = True
        Me.gvSaleType.Appearance.FocusedCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.gvSaleType.Appearance.FocusedCell.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvSaleType.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.gvSaleType.Appearance.FocusedCell.Options.UseBackColor = True
        Me.gvSaleType.Appearance.FocusedCell.Options.UseFont = True
        Me.gvSaleType.Appearance.FocusedCell.Options.UseForeColor = True
        Me.gvSaleType.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.gvSaleType.Appearance.FocusedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvSaleType.Appearance.FocusedRow.ForeColor = System.Drawing.Color.Black
        Me.gvSaleType.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gvSaleType.Appearance.FocusedRow.Options.UseFont = True
        Me.gvSaleType.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gvSaleType.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.gvSaleType.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.gvSaleType.Appearance.FooterPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvSaleType.Appearance.FooterPanel.Options.UseBackColor = True
        Me.gvSaleType.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.gvSaleType.Appearance.FooterPanel.Options.UseFont = True
        Me.gvSaleType.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.gvSaleType.Appearance.GroupFooter.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvSaleType.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.gvSaleType.Appearance.GroupFooter.Options.UseBackColor = True
        Me.gvSaleType.Appearance.GroupFooter.Options.UseFont = True
        Me.gvSaleType.Appearance.GroupFooter.Options.UseForeColor = True
        Me.gvSaleType.Appearance.GroupPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvSaleType.Appearance.GroupPanel.Options.UseFont = True
        Me.gvSaleType.Appearance.GroupRow.BackColor = System.Drawing.Color.White
        Me.gvSaleType.Appearance.GroupRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvSaleType.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.gvSaleType.Appearance.GroupRow.Options.UseBackColor = True
        Me.gvSaleType.Appearance.GroupRow.Options.UseFont = True
        Me.gvSaleType.Appearance.GroupRow.Options.UseForeColor = True
        Me.gvSaleType.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.gvSaleType.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.gvSaleType.Appearance.HeaderPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvSaleType.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.gvSaleType.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.gvSaleType.Appearance.HeaderPanel.Options.UseFont = True
        Me.gvSaleType.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.gvSaleType.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gvSaleType.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.gvSaleType.Appearance.HideSelectionRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvSaleType.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.Black
        Me.gvSaleType.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.gvSaleType.Appearance.HideSelectionRow.Options.UseFont = True
        Me.gvSaleType.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.gvSaleType.Appearance.HorzLine.BackColor = System.Drawing.Color.White
        Me.gvSaleType.Appearance.HorzLine.Options.UseBackColor = True
        Me.gvSaleType.Appearance.OddRow.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gvSaleType.Appearance.OddRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvSaleType.Appearance.OddRow.Options.UseBackColor = True
        Me.gvSaleType.Appearance.OddRow.Options.UseFont = True
        Me.gvSaleType.Appearance.Preview.BackColor = System.Drawing.Color.White
        Me.gvSaleType.Appearance.Preview.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvSaleType.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvSaleType.Appearance.Preview.Options.UseBackColor = True
        Me.gvSaleType.Appearance.Preview.Options.UseFont = True
        Me.gvSaleType.Appearance.Preview.Options.UseForeColor = True
        Me.gvSaleType.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.gvSaleType.Appearance.Row.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvSaleType.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.gvSaleType.Appearance.Row.Options.UseBackColor = True
        Me.gvSaleType.Appearance.Row.Options.UseFont = True
        Me.gvSaleType.Appearance.Row.Options.UseForeColor = True
        Me.gvSaleType.Appearance.RowSeparator.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvSaleType.Appearance.RowSeparator.Options.UseFont = True
        Me.gvSaleType.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.gvSaleType.Appearance.SelectedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvSaleType.Appearance.SelectedRow.ForeColor = System.Drawing.Color.Black
        Me.gvSaleType.Appearance.SelectedRow.Options.UseBackColor = True
        Me.gvSaleType.Appearance.SelectedRow.Options.UseFont = True
        Me.gvSaleType.Appearance.SelectedRow.Options.UseForeColor = True
        Me.gvSaleType.Appearance.VertLine.BackColor = System.Drawing.Color.White
        Me.gvSaleType.Appearance.VertLine.Options.UseBackColor = True
        Me.gvSaleType.Appearance.ViewCaption.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvSaleType.Appearance.ViewCaption.Options.UseFont = True
        Me.gvSaleType.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.gvSaleType.ColumnPanelRowHeight = 25
        Me.gvSaleType.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvSaleType.GridControl = Me.gcSaleType
        Me.gvSaleType.GroupRowHeight = 23
        Me.gvSaleType.LevelIndent = 30
        Me.gvSaleType.Name = "gvSaleType"
        Me.gvSaleType.OptionsBehavior.AutoExpandAllGroups = True
        Me.gvSaleType.OptionsBehavior.Editable = False
        Me.gvSaleType.OptionsCustomization.AllowColumnMoving = False
        Me.gvSaleType.OptionsCustomization.AllowColumnResizing = False
        Me.gvSaleType.OptionsCustomization.AllowFilter = False
        Me.gvSaleType.OptionsFilter.AllowFilterEditor = False
        Me.gvSaleType.OptionsLayout.StoreVisualOptions = False
        Me.gvSaleType.OptionsMenu.EnableColumnMenu = False
        Me.gvSaleType.OptionsMenu.EnableFooterMenu = False
        Me.gvSaleType.OptionsMenu.EnableGroupPanelMenu = False
        Me.gvSaleType.OptionsPrint.AutoWidth = False
        Me.gvSaleType.OptionsPrint.ExpandAllDetails = True
        Me.gvSaleType.OptionsPrint.PrintDetails = True
        Me.gvSaleType.OptionsPrint.PrintPreview = True
        Me.gvSaleType.OptionsPrint.UsePrintStyles = True
        Me.gvSaleType.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvSaleType.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.gvSaleType.OptionsSelection.EnableAppearanceHideSelection = False
        Me.gvSaleType.OptionsView.EnableAppearanceEvenRow = True
        Me.gvSaleType.OptionsView.EnableAppearanceOddRow = True
        Me.gvSaleType.OptionsView.ShowDetailButtons = False
        Me.gvSaleType.OptionsView.ShowGroupPanel = False
        Me.gvSaleType.PaintStyleName = "Flat"
        Me.gvSaleType.RowHeight = 25
        Me.gvSaleType.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        '
        'gcCashRate
        '
        Me.gcCashRate.Location = New System.Drawing.Point(616, 186)
        Me.gcCashRate.MainView = Me.gvCashRate
        Me.gcCashRate.Name = "gcCashRate"
        Me.gcCashRate.Size = New System.Drawing.Size(360, 79)
        Me.gcCashRate.TabIndex = 3
        Me.gcCashRate.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvCashRate})
        '
        'gvCashRate
        '
        Me.gvCashRate.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.gvCashRate.Appearance.Empty.Options.UseBackColor = True
        Me.gvCashRate.Appearance.EvenRow.BackColor = System.Drawing.Color.White
        Me.gvCashRate.Appearance.EvenRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvCashRate.Appearance.EvenRow.Options.UseBackColor = True
        Me.gvCashRate.Appearance.EvenRow.Options.UseFont = True
        Me.gvCashRate.Appearance.FocusedCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.gvCashRate.Appearance.FocusedCell.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvCashRate.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.gvCashRate.Appearance.FocusedCell.Options.UseBackColor = True
        Me.gvCashRate.Appearance.FocusedCell.Options.UseFont = True
        Me.gvCashRate.Appearance.FocusedCell.Options.UseForeColor = True
        Me.gvCashRate.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.gvCashRate.Appearance.FocusedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvCashRate.Appearance.FocusedRow.ForeColor = System.Drawing.Color.Black
        Me.gvCashRate.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gvCashRate.Appearance.FocusedRow.Options.UseFont = True
        Me.gvCashRate.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gvCashRate.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.gvCashRate.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.gvCashRate.Appearance.FooterPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvCashRate.Appearance.FooterPanel.Options.UseBackColor = True
        Me.gvCashRate.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.gvCashRate.Appearance.FooterPanel.Options.UseFont = True
        Me.gvCashRate.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.gvCashRate.Appearance.GroupFooter.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvCashRate.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.gvCashRate.Appearance.GroupFooter.Options.UseBackColor = True
        Me.gvCashRate.Appearance.GroupFooter.Options.UseFont = True
        Me.gvCashRate.Appearance.GroupFooter.Options.UseForeColor = True
        Me.gvCashRate.Appearance.GroupPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvCashRate.Appearance.GroupPanel.Options.UseFont = True
        Me.gvCashRate.Appearance.GroupRow.BackColor = System.Drawing.Color.White
        Me.gvCashRate.Appearance.GroupRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvCashRate.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.gvCashRate.Appearance.GroupRow.Options.UseBackColor = True
        Me.gvCashRate.Appearance.GroupRow.Options.UseFont = True
        Me.gvCashRate.Appearance.GroupRow.Options.UseForeColor = True
        Me.gvCashRate.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.gvCashRate.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.gvCashRate.Appearance.HeaderPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvCashRate.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.gvCashRate.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.gvCashRate.Appearance.HeaderPanel.Options.UseFont = True
        Me.gvCashRate.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.gvCashRate.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gvCashRate.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.gvCashRate.Appearance.HideSelectionRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvCashRate.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.Black
        Me.gvCashRate.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.gvCashRate.Appearance.HideSelectionRow.Options.UseFont = True
        Me.gvCashRate.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.gvCashRate.Appearance.HorzLine.BackColor = System.Drawing.Color.White
        Me.gvCashRate.Appearance.HorzLine.Options.UseBackColor = True
        Me.gvCashRate.Appearance.OddRow.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gvCashRate.Appearance.OddRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvCashRate.Appearance.OddRow.Options.UseBackColor = True
        Me.gvCashRate.Appearance.OddRow.Options.UseFont = True
        Me.gvCashRate.Appearance.Preview.BackColor = System.Drawing.Color.White
        Me.gvCashRate.Appearance.Preview.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvCashRate.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvCashRate.Appearance.Preview.Options.UseBackColor = True
        Me.gvCashRate.Appearance.Preview.Options.UseFont = True
        Me.gvCashRate.Appearance.Preview.Options.UseForeColor = True
        Me.gvCashRate.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.gvCashRate.Appearance.Row.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvCashRate.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.gvCashRate.Appearance.Row.Options.UseBackColor = True
        Me.gvCashRate.Appearance.Row.Options.UseFont = True
        Me.gvCashRate.Appearance.Row.Options.UseForeColor = True
        Me.gvCashRate.Appearance.RowSeparator.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvCashRate.Appearance.RowSeparator.Options.UseFont = True
        Me.gvCashRate.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.gvCashRate.Appearance.SelectedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvCashRate.Appearance.SelectedRow.ForeColor = System.Drawing.Color.Black
        Me.gvCashRate.Appearance.SelectedRow.Options.UseBackColor = True
        Me.gvCashRate.Appearance.SelectedRow.Options.UseFont = True
        Me.gvCashRate.Appearance.SelectedRow.Options.UseForeColor = True
        Me.gvCashRate.Appearance.VertLine.BackColor = System.Drawing.Color.White
        Me.gvCashRate.Appearance.VertLine.Options.UseBackColor = True
        Me.gvCashRate.Appearance.ViewCaption.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvCashRate.Appearance.ViewCaption.Options.UseFont = True
        Me.gvCashRate.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.gvCashRate.ColumnPanelRowHeight = 25
        Me.gvCashRate.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvCashRate.GridControl = Me.gcCashRate
        Me.gvCashRate.GroupRowHeight = 23
        Me.gvCashRate.LevelIndent = 30
        Me.gvCashRate.Name = "gvCashRate"
        Me.gvCashRate.OptionsBehavior.AutoExpandAllGroups = True
        Me.gvCashRate.OptionsBehavior.Editable = False
        Me.gvCashRate.OptionsCustomization.AllowColumnMoving = False
        Me.gvCashRate.OptionsCustomization.AllowColumnResizing = False
        Me.gvCashRate.OptionsCustomization.AllowFilter = False
        Me.gvCashRate.OptionsFilter.AllowFilterEditor = False
        Me.gvCashRate.OptionsLayout.StoreVisualOptions = False
        Me.gvCashRate.OptionsMenu.EnableColumnMenu = False
        Me.gvCashRate.OptionsMenu.EnableFooterMenu = False
        Me.gvCashRate.OptionsMenu.EnableGroupPanelMenu = False
        Me.gvCashRate.OptionsPrint.AutoWidth = False
        Me.gvCashRate.OptionsPrint.ExpandAllDetails = True
        Me.gvCashRate.OptionsPrint.PrintDetails = True
        Me.gvCashRate.OptionsPrint.PrintPreview = True
        Me.gvCashRate.OptionsPrint.UsePrintStyles = True
        Me.gvCashRate.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvCashRate.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.gvCashRate.OptionsSelection.EnableAppearanceHideSelection = False
        Me.gvCashRate.OptionsView.EnableAppearanceEvenRow = True
        Me.gvCashRate.OptionsView.EnableAppearanceOddRow = True
        Me.gvCashRate.OptionsView.ShowDetailButtons = False
        Me.gvCashRate.OptionsView.ShowGroupPanel = False
        Me.gvCashRate.PaintStyleName = "Flat"
        Me.gvCashRate.RowHeight = 25
        Me.gvCashRate.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.LabelControl2.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl2.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.LabelControl2.Appearance.Options.UseBackColor = True
        Me.LabelControl2.Appearance.Options.UseBorderColor = True
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Appearance.Options.UseForeColor = True
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl2.Location = New System.Drawing.Point(0, 271)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.LabelControl2.Size = New System.Drawing.Size(135, 28)
        Me.LabelControl2.TabIndex = 149
        Me.LabelControl2.Text = "▣ 기타매출 상세내역"
        '
        'gcEtc
        '
        Me.gcEtc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gcEtc.Location = New System.Drawing.Point(0, 305)
        Me.gcEtc.MainView = Me.gvEtc
        Me.gcEtc.Name = "gcEtc"
        Me.gcEtc.Size = New System.Drawing.Size(982, 350)
        Me.gcEtc.TabIndex = 150
        Me.gcEtc.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvEtc})
        '
        'gvEtc
        '
        Me.gvEtc.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.gvEtc.Appearance.Empty.Options.UseBackColor = True
        Me.gvEtc.Appearance.EvenRow.BackColor = System.Drawing.Color.White
        Me.gvEtc.Appearance.EvenRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvEtc.Appearance.EvenRow.Options.UseBackColor = True
        Me.gvEtc.Appearance.EvenRow.Options.UseFont = True
        Me.gvEtc.Appearance.FocusedCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.gvEtc.Appearance.FocusedCell.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvEtc.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.gvEtc.Appearance.FocusedCell.Options.UseBackColor = True
        Me.gvEtc.Appearance.FocusedCell.Options.UseFont = True
        Me.gvEtc.Appearance.FocusedCell.Options.UseForeColor = True
        Me.gvEtc.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.gvEtc.Appearance.FocusedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvEtc.Appearance.FocusedRow.ForeColor = System.Drawing.Color.Black
        Me.gvEtc.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gvEtc.Appearance.FocusedRow.Options.UseFont = True
        Me.gvEtc.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gvEtc.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.gvEtc.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.gvEtc.Appearance.FooterPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvEtc.Appearance.FooterPanel.Options.UseBackColor = True
        Me.gvEtc.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.gvEtc.Appearance.FooterPanel.Options.UseFont = True
        Me.gvEtc.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.gvEtc.Appearance.GroupFooter.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvEtc.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.gvEtc.Appearance.GroupFooter.Options.UseBackColor = True
        Me.gvEtc.Appearance.GroupFooter.Options.UseFont = True
        Me.gvEtc.Appearance.GroupFooter.Options.UseForeColor = True
        Me.gvEtc.Appearance.GroupPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvEtc.Appearance.GroupPanel.Options.UseFont = True
        Me.gvEtc.Appearance.GroupRow.BackColor = System.Drawing.Color.White
        Me.gvEtc.Appearance.GroupRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvEtc.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.gvEtc.Appearance.GroupRow.Options.UseBackColor = True
        Me.gvEtc.Appearance.GroupRow.Options.UseFont = True
        Me.gvEtc.Appearance.GroupRow.Options.UseForeColor = True
        Me.gvEtc.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.gvEtc.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.gvEtc.Appearance.HeaderPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvEtc.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.gvEtc.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.gvEtc.Appearance.HeaderPanel.Options.UseFont = True
        Me.gvEtc.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.gvEtc.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gvEtc.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.gvEtc.Appearance.HideSelectionRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvEtc.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.Black
        Me.gvEtc.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.gvEtc.Appearance.HideSelectionRow.Options.UseFont = True
        Me.gvEtc.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.gvEtc.Appearance.HorzLine.BackColor = System.Drawing.Color.White
        Me.gvEtc.Appearance.HorzLine.Options.UseBackColor = True
        Me.gvEtc.Appearance.OddRow.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gvEtc.Appearance.OddRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvEtc.Appearance.OddRow.Options.UseBackColor = True
        Me.gvEtc.Appearance.OddRow.Options.UseFont = True
        Me.gvEtc.Appearance.Preview.BackColor = System.Drawing.Color.White
        Me.gvEtc.Appearance.Preview.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvEtc.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvEtc.Appearance.Preview.Options.UseBackColor = True
        Me.gvEtc.Appearance.Preview.Options.UseFont = True
        Me.gvEtc.Appearance.Preview.Options.UseForeColor = True
        Me.gvEtc.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.gvEtc.Appearance.Row.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvEtc.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.gvEtc.Appearance.Row.Options.UseBackColor = True
        Me.gvEtc.Appearance.Row.Options.UseFont = True
        Me.gvEtc.Appearance.Row.Options.UseForeColor = True
        Me.gvEtc.Appearance.RowSeparator.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvEtc.Appearance.RowSeparator.Options.UseFont = True
        Me.gvEtc.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.gvEtc.Appearance.SelectedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvEtc.Appearance.SelectedRow.ForeColor = System.Drawing.Color.Black
        Me.gvEtc.Appearance.SelectedRow.Options.UseBackColor = True
        Me.gvEtc.Appearance.SelectedRow.Options.UseFont = True
        Me.gvEtc.Appearance.SelectedRow.Options.UseForeColor = True
        Me.gvEtc.Appearance.VertLine.BackColor = System.Drawing.Color.White
        Me.gvEtc.Appearance.VertLine.Options.UseBackColor = True
        Me.gvEtc.Appearance.ViewCaption.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvEtc.Appearance.ViewCaption.Options.UseFont = True
        Me.gvEtc.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.gvEtc.ColumnPanelRowHeight = 25
        Me.gvEtc.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvEtc.FooterPanelHeight = 25
        Me.gvEtc.GridControl = Me.gcEtc
        Me.gvEtc.GroupRowHeight = 23
        Me.gvEtc.LevelIndent = 30
        Me.gvEtc.Name = "gvEtc"
        Me.gvEtc.OptionsBehavior.AutoExpandAllGroups = True
        Me.gvEtc.OptionsBehavior.Editable = False
        Me.gvEtc.OptionsCustomization.AllowColumnMoving = False
        Me.gvEtc.OptionsCustomization.AllowColumnResizing = False
        Me.gvEtc.OptionsCustomization.AllowFilter = False
        Me.gvEtc.OptionsFilter.AllowFilterEditor = False
        Me.gvEtc.OptionsLayout.StoreVisualOptions = False
        Me.gvEtc.OptionsMenu.EnableColumnMenu = False
        Me.gvEtc.OptionsMenu.EnableFooterMenu = False
        Me.gvEtc.OptionsMenu.EnableGroupPanelMenu = False
        Me.gvEtc.OptionsPrint.AutoWidth = False
        Me.gvEtc.OptionsPrint.ExpandAllDetails = True
        Me.gvEtc.OptionsPrint.PrintDetails = True
        Me.gvEtc.OptionsPrint.PrintPreview = True
        Me.gvEtc.OptionsPrint.UsePrintStyles = True
        Me.gvEtc.OptionsView.EnableAppearanceEvenRow = True
        Me.gvEtc.OptionsView.EnableAppearanceOddRow = True
        Me.gvEtc.OptionsView.ShowDetailButtons = False
        Me.gvEtc.OptionsView.ShowFooter = True
        Me.gvEtc.OptionsView.ShowGroupPanel = False
        Me.gvEtc.PaintStyleName = "Flat"
        Me.gvEtc.RowHeight = 25
        Me.gvEtc.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        '
        'ucReport_m3s1
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.gcEtc)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.gcCashRate)
        Me.Controls.Add(Me.gcSaleType)
        Me.Controls.Add(Me.UcDateSelect)
        Me.Controls.Add(Me.gcSale)
        Me.Name = "ucReport_m3s1"
        Me.Size = New System.Drawing.Size(982, 655)
        CType(Me.gcSale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvSale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcSaleType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvSaleType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcCashRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvCashRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcEtc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvEtc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gcSale As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvSale As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents UcDateSelect As brarovanReport.ucTermSelect
    Friend WithEvents gcSaleType As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvSaleType As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents gcCashRate As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvCashRate As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents tmrStart As System.Windows.Forms.Timer
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents gcEtc As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvEtc As DevExpress.XtraGrid.Views.Grid.GridView

End Class
