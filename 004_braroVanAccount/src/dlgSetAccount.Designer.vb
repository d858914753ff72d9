<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgSetAccount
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
        Me.gcLists = New DevExpress.XtraGrid.GridControl()
        Me.gvLists = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.lueDispKey = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.riSelect = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btSave = New DevExpress.XtraEditors.LabelControl()
        Me.btClose = New DevExpress.XtraEditors.LabelControl()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtFocus = New DevExpress.XtraEditors.TextEdit()
        CType(Me.gcLists, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvLists, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lueDispKey, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.riSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.txtFocus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gcLists
        '
        Me.gcLists.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.gcLists.Location = New System.Drawing.Point(12, 290)
        Me.gcLists.MainView = Me.gvLists
        Me.gcLists.Name = "gcLists"
        Me.gcLists.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.lueDispKey, Me.riSelect})
        Me.gcLists.Size = New System.Drawing.Size(610, 238)
        Me.gcLists.TabIndex = 64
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
        'riSelect
        '
        Me.riSelect.AutoHeight = False
        Me.riSelect.Caption = ""
        Me.riSelect.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Standard
        Me.riSelect.Name = "riSelect"
        Me.riSelect.ValueChecked = CType(-1, Short)
        Me.riSelect.ValueUnchecked = CType(0, Short)
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 42)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(610, 242)
        Me.GroupBox1.TabIndex = 65
        Me.GroupBox1.TabStop = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.Red
        Me.Label11.Location = New System.Drawing.Point(223, 219)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(153, 12)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "[거래관리]의 전체장부보기"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(17, 181)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(273, 12)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "있기 때문에 필요에 의해서 제외를 해야만 합니다."
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(17, 161)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(557, 12)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "또한 [부가가치세] 관리를 위해 등록한 [세금계산서] 거래 등은 다른 장부의 거래에서 반영되는 경우가"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(17, 201)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(547, 12)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "[관리제외] 설정에 의해 제외되는 곳 : 부가세, 예산/결산,보고서/그래프, 장부관리의 자산/부채 합계"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(17, 142)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(437, 12)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "사업용이 아닌 개인용도의 계좌나 카드 혹은, 타인의 계좌 등이 이에 해당됩니다."
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(17, 125)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(537, 12)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "등록해서 조회를 하는 등 이용은 하지만 각종 보고서에는 포함되지 않아야 하는 장부들이 있습니다."
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(17, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(305, 12)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "[화면제외] 설정에 의해 제외 되는 곳 : 장부관리 첫화면"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(17, 61)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(241, 12)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "나타나지 않도록 [화면제외] 설정을 합니다."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(17, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(485, 12)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "적금이 만료되었거나, 환매한 펀드계좌, 상환이 끝난 대출계좌 등은 [장부관리] 첫 화면에"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(17, 106)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 12)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "[관리제외] : "
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(17, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(133, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "[장부관리 화면 제외] : "
        '
        'btSave
        '
        Me.btSave.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btSave.Appearance.Options.UseBackColor = True
        Me.btSave.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btSave.Location = New System.Drawing.Point(484, 536)
        Me.btSave.Name = "btSave"
        Me.btSave.Size = New System.Drawing.Size(66, 24)
        Me.btSave.TabIndex = 136
        Me.btSave.Tag = "bt_save_pop"
        '
        'btClose
        '
        Me.btClose.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btClose.Appearance.Options.UseBackColor = True
        Me.btClose.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btClose.Location = New System.Drawing.Point(556, 536)
        Me.btClose.Name = "btClose"
        Me.btClose.Size = New System.Drawing.Size(66, 24)
        Me.btClose.TabIndex = 135
        Me.btClose.Tag = "bt_close_pop"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(634, 40)
        Me.Panel1.TabIndex = 137
        Me.Panel1.Tag = "img_title_edit_select_account_pop.png"
        '
        'txtFocus
        '
        Me.txtFocus.Location = New System.Drawing.Point(-330, 536)
        Me.txtFocus.Name = "txtFocus"
        Me.txtFocus.Size = New System.Drawing.Size(48, 21)
        Me.txtFocus.TabIndex = 138
        Me.txtFocus.TabStop = False
        '
        'dlgSetAccount
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(634, 572)
        Me.Controls.Add(Me.txtFocus)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btSave)
        Me.Controls.Add(Me.btClose)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.gcLists)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgSetAccount"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "부엉이"
        CType(Me.gcLists, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvLists, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lueDispKey, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.riSelect, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.txtFocus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents gcLists As DevExpress.XtraGrid.GridControl
    Public WithEvents gvLists As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lueDispKey As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents riSelect As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btSave As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btClose As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtFocus As DevExpress.XtraEditors.TextEdit
End Class
