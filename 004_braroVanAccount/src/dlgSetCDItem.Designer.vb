<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgSetCDItem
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgSetCDItem))
        Me.btClose = New DevExpress.XtraEditors.LabelControl
        Me.gcLists = New DevExpress.XtraGrid.GridControl
        Me.gvLists = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.lueDispKey = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.riMoney = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.riglueCDItems = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
        Me.rilueClass = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.rilueUpper = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.riglueCDLists = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.tmrStart = New System.Windows.Forms.Timer(Me.components)
        CType(Me.gcLists, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvLists, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lueDispKey, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.riMoney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.riglueCDItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rilueClass, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rilueUpper, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.riglueCDLists, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btClose
        '
        Me.btClose.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btClose.Appearance.Options.UseBackColor = True
        Me.btClose.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btClose.Location = New System.Drawing.Point(557, 420)
        Me.btClose.Name = "btClose"
        Me.btClose.Size = New System.Drawing.Size(65, 20)
        Me.btClose.TabIndex = 5
        Me.btClose.Tag = "btn_close"
        '
        'gcLists
        '
        Me.gcLists.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.gcLists.Location = New System.Drawing.Point(12, 12)
        Me.gcLists.MainView = Me.gvLists
        Me.gcLists.Name = "gcLists"
        Me.gcLists.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.lueDispKey, Me.riMoney, Me.riglueCDItems})
        Me.gcLists.Size = New System.Drawing.Size(610, 402)
        Me.gcLists.TabIndex = 17
        Me.gcLists.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvLists})
        '
        'gvLists
        '
        Me.gvLists.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.gvLists.Appearance.EvenRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.EvenRow.Options.UseBackColor = True
        Me.gvLists.Appearance.EvenRow.Options.UseFont = True
        Me.gvLists.Appearance.FocusedCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.gvLists.Appearance.FocusedCell.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.FocusedCell.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvLists.Appearance.FocusedCell.Options.UseBackColor = True
        Me.gvLists.Appearance.FocusedCell.Options.UseFont = True
        Me.gvLists.Appearance.FocusedCell.Options.UseForeColor = True
        Me.gvLists.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.gvLists.Appearance.FocusedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.FocusedRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvLists.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gvLists.Appearance.FocusedRow.Options.UseFont = True
        Me.gvLists.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gvLists.Appearance.GroupFooter.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.GroupFooter.Options.UseFont = True
        Me.gvLists.Appearance.GroupPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.GroupPanel.Options.UseFont = True
        Me.gvLists.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.gvLists.Appearance.GroupRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.GroupRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvLists.Appearance.GroupRow.Options.UseBackColor = True
        Me.gvLists.Appearance.GroupRow.Options.UseFont = True
        Me.gvLists.Appearance.GroupRow.Options.UseForeColor = True
        Me.gvLists.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(114, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.gvLists.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(140, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.gvLists.Appearance.HeaderPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvLists.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.gvLists.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.gvLists.Appearance.HeaderPanel.Options.UseFont = True
        Me.gvLists.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.gvLists.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.gvLists.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gvLists.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.gvLists.Appearance.HideSelectionRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvLists.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.gvLists.Appearance.HideSelectionRow.Options.UseFont = True
        Me.gvLists.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.gvLists.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(205, Byte), Integer))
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
        Me.gvLists.Appearance.Row.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.Row.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvLists.Appearance.Row.Options.UseFont = True
        Me.gvLists.Appearance.Row.Options.UseForeColor = True
        Me.gvLists.Appearance.RowSeparator.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.RowSeparator.Options.UseFont = True
        Me.gvLists.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.gvLists.Appearance.SelectedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.SelectedRow.Options.UseBackColor = True
        Me.gvLists.Appearance.SelectedRow.Options.UseFont = True
        Me.gvLists.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.gvLists.Appearance.VertLine.Options.UseBackColor = True
        Me.gvLists.Appearance.ViewCaption.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.ViewCaption.Options.UseFont = True
        Me.gvLists.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.gvLists.ColumnPanelRowHeight = 25
        Me.gvLists.FooterPanelHeight = 25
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
        Me.gvLists.OptionsView.ShowDetailButtons = False
        Me.gvLists.OptionsView.ShowGroupedColumns = True
        Me.gvLists.OptionsView.ShowGroupPanel = False
        Me.gvLists.PaintStyleName = "Flat"
        Me.gvLists.RowHeight = 23
        Me.gvLists.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        '
        'lueDispKey
        '
        Me.lueDispKey.AutoHeight = False
        Me.lueDispKey.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lueDispKey.Name = "lueDispKey"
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
        'riglueCDItems
        '
        Me.riglueCDItems.AutoHeight = False
        Me.riglueCDItems.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.riglueCDItems.Name = "riglueCDItems"
        Me.riglueCDItems.PopupFormMinSize = New System.Drawing.Size(300, 300)
        Me.riglueCDItems.PopupFormSize = New System.Drawing.Size(350, 400)
        Me.riglueCDItems.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.rilueClass, Me.rilueUpper})
        Me.riglueCDItems.View = Me.riglueCDLists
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
        'riglueCDLists
        '
        Me.riglueCDLists.Appearance.GroupRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.riglueCDLists.Appearance.GroupRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.riglueCDLists.Appearance.GroupRow.Options.UseFont = True
        Me.riglueCDLists.Appearance.GroupRow.Options.UseForeColor = True
        Me.riglueCDLists.Appearance.HeaderPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.riglueCDLists.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.riglueCDLists.Appearance.HeaderPanel.Options.UseFont = True
        Me.riglueCDLists.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.riglueCDLists.Appearance.HideSelectionRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.riglueCDLists.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.riglueCDLists.Appearance.HideSelectionRow.Options.UseFont = True
        Me.riglueCDLists.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.riglueCDLists.Appearance.Preview.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.riglueCDLists.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.riglueCDLists.Appearance.Preview.Options.UseFont = True
        Me.riglueCDLists.Appearance.Preview.Options.UseForeColor = True
        Me.riglueCDLists.Appearance.Row.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.riglueCDLists.Appearance.Row.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.riglueCDLists.Appearance.Row.Options.UseFont = True
        Me.riglueCDLists.Appearance.Row.Options.UseForeColor = True
        Me.riglueCDLists.Appearance.SelectedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.riglueCDLists.Appearance.SelectedRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.riglueCDLists.Appearance.SelectedRow.Options.UseFont = True
        Me.riglueCDLists.Appearance.SelectedRow.Options.UseForeColor = True
        Me.riglueCDLists.ColumnPanelRowHeight = 23
        Me.riglueCDLists.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.riglueCDLists.GroupRowHeight = 23
        Me.riglueCDLists.Name = "riglueCDLists"
        Me.riglueCDLists.OptionsBehavior.Editable = False
        Me.riglueCDLists.OptionsDetail.AllowExpandEmptyDetails = True
        Me.riglueCDLists.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.riglueCDLists.OptionsView.ShowDetailButtons = False
        Me.riglueCDLists.OptionsView.ShowGroupPanel = False
        Me.riglueCDLists.RowHeight = 23
        Me.riglueCDLists.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        '
        'tmrStart
        '
        Me.tmrStart.Interval = 10
        '
        'dlgSetCDItem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(634, 452)
        Me.Controls.Add(Me.gcLists)
        Me.Controls.Add(Me.btClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgSetCDItem"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "장부을 계정과목에 연결하기"
        CType(Me.gcLists, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvLists, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lueDispKey, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.riMoney, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.riglueCDItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rilueClass, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rilueUpper, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.riglueCDLists, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btClose As DevExpress.XtraEditors.LabelControl
    Friend WithEvents gcLists As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvLists As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lueDispKey As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents riMoney As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents riglueCDItems As DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
    Friend WithEvents rilueClass As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents rilueUpper As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents riglueCDLists As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents tmrStart As System.Windows.Forms.Timer
End Class
