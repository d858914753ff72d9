<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgGraph1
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
        Dim xyDiagram1 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram
        Dim secondaryAxisY1 As DevExpress.XtraCharts.SecondaryAxisY = New DevExpress.XtraCharts.SecondaryAxisY
        Dim series1 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim sideBySideBarSeriesLabel1 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel
        Dim pointOptions1 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim seriesPoint1 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("작년", New Object() {1000.0R})
        Dim seriesPoint2 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("올해", New Object() {500.0R})
        Dim seriesPoint3 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("내년", New Object() {900.0R})
        Dim seriesPoint4 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("후년", New Object() {1100.0R})
        Dim sideBySideBarSeriesView1 As DevExpress.XtraCharts.SideBySideBarSeriesView = New DevExpress.XtraCharts.SideBySideBarSeriesView
        Dim rectangleGradientFillOptions1 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
        Dim series2 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim pointSeriesLabel1 As DevExpress.XtraCharts.PointSeriesLabel = New DevExpress.XtraCharts.PointSeriesLabel
        Dim pointOptions2 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim seriesPoint5 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("작년", New Object() {50.0R})
        Dim seriesPoint6 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("올해", New Object() {50.0R})
        Dim seriesPoint7 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("내년", New Object() {90.0R})
        Dim seriesPoint8 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("후년", New Object() {80.0R})
        Dim lineSeriesView1 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView
        Dim polygonGradientFillOptions1 As DevExpress.XtraCharts.PolygonGradientFillOptions = New DevExpress.XtraCharts.PolygonGradientFillOptions
        Dim sideBySideBarSeriesLabel2 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel
        Dim chartTitle1 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btClose = New DevExpress.XtraEditors.LabelControl
        Me.gcLists = New DevExpress.XtraGrid.GridControl
        Me.gvLists = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.ritxtMoney = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.rilueClass = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.rilueUpper = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.ritxtRate = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.gcData = New DevExpress.XtraGrid.GridControl
        Me.gvData = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.RepositoryItemLookUpEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.RepositoryItemLookUpEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.RepositoryItemTextEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.ctData = New DevExpress.XtraCharts.ChartControl
        Me.tmrStart = New System.Windows.Forms.Timer(Me.components)
        Me.btSave = New DevExpress.XtraEditors.LabelControl
        Me.btPrint = New DevExpress.XtraEditors.LabelControl
        CType(Me.gcLists, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvLists, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ritxtMoney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rilueClass, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rilueUpper, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ritxtRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemLookUpEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemLookUpEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(xyDiagram1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(secondaryAxisY1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(series1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(sideBySideBarSeriesLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(sideBySideBarSeriesView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(series2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(pointSeriesLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(lineSeriesView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(sideBySideBarSeriesLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(884, 40)
        Me.Panel1.TabIndex = 143
        Me.Panel1.Tag = "img_title_graph_pop .png"
        '
        'btClose
        '
        Me.btClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btClose.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btClose.Appearance.Options.UseBackColor = True
        Me.btClose.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btClose.Location = New System.Drawing.Point(806, 601)
        Me.btClose.Name = "btClose"
        Me.btClose.Size = New System.Drawing.Size(66, 24)
        Me.btClose.TabIndex = 144
        Me.btClose.Tag = "bt_close_pop"
        '
        'gcLists
        '
        Me.gcLists.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gcLists.Location = New System.Drawing.Point(0, 46)
        Me.gcLists.MainView = Me.gvLists
        Me.gcLists.Name = "gcLists"
        Me.gcLists.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.ritxtMoney, Me.rilueClass, Me.rilueUpper, Me.ritxtRate})
        Me.gcLists.Size = New System.Drawing.Size(223, 549)
        Me.gcLists.TabIndex = 145
        Me.gcLists.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvLists})
        '
        'gvLists
        '
        Me.gvLists.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.gvLists.Appearance.EvenRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.EvenRow.Options.UseBackColor = True
        Me.gvLists.Appearance.EvenRow.Options.UseFont = True
        Me.gvLists.Appearance.FocusedCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.gvLists.Appearance.FocusedCell.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.FocusedCell.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvLists.Appearance.FocusedCell.Options.UseBackColor = True
        Me.gvLists.Appearance.FocusedCell.Options.UseFont = True
        Me.gvLists.Appearance.FocusedCell.Options.UseForeColor = True
        Me.gvLists.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.gvLists.Appearance.FocusedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.FocusedRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvLists.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gvLists.Appearance.FocusedRow.Options.UseFont = True
        Me.gvLists.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gvLists.Appearance.FooterPanel.BackColor = System.Drawing.Color.White
        Me.gvLists.Appearance.FooterPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.FooterPanel.Options.UseBackColor = True
        Me.gvLists.Appearance.FooterPanel.Options.UseFont = True
        Me.gvLists.Appearance.GroupFooter.BackColor = System.Drawing.Color.Gainsboro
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
        Me.gvLists.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.gvLists.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.gvLists.Appearance.HeaderPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvLists.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.gvLists.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.gvLists.Appearance.HeaderPanel.Options.UseFont = True
        Me.gvLists.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.gvLists.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.gvLists.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gvLists.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.gvLists.Appearance.HideSelectionRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvLists.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.gvLists.Appearance.HideSelectionRow.Options.UseFont = True
        Me.gvLists.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.gvLists.Appearance.HorzLine.BackColor = System.Drawing.Color.White
        Me.gvLists.Appearance.HorzLine.Options.UseBackColor = True
        Me.gvLists.Appearance.OddRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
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
        Me.gvLists.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.gvLists.Appearance.SelectedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.SelectedRow.Options.UseBackColor = True
        Me.gvLists.Appearance.SelectedRow.Options.UseFont = True
        Me.gvLists.Appearance.VertLine.BackColor = System.Drawing.Color.White
        Me.gvLists.Appearance.VertLine.Options.UseBackColor = True
        Me.gvLists.Appearance.ViewCaption.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.ViewCaption.Options.UseFont = True
        Me.gvLists.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.gvLists.ColumnPanelRowHeight = 25
        Me.gvLists.FooterPanelHeight = 25
        Me.gvLists.GridControl = Me.gcLists
        Me.gvLists.GroupRowHeight = 25
        Me.gvLists.LevelIndent = 25
        Me.gvLists.Name = "gvLists"
        Me.gvLists.OptionsBehavior.AutoExpandAllGroups = True
        Me.gvLists.OptionsBehavior.CopyToClipboardWithColumnHeaders = False
        Me.gvLists.OptionsBehavior.Editable = False
        Me.gvLists.OptionsCustomization.AllowColumnMoving = False
        Me.gvLists.OptionsCustomization.AllowFilter = False
        Me.gvLists.OptionsCustomization.AllowQuickHideColumns = False
        Me.gvLists.OptionsFilter.AllowFilterEditor = False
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
        Me.gvLists.OptionsView.EnableAppearanceEvenRow = True
        Me.gvLists.OptionsView.EnableAppearanceOddRow = True
        Me.gvLists.OptionsView.ShowDetailButtons = False
        Me.gvLists.OptionsView.ShowGroupedColumns = True
        Me.gvLists.OptionsView.ShowGroupPanel = False
        Me.gvLists.PaintStyleName = "Flat"
        Me.gvLists.RowHeight = 25
        Me.gvLists.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        '
        'ritxtMoney
        '
        Me.ritxtMoney.Appearance.Options.UseTextOptions = True
        Me.ritxtMoney.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ritxtMoney.AutoHeight = False
        Me.ritxtMoney.Mask.EditMask = "n0"
        Me.ritxtMoney.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.ritxtMoney.Mask.UseMaskAsDisplayFormat = True
        Me.ritxtMoney.Name = "ritxtMoney"
        '
        'rilueClass
        '
        Me.rilueClass.AutoHeight = False
        Me.rilueClass.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.rilueClass.Name = "rilueClass"
        '
        'rilueUpper
        '
        Me.rilueUpper.AutoHeight = False
        Me.rilueUpper.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.rilueUpper.Name = "rilueUpper"
        '
        'ritxtRate
        '
        Me.ritxtRate.Appearance.Options.UseTextOptions = True
        Me.ritxtRate.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ritxtRate.AutoHeight = False
        Me.ritxtRate.Mask.EditMask = "P"
        Me.ritxtRate.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.ritxtRate.Mask.UseMaskAsDisplayFormat = True
        Me.ritxtRate.Name = "ritxtRate"
        '
        'gcData
        '
        Me.gcData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gcData.Location = New System.Drawing.Point(229, 46)
        Me.gcData.MainView = Me.gvData
        Me.gcData.Name = "gcData"
        Me.gcData.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit1, Me.RepositoryItemLookUpEdit1, Me.RepositoryItemLookUpEdit2, Me.RepositoryItemTextEdit2})
        Me.gcData.Size = New System.Drawing.Size(643, 80)
        Me.gcData.TabIndex = 146
        Me.gcData.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvData})
        '
        'gvData
        '
        Me.gvData.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.gvData.Appearance.EvenRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvData.Appearance.EvenRow.Options.UseBackColor = True
        Me.gvData.Appearance.EvenRow.Options.UseFont = True
        Me.gvData.Appearance.FocusedCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.gvData.Appearance.FocusedCell.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvData.Appearance.FocusedCell.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvData.Appearance.FocusedCell.Options.UseBackColor = True
        Me.gvData.Appearance.FocusedCell.Options.UseFont = True
        Me.gvData.Appearance.FocusedCell.Options.UseForeColor = True
        Me.gvData.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.gvData.Appearance.FocusedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvData.Appearance.FocusedRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvData.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gvData.Appearance.FocusedRow.Options.UseFont = True
        Me.gvData.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gvData.Appearance.FooterPanel.BackColor = System.Drawing.Color.White
        Me.gvData.Appearance.FooterPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvData.Appearance.FooterPanel.Options.UseBackColor = True
        Me.gvData.Appearance.FooterPanel.Options.UseFont = True
        Me.gvData.Appearance.GroupFooter.BackColor = System.Drawing.Color.Gainsboro
        Me.gvData.Appearance.GroupFooter.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvData.Appearance.GroupFooter.Options.UseBackColor = True
        Me.gvData.Appearance.GroupFooter.Options.UseFont = True
        Me.gvData.Appearance.GroupPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvData.Appearance.GroupPanel.Options.UseFont = True
        Me.gvData.Appearance.GroupRow.BackColor = System.Drawing.Color.White
        Me.gvData.Appearance.GroupRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvData.Appearance.GroupRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvData.Appearance.GroupRow.Options.UseBackColor = True
        Me.gvData.Appearance.GroupRow.Options.UseFont = True
        Me.gvData.Appearance.GroupRow.Options.UseForeColor = True
        Me.gvData.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.gvData.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.gvData.Appearance.HeaderPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvData.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvData.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.gvData.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.gvData.Appearance.HeaderPanel.Options.UseFont = True
        Me.gvData.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.gvData.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.gvData.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gvData.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.gvData.Appearance.HideSelectionRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvData.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvData.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.gvData.Appearance.HideSelectionRow.Options.UseFont = True
        Me.gvData.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.gvData.Appearance.HorzLine.BackColor = System.Drawing.Color.White
        Me.gvData.Appearance.HorzLine.Options.UseBackColor = True
        Me.gvData.Appearance.OddRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.gvData.Appearance.OddRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvData.Appearance.OddRow.Options.UseBackColor = True
        Me.gvData.Appearance.OddRow.Options.UseFont = True
        Me.gvData.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.gvData.Appearance.Preview.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvData.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvData.Appearance.Preview.Options.UseBackColor = True
        Me.gvData.Appearance.Preview.Options.UseFont = True
        Me.gvData.Appearance.Preview.Options.UseForeColor = True
        Me.gvData.Appearance.Row.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.gvData.Appearance.Row.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvData.Appearance.Row.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvData.Appearance.Row.Options.UseBackColor = True
        Me.gvData.Appearance.Row.Options.UseFont = True
        Me.gvData.Appearance.Row.Options.UseForeColor = True
        Me.gvData.Appearance.RowSeparator.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvData.Appearance.RowSeparator.Options.UseFont = True
        Me.gvData.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.gvData.Appearance.SelectedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvData.Appearance.SelectedRow.Options.UseBackColor = True
        Me.gvData.Appearance.SelectedRow.Options.UseFont = True
        Me.gvData.Appearance.VertLine.BackColor = System.Drawing.Color.White
        Me.gvData.Appearance.VertLine.Options.UseBackColor = True
        Me.gvData.Appearance.ViewCaption.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvData.Appearance.ViewCaption.Options.UseFont = True
        Me.gvData.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.gvData.ColumnPanelRowHeight = 25
        Me.gvData.FooterPanelHeight = 25
        Me.gvData.GridControl = Me.gcData
        Me.gvData.GroupRowHeight = 25
        Me.gvData.LevelIndent = 25
        Me.gvData.Name = "gvData"
        Me.gvData.OptionsBehavior.AutoExpandAllGroups = True
        Me.gvData.OptionsBehavior.CopyToClipboardWithColumnHeaders = False
        Me.gvData.OptionsBehavior.Editable = False
        Me.gvData.OptionsCustomization.AllowColumnMoving = False
        Me.gvData.OptionsCustomization.AllowFilter = False
        Me.gvData.OptionsCustomization.AllowQuickHideColumns = False
        Me.gvData.OptionsFilter.AllowFilterEditor = False
        Me.gvData.OptionsMenu.EnableColumnMenu = False
        Me.gvData.OptionsMenu.EnableFooterMenu = False
        Me.gvData.OptionsMenu.EnableGroupPanelMenu = False
        Me.gvData.OptionsNavigation.AutoMoveRowFocus = False
        Me.gvData.OptionsPrint.AutoWidth = False
        Me.gvData.OptionsPrint.ExpandAllDetails = True
        Me.gvData.OptionsPrint.PrintDetails = True
        Me.gvData.OptionsPrint.PrintFilterInfo = True
        Me.gvData.OptionsPrint.PrintPreview = True
        Me.gvData.OptionsPrint.UsePrintStyles = True
        Me.gvData.OptionsView.EnableAppearanceEvenRow = True
        Me.gvData.OptionsView.EnableAppearanceOddRow = True
        Me.gvData.OptionsView.ShowDetailButtons = False
        Me.gvData.OptionsView.ShowGroupPanel = False
        Me.gvData.OptionsView.ShowIndicator = False
        Me.gvData.PaintStyleName = "Flat"
        Me.gvData.RowHeight = 25
        Me.gvData.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.Appearance.Options.UseTextOptions = True
        Me.RepositoryItemTextEdit1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Mask.EditMask = "n0"
        Me.RepositoryItemTextEdit1.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.RepositoryItemTextEdit1.Mask.UseMaskAsDisplayFormat = True
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'RepositoryItemLookUpEdit1
        '
        Me.RepositoryItemLookUpEdit1.AutoHeight = False
        Me.RepositoryItemLookUpEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemLookUpEdit1.Name = "RepositoryItemLookUpEdit1"
        '
        'RepositoryItemLookUpEdit2
        '
        Me.RepositoryItemLookUpEdit2.AutoHeight = False
        Me.RepositoryItemLookUpEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemLookUpEdit2.Name = "RepositoryItemLookUpEdit2"
        '
        'RepositoryItemTextEdit2
        '
        Me.RepositoryItemTextEdit2.Appearance.Options.UseTextOptions = True
        Me.RepositoryItemTextEdit2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.RepositoryItemTextEdit2.AutoHeight = False
        Me.RepositoryItemTextEdit2.Mask.EditMask = "P"
        Me.RepositoryItemTextEdit2.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.RepositoryItemTextEdit2.Mask.UseMaskAsDisplayFormat = True
        Me.RepositoryItemTextEdit2.Name = "RepositoryItemTextEdit2"
        '
        'ctData
        '
        Me.ctData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ctData.BackColor = System.Drawing.Color.Black
        Me.ctData.BorderOptions.Color = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        xyDiagram1.AxisX.Color = System.Drawing.Color.White
        xyDiagram1.AxisX.InterlacedColor = System.Drawing.Color.White
        xyDiagram1.AxisX.InterlacedFillStyle.FillMode = DevExpress.XtraCharts.FillMode.Solid
        xyDiagram1.AxisX.Label.Font = New System.Drawing.Font("굴림체", 9.0!)
        xyDiagram1.AxisX.Label.TextColor = System.Drawing.Color.White
        xyDiagram1.AxisX.Range.ScrollingRange.SideMarginsEnabled = True
        xyDiagram1.AxisX.Range.SideMarginsEnabled = True
        xyDiagram1.AxisX.Title.Font = New System.Drawing.Font("굴림체", 9.0!)
        xyDiagram1.AxisX.Title.TextColor = System.Drawing.Color.White
        xyDiagram1.AxisX.VisibleInPanesSerializable = "-1"
        xyDiagram1.AxisY.Color = System.Drawing.Color.White
        xyDiagram1.AxisY.GridLines.Visible = False
        xyDiagram1.AxisY.InterlacedColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        xyDiagram1.AxisY.Label.Font = New System.Drawing.Font("굴림체", 8.0!)
        xyDiagram1.AxisY.Label.TextColor = System.Drawing.Color.White
        xyDiagram1.AxisY.NumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        xyDiagram1.AxisY.NumericOptions.Precision = 0
        xyDiagram1.AxisY.Range.ScrollingRange.SideMarginsEnabled = True
        xyDiagram1.AxisY.Range.SideMarginsEnabled = True
        xyDiagram1.AxisY.ScaleBreakOptions.Color = System.Drawing.Color.Black
        xyDiagram1.AxisY.ScaleBreakOptions.Style = DevExpress.XtraCharts.ScaleBreakStyle.Straight
        xyDiagram1.AxisY.Title.Font = New System.Drawing.Font("굴림체", 9.0!)
        xyDiagram1.AxisY.Title.TextColor = System.Drawing.Color.White
        xyDiagram1.AxisY.VisibleInPanesSerializable = "-1"
        xyDiagram1.DefaultPane.BackColor = System.Drawing.Color.Black
        xyDiagram1.DefaultPane.BorderColor = System.Drawing.Color.Black
        xyDiagram1.DefaultPane.BorderVisible = False
        xyDiagram1.DefaultPane.EnableAxisXScrolling = DevExpress.Utils.DefaultBoolean.[False]
        xyDiagram1.DefaultPane.EnableAxisXZooming = DevExpress.Utils.DefaultBoolean.[False]
        xyDiagram1.DefaultPane.EnableAxisYScrolling = DevExpress.Utils.DefaultBoolean.[False]
        xyDiagram1.DefaultPane.EnableAxisYZooming = DevExpress.Utils.DefaultBoolean.[False]
        xyDiagram1.DefaultPane.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Solid
        xyDiagram1.DefaultPane.Shadow.Visible = True
        xyDiagram1.PaneDistance = 0
        xyDiagram1.PaneLayoutDirection = DevExpress.XtraCharts.PaneLayoutDirection.Horizontal
        secondaryAxisY1.AxisID = 0
        secondaryAxisY1.Color = System.Drawing.Color.White
        secondaryAxisY1.InterlacedColor = System.Drawing.Color.Black
        secondaryAxisY1.InterlacedFillStyle.FillMode = DevExpress.XtraCharts.FillMode.Solid
        secondaryAxisY1.Label.Font = New System.Drawing.Font("굴림체", 8.0!)
        secondaryAxisY1.Label.TextColor = System.Drawing.Color.White
        secondaryAxisY1.Name = "Secondary AxisY 1"
        secondaryAxisY1.NumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Percent
        secondaryAxisY1.Range.ScrollingRange.SideMarginsEnabled = True
        secondaryAxisY1.Range.SideMarginsEnabled = True
        secondaryAxisY1.ScaleBreakOptions.Color = System.Drawing.Color.Black
        secondaryAxisY1.VisibleInPanesSerializable = "-1"
        xyDiagram1.SecondaryAxesY.AddRange(New DevExpress.XtraCharts.SecondaryAxisY() {secondaryAxisY1})
        Me.ctData.Diagram = xyDiagram1
        Me.ctData.Legend.AlignmentHorizontal = DevExpress.XtraCharts.LegendAlignmentHorizontal.Right
        Me.ctData.Legend.AlignmentVertical = DevExpress.XtraCharts.LegendAlignmentVertical.TopOutside
        Me.ctData.Legend.BackColor = System.Drawing.Color.Black
        Me.ctData.Legend.Border.Color = System.Drawing.Color.Black
        Me.ctData.Legend.Border.Visible = False
        Me.ctData.Legend.Direction = DevExpress.XtraCharts.LegendDirection.LeftToRight
        Me.ctData.Legend.EquallySpacedItems = False
        Me.ctData.Legend.Font = New System.Drawing.Font("굴림", 8.0!)
        Me.ctData.Legend.Margins.Bottom = 2
        Me.ctData.Legend.Margins.Left = 2
        Me.ctData.Legend.Margins.Right = 2
        Me.ctData.Legend.Margins.Top = 2
        Me.ctData.Legend.TextColor = System.Drawing.Color.White
        Me.ctData.Location = New System.Drawing.Point(230, 132)
        Me.ctData.Margin = New System.Windows.Forms.Padding(0)
        Me.ctData.Name = "ctData"
        Me.ctData.OptionsPrint.ImageFormat = DevExpress.XtraCharts.Printing.PrintImageFormat.Metafile
        sideBySideBarSeriesLabel1.BackColor = System.Drawing.Color.Black
        sideBySideBarSeriesLabel1.Font = New System.Drawing.Font("굴림", 8.0!)
        sideBySideBarSeriesLabel1.LineVisible = True
        sideBySideBarSeriesLabel1.Position = DevExpress.XtraCharts.BarSeriesLabelPosition.Center
        sideBySideBarSeriesLabel1.TextColor = System.Drawing.Color.White
        series1.Label = sideBySideBarSeriesLabel1
        series1.LegendText = "인건비"
        series1.Name = "smoney"
        pointOptions1.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        pointOptions1.ValueNumericOptions.Precision = 0
        series1.PointOptions = pointOptions1
        series1.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {seriesPoint1, seriesPoint2, seriesPoint3, seriesPoint4})
        sideBySideBarSeriesView1.BarWidth = 0.3
        sideBySideBarSeriesView1.Border.Color = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(127, Byte), Integer))
        sideBySideBarSeriesView1.Color = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(127, Byte), Integer))
        sideBySideBarSeriesView1.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        rectangleGradientFillOptions1.Color2 = System.Drawing.Color.White
        rectangleGradientFillOptions1.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.FromCenterHorizontal
        sideBySideBarSeriesView1.FillStyle.Options = rectangleGradientFillOptions1
        sideBySideBarSeriesView1.Transparency = CType(50, Byte)
        series1.View = sideBySideBarSeriesView1
        pointSeriesLabel1.BackColor = System.Drawing.Color.Black
        pointSeriesLabel1.Font = New System.Drawing.Font("굴림", 8.0!)
        pointSeriesLabel1.LineVisible = True
        pointSeriesLabel1.ResolveOverlappingMode = DevExpress.XtraCharts.ResolveOverlappingMode.HideOverlapped
        pointSeriesLabel1.TextColor = System.Drawing.Color.White
        series2.Label = pointSeriesLabel1
        series2.LegendText = "구성대비"
        series2.Name = "srate"
        pointOptions2.Pattern = "{V}%"
        pointOptions2.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        series2.PointOptions = pointOptions2
        series2.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {seriesPoint5, seriesPoint6, seriesPoint7, seriesPoint8})
        lineSeriesView1.AxisYName = "Secondary AxisY 1"
        lineSeriesView1.Color = System.Drawing.Color.White
        lineSeriesView1.LineMarkerOptions.BorderColor = System.Drawing.Color.White
        lineSeriesView1.LineMarkerOptions.Color = System.Drawing.Color.White
        lineSeriesView1.LineMarkerOptions.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        polygonGradientFillOptions1.Color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        polygonGradientFillOptions1.GradientMode = DevExpress.XtraCharts.PolygonGradientMode.FromCenter
        lineSeriesView1.LineMarkerOptions.FillStyle.Options = polygonGradientFillOptions1
        lineSeriesView1.LineMarkerOptions.Size = 15
        lineSeriesView1.LineStyle.Thickness = 3
        lineSeriesView1.Shadow.Color = System.Drawing.Color.White
        series2.View = lineSeriesView1
        Me.ctData.SeriesSerializable = New DevExpress.XtraCharts.Series() {series1, series2}
        sideBySideBarSeriesLabel2.LineVisible = True
        Me.ctData.SeriesTemplate.Label = sideBySideBarSeriesLabel2
        Me.ctData.Size = New System.Drawing.Size(642, 463)
        Me.ctData.TabIndex = 147
        chartTitle1.Antialiasing = False
        chartTitle1.Font = New System.Drawing.Font("굴림체", 13.0!)
        chartTitle1.Text = "□ 인건비"
        chartTitle1.TextColor = System.Drawing.Color.White
        Me.ctData.Titles.AddRange(New DevExpress.XtraCharts.ChartTitle() {chartTitle1})
        '
        'tmrStart
        '
        '
        'btSave
        '
        Me.btSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btSave.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btSave.Appearance.Options.UseBackColor = True
        Me.btSave.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btSave.Location = New System.Drawing.Point(12, 601)
        Me.btSave.Name = "btSave"
        Me.btSave.Size = New System.Drawing.Size(66, 24)
        Me.btSave.TabIndex = 148
        Me.btSave.Tag = "bt_save_pop"
        '
        'btPrint
        '
        Me.btPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btPrint.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btPrint.Appearance.Options.UseBackColor = True
        Me.btPrint.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btPrint.Location = New System.Drawing.Point(84, 601)
        Me.btPrint.Name = "btPrint"
        Me.btPrint.Size = New System.Drawing.Size(66, 24)
        Me.btPrint.TabIndex = 149
        Me.btPrint.Tag = "bt_print_pop"
        '
        'dlgGraph1
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(884, 637)
        Me.Controls.Add(Me.btPrint)
        Me.Controls.Add(Me.btSave)
        Me.Controls.Add(Me.ctData)
        Me.Controls.Add(Me.gcData)
        Me.Controls.Add(Me.gcLists)
        Me.Controls.Add(Me.btClose)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "dlgGraph1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "부엉이"
        CType(Me.gcLists, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvLists, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ritxtMoney, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rilueClass, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rilueUpper, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ritxtRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemLookUpEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemLookUpEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(secondaryAxisY1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(xyDiagram1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(sideBySideBarSeriesLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(sideBySideBarSeriesView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(series1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(pointSeriesLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(lineSeriesView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(series2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(sideBySideBarSeriesLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btClose As DevExpress.XtraEditors.LabelControl
    Public WithEvents gcLists As DevExpress.XtraGrid.GridControl
    Public WithEvents gvLists As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ritxtMoney As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents rilueClass As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents rilueUpper As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents ritxtRate As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Public WithEvents gcData As DevExpress.XtraGrid.GridControl
    Public WithEvents gvData As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemLookUpEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents RepositoryItemLookUpEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents RepositoryItemTextEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents ctData As DevExpress.XtraCharts.ChartControl
    Friend WithEvents tmrStart As System.Windows.Forms.Timer
    Friend WithEvents btSave As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btPrint As DevExpress.XtraEditors.LabelControl
End Class
