<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucExpenseRate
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
        Me.tloTitel = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.lblTotalRate = New DevExpress.XtraEditors.LabelControl()
        Me.lblTotalSum = New DevExpress.XtraEditors.LabelControl()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.lblEtcRate1 = New DevExpress.XtraEditors.LabelControl()
        Me.lblEtcRate2 = New DevExpress.XtraEditors.LabelControl()
        Me.lblEtcSum = New DevExpress.XtraEditors.LabelControl()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblMemberRate1 = New DevExpress.XtraEditors.LabelControl()
        Me.lblMemberRate2 = New DevExpress.XtraEditors.LabelControl()
        Me.lblMemberSum = New DevExpress.XtraEditors.LabelControl()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.lblChangeRate1 = New DevExpress.XtraEditors.LabelControl()
        Me.lblChangeRate2 = New DevExpress.XtraEditors.LabelControl()
        Me.lblChangeSum = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.lblFixRate1 = New DevExpress.XtraEditors.LabelControl()
        Me.lblFixRate2 = New DevExpress.XtraEditors.LabelControl()
        Me.lblFixSum = New DevExpress.XtraEditors.LabelControl()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.lblLendRate1 = New DevExpress.XtraEditors.LabelControl()
        Me.lblLendRate2 = New DevExpress.XtraEditors.LabelControl()
        Me.lblLendSum = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblBuyRate1 = New DevExpress.XtraEditors.LabelControl()
        Me.lblBuyRate2 = New DevExpress.XtraEditors.LabelControl()
        Me.lblBuySum = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.lblExpenseMoney = New DevExpress.XtraEditors.LabelControl()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmbYear = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbMonth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.gcLists = New DevExpress.XtraGrid.GridControl()
        Me.gvLists = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.rilueUpper = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.riMoney = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.riRate = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.tmrStart = New System.Windows.Forms.Timer()
        Me.locTitle = New DevExpress.XtraLayout.LayoutControl()
        Me.pnHeader = New DevExpress.XtraEditors.PanelControl()
        Me.locgTitle = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.tloTitel.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.cmbYear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbMonth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcLists, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvLists, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rilueUpper, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.riMoney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.riRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.locTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.locTitle.SuspendLayout()
        CType(Me.pnHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnHeader.SuspendLayout()
        CType(Me.locgTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tloTitel
        '
        Me.tloTitel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tloTitel.BackColor = System.Drawing.Color.White
        Me.tloTitel.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tloTitel.ColumnCount = 5
        Me.tloTitel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 150.0!))
        Me.tloTitel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tloTitel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 150.0!))
        Me.tloTitel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tloTitel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 180.0!))
        Me.tloTitel.Controls.Add(Me.Panel8, 4, 4)
        Me.tloTitel.Controls.Add(Me.Panel7, 3, 5)
        Me.tloTitel.Controls.Add(Me.Panel2, 1, 3)
        Me.tloTitel.Controls.Add(Me.Panel6, 3, 4)
        Me.tloTitel.Controls.Add(Me.LabelControl10, 0, 1)
        Me.tloTitel.Controls.Add(Me.Panel5, 3, 3)
        Me.tloTitel.Controls.Add(Me.Panel4, 1, 5)
        Me.tloTitel.Controls.Add(Me.LabelControl9, 4, 3)
        Me.tloTitel.Controls.Add(Me.Panel3, 1, 4)
        Me.tloTitel.Controls.Add(Me.LabelControl8, 2, 5)
        Me.tloTitel.Controls.Add(Me.LabelControl7, 2, 4)
        Me.tloTitel.Controls.Add(Me.LabelControl6, 2, 3)
        Me.tloTitel.Controls.Add(Me.LabelControl5, 0, 5)
        Me.tloTitel.Controls.Add(Me.LabelControl3, 0, 4)
        Me.tloTitel.Controls.Add(Me.LabelControl2, 0, 3)
        Me.tloTitel.Controls.Add(Me.lblExpenseMoney, 1, 2)
        Me.tloTitel.Controls.Add(Me.Panel1, 1, 0)
        Me.tloTitel.Controls.Add(Me.LabelControl4, 0, 0)
        Me.tloTitel.Controls.Add(Me.LabelControl1, 0, 2)
        Me.tloTitel.Location = New System.Drawing.Point(0, 0)
        Me.tloTitel.Margin = New System.Windows.Forms.Padding(0)
        Me.tloTitel.Name = "tloTitel"
        Me.tloTitel.RowCount = 6
        Me.tloTitel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tloTitel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.tloTitel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tloTitel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 21.13821!))
        Me.tloTitel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 21.95122!))
        Me.tloTitel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 18.69919!))
        Me.tloTitel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tloTitel.Size = New System.Drawing.Size(931, 130)
        Me.tloTitel.TabIndex = 0
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.lblTotalRate)
        Me.Panel8.Controls.Add(Me.lblTotalSum)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel8.Location = New System.Drawing.Point(749, 80)
        Me.Panel8.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel8.Name = "Panel8"
        Me.tloTitel.SetRowSpan(Me.Panel8, 2)
        Me.Panel8.Size = New System.Drawing.Size(181, 49)
        Me.Panel8.TabIndex = 26
        '
        'lblTotalRate
        '
        Me.lblTotalRate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotalRate.Appearance.BackColor = System.Drawing.Color.White
        Me.lblTotalRate.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblTotalRate.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblTotalRate.Appearance.Options.UseBackColor = True
        Me.lblTotalRate.Appearance.Options.UseFont = True
        Me.lblTotalRate.Appearance.Options.UseForeColor = True
        Me.lblTotalRate.Appearance.Options.UseTextOptions = True
        Me.lblTotalRate.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblTotalRate.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblTotalRate.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblTotalRate.Location = New System.Drawing.Point(115, -1)
        Me.lblTotalRate.Margin = New System.Windows.Forms.Padding(0)
        Me.lblTotalRate.Name = "lblTotalRate"
        Me.lblTotalRate.Size = New System.Drawing.Size(67, 51)
        Me.lblTotalRate.TabIndex = 63
        Me.lblTotalRate.Text = "4     "
        '
        'lblTotalSum
        '
        Me.lblTotalSum.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotalSum.Appearance.BackColor = System.Drawing.Color.White
        Me.lblTotalSum.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblTotalSum.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblTotalSum.Appearance.Options.UseBackColor = True
        Me.lblTotalSum.Appearance.Options.UseFont = True
        Me.lblTotalSum.Appearance.Options.UseForeColor = True
        Me.lblTotalSum.Appearance.Options.UseTextOptions = True
        Me.lblTotalSum.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblTotalSum.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblTotalSum.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblTotalSum.Location = New System.Drawing.Point(-1, -1)
        Me.lblTotalSum.Margin = New System.Windows.Forms.Padding(0)
        Me.lblTotalSum.Name = "lblTotalSum"
        Me.lblTotalSum.Size = New System.Drawing.Size(117, 51)
        Me.lblTotalSum.TabIndex = 61
        Me.lblTotalSum.Text = "4     "
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.lblEtcRate1)
        Me.Panel7.Controls.Add(Me.lblEtcRate2)
        Me.Panel7.Controls.Add(Me.lblEtcSum)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(526, 106)
        Me.Panel7.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(222, 23)
        Me.Panel7.TabIndex = 25
        '
        'lblEtcRate1
        '
        Me.lblEtcRate1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEtcRate1.Appearance.BackColor = System.Drawing.Color.White
        Me.lblEtcRate1.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblEtcRate1.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblEtcRate1.Appearance.Options.UseBackColor = True
        Me.lblEtcRate1.Appearance.Options.UseFont = True
        Me.lblEtcRate1.Appearance.Options.UseForeColor = True
        Me.lblEtcRate1.Appearance.Options.UseTextOptions = True
        Me.lblEtcRate1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblEtcRate1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblEtcRate1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblEtcRate1.Location = New System.Drawing.Point(91, -1)
        Me.lblEtcRate1.Margin = New System.Windows.Forms.Padding(0)
        Me.lblEtcRate1.Name = "lblEtcRate1"
        Me.lblEtcRate1.Size = New System.Drawing.Size(66, 25)
        Me.lblEtcRate1.TabIndex = 63
        Me.lblEtcRate1.Text = "4     "
        '
        'lblEtcRate2
        '
        Me.lblEtcRate2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEtcRate2.Appearance.BackColor = System.Drawing.Color.White
        Me.lblEtcRate2.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblEtcRate2.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblEtcRate2.Appearance.Options.UseBackColor = True
        Me.lblEtcRate2.Appearance.Options.UseFont = True
        Me.lblEtcRate2.Appearance.Options.UseForeColor = True
        Me.lblEtcRate2.Appearance.Options.UseTextOptions = True
        Me.lblEtcRate2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblEtcRate2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblEtcRate2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblEtcRate2.Location = New System.Drawing.Point(156, -1)
        Me.lblEtcRate2.Margin = New System.Windows.Forms.Padding(0)
        Me.lblEtcRate2.Name = "lblEtcRate2"
        Me.lblEtcRate2.Size = New System.Drawing.Size(67, 25)
        Me.lblEtcRate2.TabIndex = 62
        Me.lblEtcRate2.Text = "4     "
        '
        'lblEtcSum
        '
        Me.lblEtcSum.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEtcSum.Appearance.BackColor = System.Drawing.Color.White
        Me.lblEtcSum.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblEtcSum.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblEtcSum.Appearance.Options.UseBackColor = True
        Me.lblEtcSum.Appearance.Options.UseFont = True
        Me.lblEtcSum.Appearance.Options.UseForeColor = True
        Me.lblEtcSum.Appearance.Options.UseTextOptions = True
        Me.lblEtcSum.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblEtcSum.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblEtcSum.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblEtcSum.Location = New System.Drawing.Point(-1, -1)
        Me.lblEtcSum.Margin = New System.Windows.Forms.Padding(0)
        Me.lblEtcSum.Name = "lblEtcSum"
        Me.lblEtcSum.Size = New System.Drawing.Size(93, 25)
        Me.lblEtcSum.TabIndex = 61
        Me.lblEtcSum.Text = "4     "
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblMemberRate1)
        Me.Panel2.Controls.Add(Me.lblMemberRate2)
        Me.Panel2.Controls.Add(Me.lblMemberSum)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(152, 55)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(222, 24)
        Me.Panel2.TabIndex = 20
        '
        'lblMemberRate1
        '
        Me.lblMemberRate1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMemberRate1.Appearance.BackColor = System.Drawing.Color.White
        Me.lblMemberRate1.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblMemberRate1.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblMemberRate1.Appearance.Options.UseBackColor = True
        Me.lblMemberRate1.Appearance.Options.UseFont = True
        Me.lblMemberRate1.Appearance.Options.UseForeColor = True
        Me.lblMemberRate1.Appearance.Options.UseTextOptions = True
        Me.lblMemberRate1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblMemberRate1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblMemberRate1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblMemberRate1.Location = New System.Drawing.Point(91, -1)
        Me.lblMemberRate1.Margin = New System.Windows.Forms.Padding(0)
        Me.lblMemberRate1.Name = "lblMemberRate1"
        Me.lblMemberRate1.Size = New System.Drawing.Size(66, 26)
        Me.lblMemberRate1.TabIndex = 63
        Me.lblMemberRate1.Text = "4     "
        '
        'lblMemberRate2
        '
        Me.lblMemberRate2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMemberRate2.Appearance.BackColor = System.Drawing.Color.White
        Me.lblMemberRate2.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblMemberRate2.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblMemberRate2.Appearance.Options.UseBackColor = True
        Me.lblMemberRate2.Appearance.Options.UseFont = True
        Me.lblMemberRate2.Appearance.Options.UseForeColor = True
        Me.lblMemberRate2.Appearance.Options.UseTextOptions = True
        Me.lblMemberRate2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblMemberRate2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblMemberRate2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblMemberRate2.Location = New System.Drawing.Point(156, -1)
        Me.lblMemberRate2.Margin = New System.Windows.Forms.Padding(0)
        Me.lblMemberRate2.Name = "lblMemberRate2"
        Me.lblMemberRate2.Size = New System.Drawing.Size(67, 26)
        Me.lblMemberRate2.TabIndex = 62
        '
        'lblMemberSum
        '
        Me.lblMemberSum.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMemberSum.Appearance.BackColor = System.Drawing.Color.White
        Me.lblMemberSum.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblMemberSum.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblMemberSum.Appearance.Options.UseBackColor = True
        Me.lblMemberSum.Appearance.Options.UseFont = True
        Me.lblMemberSum.Appearance.Options.UseForeColor = True
        Me.lblMemberSum.Appearance.Options.UseTextOptions = True
        Me.lblMemberSum.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblMemberSum.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblMemberSum.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblMemberSum.Location = New System.Drawing.Point(-1, -1)
        Me.lblMemberSum.Margin = New System.Windows.Forms.Padding(0)
        Me.lblMemberSum.Name = "lblMemberSum"
        Me.lblMemberSum.Size = New System.Drawing.Size(93, 26)
        Me.lblMemberSum.TabIndex = 61
        Me.lblMemberSum.Text = "4     "
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.lblChangeRate1)
        Me.Panel6.Controls.Add(Me.lblChangeRate2)
        Me.Panel6.Controls.Add(Me.lblChangeSum)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(526, 80)
        Me.Panel6.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(222, 25)
        Me.Panel6.TabIndex = 24
        '
        'lblChangeRate1
        '
        Me.lblChangeRate1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblChangeRate1.Appearance.BackColor = System.Drawing.Color.White
        Me.lblChangeRate1.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblChangeRate1.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblChangeRate1.Appearance.Options.UseBackColor = True
        Me.lblChangeRate1.Appearance.Options.UseFont = True
        Me.lblChangeRate1.Appearance.Options.UseForeColor = True
        Me.lblChangeRate1.Appearance.Options.UseTextOptions = True
        Me.lblChangeRate1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblChangeRate1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblChangeRate1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblChangeRate1.Location = New System.Drawing.Point(91, -1)
        Me.lblChangeRate1.Margin = New System.Windows.Forms.Padding(0)
        Me.lblChangeRate1.Name = "lblChangeRate1"
        Me.lblChangeRate1.Size = New System.Drawing.Size(66, 27)
        Me.lblChangeRate1.TabIndex = 63
        Me.lblChangeRate1.Text = "4     "
        '
        'lblChangeRate2
        '
        Me.lblChangeRate2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblChangeRate2.Appearance.BackColor = System.Drawing.Color.White
        Me.lblChangeRate2.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblChangeRate2.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblChangeRate2.Appearance.Options.UseBackColor = True
        Me.lblChangeRate2.Appearance.Options.UseFont = True
        Me.lblChangeRate2.Appearance.Options.UseForeColor = True
        Me.lblChangeRate2.Appearance.Options.UseTextOptions = True
        Me.lblChangeRate2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblChangeRate2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblChangeRate2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblChangeRate2.Location = New System.Drawing.Point(156, -1)
        Me.lblChangeRate2.Margin = New System.Windows.Forms.Padding(0)
        Me.lblChangeRate2.Name = "lblChangeRate2"
        Me.lblChangeRate2.Size = New System.Drawing.Size(67, 27)
        Me.lblChangeRate2.TabIndex = 62
        Me.lblChangeRate2.Text = "4     "
        '
        'lblChangeSum
        '
        Me.lblChangeSum.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblChangeSum.Appearance.BackColor = System.Drawing.Color.White
        Me.lblChangeSum.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblChangeSum.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblChangeSum.Appearance.Options.UseBackColor = True
        Me.lblChangeSum.Appearance.Options.UseFont = True
        Me.lblChangeSum.Appearance.Options.UseForeColor = True
        Me.lblChangeSum.Appearance.Options.UseTextOptions = True
        Me.lblChangeSum.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblChangeSum.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblChangeSum.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblChangeSum.Location = New System.Drawing.Point(-1, -1)
        Me.lblChangeSum.Margin = New System.Windows.Forms.Padding(0)
        Me.lblChangeSum.Name = "lblChangeSum"
        Me.lblChangeSum.Size = New System.Drawing.Size(93, 27)
        Me.lblChangeSum.TabIndex = 61
        Me.lblChangeSum.Text = "4     "
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl10.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl10.Appearance.Options.UseBackColor = True
        Me.LabelControl10.Appearance.Options.UseFont = True
        Me.LabelControl10.Appearance.Options.UseForeColor = True
        Me.LabelControl10.Appearance.Options.UseTextOptions = True
        Me.LabelControl10.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl10.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.tloTitel.SetColumnSpan(Me.LabelControl10, 5)
        Me.LabelControl10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelControl10.Location = New System.Drawing.Point(1, 25)
        Me.LabelControl10.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(929, 5)
        Me.LabelControl10.TabIndex = 60
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.lblFixRate1)
        Me.Panel5.Controls.Add(Me.lblFixRate2)
        Me.Panel5.Controls.Add(Me.lblFixSum)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(526, 55)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(222, 24)
        Me.Panel5.TabIndex = 23
        '
        'lblFixRate1
        '
        Me.lblFixRate1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFixRate1.Appearance.BackColor = System.Drawing.Color.White
        Me.lblFixRate1.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblFixRate1.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblFixRate1.Appearance.Options.UseBackColor = True
        Me.lblFixRate1.Appearance.Options.UseFont = True
        Me.lblFixRate1.Appearance.Options.UseForeColor = True
        Me.lblFixRate1.Appearance.Options.UseTextOptions = True
        Me.lblFixRate1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblFixRate1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblFixRate1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblFixRate1.Location = New System.Drawing.Point(91, -1)
        Me.lblFixRate1.Margin = New System.Windows.Forms.Padding(0)
        Me.lblFixRate1.Name = "lblFixRate1"
        Me.lblFixRate1.Size = New System.Drawing.Size(66, 26)
        Me.lblFixRate1.TabIndex = 63
        Me.lblFixRate1.Text = "4     "
        '
        'lblFixRate2
        '
        Me.lblFixRate2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFixRate2.Appearance.BackColor = System.Drawing.Color.White
        Me.lblFixRate2.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblFixRate2.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblFixRate2.Appearance.Options.UseBackColor = True
        Me.lblFixRate2.Appearance.Options.UseFont = True
        Me.lblFixRate2.Appearance.Options.UseForeColor = True
        Me.lblFixRate2.Appearance.Options.UseTextOptions = True
        Me.lblFixRate2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblFixRate2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblFixRate2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblFixRate2.Location = New System.Drawing.Point(156, -1)
        Me.lblFixRate2.Margin = New System.Windows.Forms.Padding(0)
        Me.lblFixRate2.Name = "lblFixRate2"
        Me.lblFixRate2.Size = New System.Drawing.Size(67, 26)
        Me.lblFixRate2.TabIndex = 62
        Me.lblFixRate2.Text = "4     "
        '
        'lblFixSum
        '
        Me.lblFixSum.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFixSum.Appearance.BackColor = System.Drawing.Color.White
        Me.lblFixSum.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblFixSum.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblFixSum.Appearance.Options.UseBackColor = True
        Me.lblFixSum.Appearance.Options.UseFont = True
        Me.lblFixSum.Appearance.Options.UseForeColor = True
        Me.lblFixSum.Appearance.Options.UseTextOptions = True
        Me.lblFixSum.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblFixSum.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblFixSum.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblFixSum.Location = New System.Drawing.Point(-1, -1)
        Me.lblFixSum.Margin = New System.Windows.Forms.Padding(0)
        Me.lblFixSum.Name = "lblFixSum"
        Me.lblFixSum.Size = New System.Drawing.Size(93, 26)
        Me.lblFixSum.TabIndex = 61
        Me.lblFixSum.Text = "4     "
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.lblLendRate1)
        Me.Panel4.Controls.Add(Me.lblLendRate2)
        Me.Panel4.Controls.Add(Me.lblLendSum)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(152, 106)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(222, 23)
        Me.Panel4.TabIndex = 22
        '
        'lblLendRate1
        '
        Me.lblLendRate1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLendRate1.Appearance.BackColor = System.Drawing.Color.White
        Me.lblLendRate1.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblLendRate1.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblLendRate1.Appearance.Options.UseBackColor = True
        Me.lblLendRate1.Appearance.Options.UseFont = True
        Me.lblLendRate1.Appearance.Options.UseForeColor = True
        Me.lblLendRate1.Appearance.Options.UseTextOptions = True
        Me.lblLendRate1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblLendRate1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblLendRate1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblLendRate1.Location = New System.Drawing.Point(91, -1)
        Me.lblLendRate1.Margin = New System.Windows.Forms.Padding(0)
        Me.lblLendRate1.Name = "lblLendRate1"
        Me.lblLendRate1.Size = New System.Drawing.Size(66, 25)
        Me.lblLendRate1.TabIndex = 63
        Me.lblLendRate1.Text = "4     "
        '
        'lblLendRate2
        '
        Me.lblLendRate2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLendRate2.Appearance.BackColor = System.Drawing.Color.White
        Me.lblLendRate2.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblLendRate2.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblLendRate2.Appearance.Options.UseBackColor = True
        Me.lblLendRate2.Appearance.Options.UseFont = True
        Me.lblLendRate2.Appearance.Options.UseForeColor = True
        Me.lblLendRate2.Appearance.Options.UseTextOptions = True
        Me.lblLendRate2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblLendRate2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblLendRate2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblLendRate2.Location = New System.Drawing.Point(156, -1)
        Me.lblLendRate2.Margin = New System.Windows.Forms.Padding(0)
        Me.lblLendRate2.Name = "lblLendRate2"
        Me.lblLendRate2.Size = New System.Drawing.Size(67, 25)
        Me.lblLendRate2.TabIndex = 62
        Me.lblLendRate2.Text = "4     "
        '
        'lblLendSum
        '
        Me.lblLendSum.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLendSum.Appearance.BackColor = System.Drawing.Color.White
        Me.lblLendSum.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblLendSum.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblLendSum.Appearance.Options.UseBackColor = True
        Me.lblLendSum.Appearance.Options.UseFont = True
        Me.lblLendSum.Appearance.Options.UseForeColor = True
        Me.lblLendSum.Appearance.Options.UseTextOptions = True
        Me.lblLendSum.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblLendSum.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblLendSum.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblLendSum.Location = New System.Drawing.Point(-1, -1)
        Me.lblLendSum.Margin = New System.Windows.Forms.Padding(0)
        Me.lblLendSum.Name = "lblLendSum"
        Me.lblLendSum.Size = New System.Drawing.Size(93, 25)
        Me.lblLendSum.TabIndex = 61
        Me.lblLendSum.Text = "4     "
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl9.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.LabelControl9.Appearance.Options.UseBackColor = True
        Me.LabelControl9.Appearance.Options.UseFont = True
        Me.LabelControl9.Appearance.Options.UseForeColor = True
        Me.LabelControl9.Appearance.Options.UseTextOptions = True
        Me.LabelControl9.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl9.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl9.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.LabelControl9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelControl9.Location = New System.Drawing.Point(749, 55)
        Me.LabelControl9.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(181, 24)
        Me.LabelControl9.TabIndex = 67
        Me.LabelControl9.Text = "경비총합계"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lblBuyRate1)
        Me.Panel3.Controls.Add(Me.lblBuyRate2)
        Me.Panel3.Controls.Add(Me.lblBuySum)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(152, 80)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(222, 25)
        Me.Panel3.TabIndex = 21
        '
        'lblBuyRate1
        '
        Me.lblBuyRate1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblBuyRate1.Appearance.BackColor = System.Drawing.Color.White
        Me.lblBuyRate1.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblBuyRate1.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblBuyRate1.Appearance.Options.UseBackColor = True
        Me.lblBuyRate1.Appearance.Options.UseFont = True
        Me.lblBuyRate1.Appearance.Options.UseForeColor = True
        Me.lblBuyRate1.Appearance.Options.UseTextOptions = True
        Me.lblBuyRate1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblBuyRate1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblBuyRate1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblBuyRate1.Location = New System.Drawing.Point(91, -1)
        Me.lblBuyRate1.Margin = New System.Windows.Forms.Padding(0)
        Me.lblBuyRate1.Name = "lblBuyRate1"
        Me.lblBuyRate1.Size = New System.Drawing.Size(66, 27)
        Me.lblBuyRate1.TabIndex = 63
        Me.lblBuyRate1.Text = "4     "
        '
        'lblBuyRate2
        '
        Me.lblBuyRate2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblBuyRate2.Appearance.BackColor = System.Drawing.Color.White
        Me.lblBuyRate2.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblBuyRate2.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblBuyRate2.Appearance.Options.UseBackColor = True
        Me.lblBuyRate2.Appearance.Options.UseFont = True
        Me.lblBuyRate2.Appearance.Options.UseForeColor = True
        Me.lblBuyRate2.Appearance.Options.UseTextOptions = True
        Me.lblBuyRate2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblBuyRate2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblBuyRate2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblBuyRate2.Location = New System.Drawing.Point(156, -1)
        Me.lblBuyRate2.Margin = New System.Windows.Forms.Padding(0)
        Me.lblBuyRate2.Name = "lblBuyRate2"
        Me.lblBuyRate2.Size = New System.Drawing.Size(67, 27)
        Me.lblBuyRate2.TabIndex = 62
        Me.lblBuyRate2.Text = "4     "
        '
        'lblBuySum
        '
        Me.lblBuySum.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblBuySum.Appearance.BackColor = System.Drawing.Color.White
        Me.lblBuySum.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblBuySum.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblBuySum.Appearance.Options.UseBackColor = True
        Me.lblBuySum.Appearance.Options.UseFont = True
        Me.lblBuySum.Appearance.Options.UseForeColor = True
        Me.lblBuySum.Appearance.Options.UseTextOptions = True
        Me.lblBuySum.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblBuySum.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblBuySum.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblBuySum.Location = New System.Drawing.Point(-1, -1)
        Me.lblBuySum.Margin = New System.Windows.Forms.Padding(0)
        Me.lblBuySum.Name = "lblBuySum"
        Me.lblBuySum.Size = New System.Drawing.Size(93, 27)
        Me.lblBuySum.TabIndex = 61
        Me.lblBuySum.Text = "4     "
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl8.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.LabelControl8.Appearance.Options.UseBackColor = True
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.Appearance.Options.UseForeColor = True
        Me.LabelControl8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl8.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.LabelControl8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelControl8.Location = New System.Drawing.Point(375, 106)
        Me.LabelControl8.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(150, 23)
        Me.LabelControl8.TabIndex = 66
        Me.LabelControl8.Text = "  기타경비 합계"
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl7.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.LabelControl7.Appearance.Options.UseBackColor = True
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Appearance.Options.UseForeColor = True
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl7.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.LabelControl7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelControl7.Location = New System.Drawing.Point(375, 80)
        Me.LabelControl7.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(150, 25)
        Me.LabelControl7.TabIndex = 66
        Me.LabelControl7.Text = "  변동경비 합계"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl6.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.LabelControl6.Appearance.Options.UseBackColor = True
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Appearance.Options.UseForeColor = True
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl6.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.LabelControl6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelControl6.Location = New System.Drawing.Point(375, 55)
        Me.LabelControl6.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(150, 24)
        Me.LabelControl6.TabIndex = 66
        Me.LabelControl6.Text = "  고정경비 합계"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl5.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.LabelControl5.Appearance.Options.UseBackColor = True
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Appearance.Options.UseForeColor = True
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl5.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.LabelControl5.Location = New System.Drawing.Point(1, 106)
        Me.LabelControl5.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(150, 23)
        Me.LabelControl5.TabIndex = 66
        Me.LabelControl5.Text = "  주요경비_임차료 합계"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl3.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.LabelControl3.Appearance.Options.UseBackColor = True
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Appearance.Options.UseForeColor = True
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.LabelControl3.Location = New System.Drawing.Point(1, 80)
        Me.LabelControl3.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(150, 25)
        Me.LabelControl3.TabIndex = 66
        Me.LabelControl3.Text = "  주요경비_매입비 합계"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl2.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.LabelControl2.Appearance.Options.UseBackColor = True
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Appearance.Options.UseForeColor = True
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.LabelControl2.Location = New System.Drawing.Point(1, 55)
        Me.LabelControl2.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(150, 24)
        Me.LabelControl2.TabIndex = 65
        Me.LabelControl2.Text = "  주요경비_인건비 합계"
        '
        'lblExpenseMoney
        '
        Me.lblExpenseMoney.Appearance.BackColor = System.Drawing.Color.White
        Me.lblExpenseMoney.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblExpenseMoney.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblExpenseMoney.Appearance.Options.UseBackColor = True
        Me.lblExpenseMoney.Appearance.Options.UseFont = True
        Me.lblExpenseMoney.Appearance.Options.UseForeColor = True
        Me.lblExpenseMoney.Appearance.Options.UseTextOptions = True
        Me.lblExpenseMoney.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblExpenseMoney.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblExpenseMoney.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.tloTitel.SetColumnSpan(Me.lblExpenseMoney, 4)
        Me.lblExpenseMoney.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblExpenseMoney.Location = New System.Drawing.Point(152, 31)
        Me.lblExpenseMoney.Margin = New System.Windows.Forms.Padding(0)
        Me.lblExpenseMoney.Name = "lblExpenseMoney"
        Me.lblExpenseMoney.Size = New System.Drawing.Size(778, 23)
        Me.lblExpenseMoney.TabIndex = 59
        Me.lblExpenseMoney.Text = "4     "
        '
        'Panel1
        '
        Me.tloTitel.SetColumnSpan(Me.Panel1, 4)
        Me.Panel1.Controls.Add(Me.cmbYear)
        Me.Panel1.Controls.Add(Me.cmbMonth)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(152, 1)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(778, 23)
        Me.Panel1.TabIndex = 67
        '
        'cmbYear
        '
        Me.cmbYear.Location = New System.Drawing.Point(4, 2)
        Me.cmbYear.Name = "cmbYear"
        Me.cmbYear.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.cmbYear.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.cmbYear.Properties.Appearance.Options.UseFont = True
        Me.cmbYear.Properties.Appearance.Options.UseForeColor = True
        Me.cmbYear.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbYear.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbYear.Size = New System.Drawing.Size(94, 20)
        Me.cmbYear.TabIndex = 65
        '
        'cmbMonth
        '
        Me.cmbMonth.Location = New System.Drawing.Point(104, 2)
        Me.cmbMonth.Name = "cmbMonth"
        Me.cmbMonth.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.cmbMonth.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.cmbMonth.Properties.Appearance.Options.UseFont = True
        Me.cmbMonth.Properties.Appearance.Options.UseForeColor = True
        Me.cmbMonth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbMonth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbMonth.Size = New System.Drawing.Size(108, 20)
        Me.cmbMonth.TabIndex = 66
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl4.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.LabelControl4.Appearance.Options.UseBackColor = True
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Appearance.Options.UseForeColor = True
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.LabelControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelControl4.Location = New System.Drawing.Point(1, 1)
        Me.LabelControl4.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(150, 23)
        Me.LabelControl4.TabIndex = 63
        Me.LabelControl4.Text = "  기간"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.LabelControl1.Appearance.Options.UseBackColor = True
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Appearance.Options.UseForeColor = True
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.LabelControl1.Location = New System.Drawing.Point(1, 31)
        Me.LabelControl1.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(150, 23)
        Me.LabelControl1.TabIndex = 64
        Me.LabelControl1.Text = "  매출액"
        '
        'gcLists
        '
        Me.gcLists.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gcLists.Location = New System.Drawing.Point(0, 139)
        Me.gcLists.MainView = Me.gvLists
        Me.gcLists.Name = "gcLists"
        Me.gcLists.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.rilueUpper, Me.riMoney, Me.riRate})
        Me.gcLists.Size = New System.Drawing.Size(935, 543)
        Me.gcLists.TabIndex = 18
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
        Me.gvLists.OptionsView.EnableAppearanceEvenRow = True
        Me.gvLists.OptionsView.EnableAppearanceOddRow = True
        Me.gvLists.OptionsView.ShowDetailButtons = False
        Me.gvLists.OptionsView.ShowGroupedColumns = True
        Me.gvLists.OptionsView.ShowGroupPanel = False
        Me.gvLists.PaintStyleName = "Flat"
        Me.gvLists.RowHeight = 25
        Me.gvLists.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        '
        'rilueUpper
        '
        Me.rilueUpper.AutoHeight = False
        Me.rilueUpper.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.rilueUpper.Name = "rilueUpper"
        '
        'riMoney
        '
        Me.riMoney.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.riMoney.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.riMoney.Appearance.Options.UseFont = True
        Me.riMoney.Appearance.Options.UseForeColor = True
        Me.riMoney.Appearance.Options.UseTextOptions = True
        Me.riMoney.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.riMoney.AutoHeight = False
        Me.riMoney.Mask.EditMask = "n0"
        Me.riMoney.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.riMoney.Mask.UseMaskAsDisplayFormat = True
        Me.riMoney.Name = "riMoney"
        '
        'riRate
        '
        Me.riRate.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.riRate.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.riRate.Appearance.Options.UseFont = True
        Me.riRate.Appearance.Options.UseForeColor = True
        Me.riRate.Appearance.Options.UseTextOptions = True
        Me.riRate.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.riRate.AutoHeight = False
        Me.riRate.Mask.EditMask = "f"
        Me.riRate.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.riRate.Mask.UseMaskAsDisplayFormat = True
        Me.riRate.Name = "riRate"
        '
        'tmrStart
        '
        Me.tmrStart.Interval = 10
        '
        'locTitle
        '
        Me.locTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.locTitle.BackColor = System.Drawing.Color.White
        Me.locTitle.Controls.Add(Me.pnHeader)
        Me.locTitle.Location = New System.Drawing.Point(0, 0)
        Me.locTitle.Margin = New System.Windows.Forms.Padding(0)
        Me.locTitle.Name = "locTitle"
        Me.locTitle.Root = Me.locgTitle
        Me.locTitle.Size = New System.Drawing.Size(935, 135)
        Me.locTitle.TabIndex = 19
        '
        'pnHeader
        '
        Me.pnHeader.Appearance.BackColor = System.Drawing.Color.White
        Me.pnHeader.Appearance.Options.UseBackColor = True
        Me.pnHeader.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnHeader.Controls.Add(Me.tloTitel)
        Me.pnHeader.Location = New System.Drawing.Point(2, 2)
        Me.pnHeader.Margin = New System.Windows.Forms.Padding(0)
        Me.pnHeader.Name = "pnHeader"
        Me.pnHeader.Size = New System.Drawing.Size(931, 131)
        Me.pnHeader.TabIndex = 20
        '
        'locgTitle
        '
        Me.locgTitle.CustomizationFormText = "locgTitle"
        Me.locgTitle.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.locgTitle.GroupBordersVisible = False
        Me.locgTitle.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1})
        Me.locgTitle.Location = New System.Drawing.Point(0, 0)
        Me.locgTitle.Name = "locgTitle"
        Me.locgTitle.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.locgTitle.Size = New System.Drawing.Size(935, 135)
        Me.locgTitle.Spacing = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.locgTitle.Text = "locgTitle"
        Me.locgTitle.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.pnHeader
        Me.LayoutControlItem1.CustomizationFormText = "LayoutControlItem1"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(935, 135)
        Me.LayoutControlItem1.Text = "LayoutControlItem1"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextToControlDistance = 0
        Me.LayoutControlItem1.TextVisible = False
        '
        'ucExpenseRate
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.locTitle)
        Me.Controls.Add(Me.gcLists)
        Me.Name = "ucExpenseRate"
        Me.Size = New System.Drawing.Size(935, 682)
        Me.tloTitel.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.cmbYear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbMonth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcLists, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvLists, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rilueUpper, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.riMoney, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.riRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.locTitle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.locTitle.ResumeLayout(False)
        CType(Me.pnHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnHeader.ResumeLayout(False)
        CType(Me.locgTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tloTitel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Public WithEvents cmbYear As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents cmbMonth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Public WithEvents lblExpenseMoney As DevExpress.XtraEditors.LabelControl
    Public WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Public WithEvents gcLists As DevExpress.XtraGrid.GridControl
    Public WithEvents gvLists As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents tmrStart As System.Windows.Forms.Timer
    Friend WithEvents pnHeader As DevExpress.XtraEditors.PanelControl
    Friend WithEvents locgTitle As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Public WithEvents locTitle As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Public WithEvents lblTotalRate As DevExpress.XtraEditors.LabelControl
    Public WithEvents lblTotalSum As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Public WithEvents lblEtcRate1 As DevExpress.XtraEditors.LabelControl
    Public WithEvents lblEtcRate2 As DevExpress.XtraEditors.LabelControl
    Public WithEvents lblEtcSum As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Public WithEvents lblMemberRate1 As DevExpress.XtraEditors.LabelControl
    Public WithEvents lblMemberRate2 As DevExpress.XtraEditors.LabelControl
    Public WithEvents lblMemberSum As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Public WithEvents lblChangeRate1 As DevExpress.XtraEditors.LabelControl
    Public WithEvents lblChangeRate2 As DevExpress.XtraEditors.LabelControl
    Public WithEvents lblChangeSum As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Public WithEvents lblFixRate1 As DevExpress.XtraEditors.LabelControl
    Public WithEvents lblFixRate2 As DevExpress.XtraEditors.LabelControl
    Public WithEvents lblFixSum As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Public WithEvents lblLendRate1 As DevExpress.XtraEditors.LabelControl
    Public WithEvents lblLendRate2 As DevExpress.XtraEditors.LabelControl
    Public WithEvents lblLendSum As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Public WithEvents lblBuyRate1 As DevExpress.XtraEditors.LabelControl
    Public WithEvents lblBuyRate2 As DevExpress.XtraEditors.LabelControl
    Public WithEvents lblBuySum As DevExpress.XtraEditors.LabelControl
    Friend WithEvents rilueUpper As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents riMoney As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents riRate As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit

End Class
