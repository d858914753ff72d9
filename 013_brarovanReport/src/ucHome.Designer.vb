<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucHome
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucHome))
        Dim XYDiagram1 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram
        Dim Series112 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim SideBySideBarSeriesLabel26 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel
        Dim SeriesPoint171 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("의약품비", New Object() {CType(-200.0R, Object)})
        Dim SideBySideBarSeriesView7 As DevExpress.XtraCharts.SideBySideBarSeriesView = New DevExpress.XtraCharts.SideBySideBarSeriesView
        Dim Series113 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim SideBySideBarSeriesLabel27 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel
        Dim SeriesPoint181 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("보험료", New Object() {CType(-50.0R, Object)})
        Dim SideBySideBarSeriesView8 As DevExpress.XtraCharts.SideBySideBarSeriesView = New DevExpress.XtraCharts.SideBySideBarSeriesView
        Dim Series114 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim SideBySideBarSeriesLabel28 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel
        Dim SeriesPoint191 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("기부금", New Object() {CType(10.0R, Object)})
        Dim SideBySideBarSeriesView9 As DevExpress.XtraCharts.SideBySideBarSeriesView = New DevExpress.XtraCharts.SideBySideBarSeriesView
        Dim SideBySideBarSeriesLabel29 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel
        Dim XYDiagram2 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram
        Dim Series115 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim SideBySideBarSeriesLabel30 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel
        Dim SeriesPoint201 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("인건비", New Object() {CType(70.0R, Object)})
        Dim SideBySideBarSeriesView10 As DevExpress.XtraCharts.SideBySideBarSeriesView = New DevExpress.XtraCharts.SideBySideBarSeriesView
        Dim Series116 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim SideBySideBarSeriesLabel31 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel
        Dim SeriesPoint211 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("소모품비", New Object() {CType(50.0R, Object)})
        Dim SideBySideBarSeriesView11 As DevExpress.XtraCharts.SideBySideBarSeriesView = New DevExpress.XtraCharts.SideBySideBarSeriesView
        Dim Series117 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim SideBySideBarSeriesLabel32 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel
        Dim SeriesPoint221 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("건물관리비", New Object() {CType(20.0R, Object)})
        Dim SideBySideBarSeriesView12 As DevExpress.XtraCharts.SideBySideBarSeriesView = New DevExpress.XtraCharts.SideBySideBarSeriesView
        Dim SideBySideBarSeriesLabel33 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel
        Dim HatchFillOptions1 As DevExpress.XtraCharts.HatchFillOptions = New DevExpress.XtraCharts.HatchFillOptions
        Dim Series111 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim DoughnutSeriesLabel21 As DevExpress.XtraCharts.DoughnutSeriesLabel = New DevExpress.XtraCharts.DoughnutSeriesLabel
        Dim SeriesPoint151 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("inV", New Object() {CType(100.0R, Object)}, 0)
        Dim SeriesPoint161 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("inv", New Object() {CType(0.0R, Object)}, 2)
        Dim DoughnutSeriesView3 As DevExpress.XtraCharts.DoughnutSeriesView = New DevExpress.XtraCharts.DoughnutSeriesView
        Dim DoughnutSeriesLabel22 As DevExpress.XtraCharts.DoughnutSeriesLabel = New DevExpress.XtraCharts.DoughnutSeriesLabel
        Dim DoughnutSeriesView4 As DevExpress.XtraCharts.DoughnutSeriesView = New DevExpress.XtraCharts.DoughnutSeriesView
        Me.pnHLine = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.lblDate = New DevExpress.XtraEditors.LabelControl
        Me.Label4 = New System.Windows.Forms.Label
        Me.bdLeft = New System.Windows.Forms.Panel
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.lblLess3 = New DevExpress.XtraEditors.LabelControl
        Me.lblLess2 = New DevExpress.XtraEditors.LabelControl
        Me.lblLess1 = New DevExpress.XtraEditors.LabelControl
        Me.lblOver3 = New DevExpress.XtraEditors.LabelControl
        Me.lblOver2 = New DevExpress.XtraEditors.LabelControl
        Me.lblOver1 = New DevExpress.XtraEditors.LabelControl
        Me.lblIncome = New DevExpress.XtraEditors.LabelControl
        Me.lblExpense = New DevExpress.XtraEditors.LabelControl
        Me.lblSale = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.lblRate = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.chrtLess = New DevExpress.XtraCharts.ChartControl
        Me.chrtOver = New DevExpress.XtraCharts.ChartControl
        Me.chrtIncome = New DevExpress.XtraCharts.ChartControl
        Me.bdRight = New System.Windows.Forms.TableLayoutPanel
        Me.bdNews = New System.Windows.Forms.Panel
        Me.wbNews = New System.Windows.Forms.WebBrowser
        Me.bdTrend = New System.Windows.Forms.Panel
        Me.wbTrend = New System.Windows.Forms.WebBrowser
        Me.bdSupport = New System.Windows.Forms.Panel
        Me.wbSupport = New System.Windows.Forms.WebBrowser
        Me.tmrStart = New System.Windows.Forms.Timer(Me.components)
        Me.bdLeft.SuspendLayout()
        CType(Me.chrtLess, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XYDiagram1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series112, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesView7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series113, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesView8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series114, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesView9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chrtOver, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XYDiagram2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series115, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesView10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series116, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesView11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series117, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesView12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chrtIncome, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series111, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(DoughnutSeriesLabel21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(DoughnutSeriesView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(DoughnutSeriesLabel22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(DoughnutSeriesView4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bdRight.SuspendLayout()
        Me.bdNews.SuspendLayout()
        Me.bdTrend.SuspendLayout()
        Me.bdSupport.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnHLine
        '
        Me.pnHLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.pnHLine.Location = New System.Drawing.Point(0, 24)
        Me.pnHLine.Name = "pnHLine"
        Me.pnHLine.Size = New System.Drawing.Size(125, 3)
        Me.pnHLine.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(110, Byte), Integer), CType(CType(91, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.Panel1.Location = New System.Drawing.Point(124, 24)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(857, 3)
        Me.Panel1.TabIndex = 1
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(3, 3)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(120, 18)
        Me.LabelControl1.TabIndex = 2
        Me.LabelControl1.Text = "Daily Check List"
        '
        'lblDate
        '
        Me.lblDate.Appearance.Font = New System.Drawing.Font("굴림체", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblDate.Appearance.ForeColor = System.Drawing.Color.Gray
        Me.lblDate.Appearance.Options.UseFont = True
        Me.lblDate.Appearance.Options.UseForeColor = True
        Me.lblDate.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblDate.Location = New System.Drawing.Point(144, 7)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(164, 13)
        Me.lblDate.TabIndex = 3
        Me.lblDate.Text = "2016. 05. 04 (수)"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("굴림체", 11.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(1, Byte), True)
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.Label4.Image = CType(resources.GetObject("Label4.Image"), System.Drawing.Image)
        Me.Label4.Location = New System.Drawing.Point(16, 12)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(236, 17)
        Me.Label4.TabIndex = 11
        '
        'bdLeft
        '
        Me.bdLeft.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bdLeft.BackColor = System.Drawing.Color.White
        Me.bdLeft.Controls.Add(Me.LabelControl6)
        Me.bdLeft.Controls.Add(Me.LabelControl5)
        Me.bdLeft.Controls.Add(Me.lblLess3)
        Me.bdLeft.Controls.Add(Me.lblLess2)
        Me.bdLeft.Controls.Add(Me.lblLess1)
        Me.bdLeft.Controls.Add(Me.lblOver3)
        Me.bdLeft.Controls.Add(Me.lblOver2)
        Me.bdLeft.Controls.Add(Me.lblOver1)
        Me.bdLeft.Controls.Add(Me.lblIncome)
        Me.bdLeft.Controls.Add(Me.lblExpense)
        Me.bdLeft.Controls.Add(Me.lblSale)
        Me.bdLeft.Controls.Add(Me.LabelControl4)
        Me.bdLeft.Controls.Add(Me.LabelControl3)
        Me.bdLeft.Controls.Add(Me.LabelControl2)
        Me.bdLeft.Controls.Add(Me.lblRate)
        Me.bdLeft.Controls.Add(Me.Label9)
        Me.bdLeft.Controls.Add(Me.Panel3)
        Me.bdLeft.Controls.Add(Me.Label10)
        Me.bdLeft.Controls.Add(Me.Label11)
        Me.bdLeft.Controls.Add(Me.Label12)
        Me.bdLeft.Controls.Add(Me.Label8)
        Me.bdLeft.Controls.Add(Me.Panel2)
        Me.bdLeft.Controls.Add(Me.Label7)
        Me.bdLeft.Controls.Add(Me.Label6)
        Me.bdLeft.Controls.Add(Me.Label5)
        Me.bdLeft.Controls.Add(Me.chrtLess)
        Me.bdLeft.Controls.Add(Me.chrtOver)
        Me.bdLeft.Controls.Add(Me.chrtIncome)
        Me.bdLeft.Controls.Add(Me.Label4)
        Me.bdLeft.Location = New System.Drawing.Point(0, 28)
        Me.bdLeft.Name = "bdLeft"
        Me.bdLeft.Size = New System.Drawing.Size(585, 536)
        Me.bdLeft.TabIndex = 12
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("굴림", 8.0!)
        Me.LabelControl6.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(92, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(92, Byte), Integer))
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Appearance.Options.UseForeColor = True
        Me.LabelControl6.Location = New System.Drawing.Point(434, 337)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(43, 11)
        Me.LabelControl6.TabIndex = 39
        Me.LabelControl6.Text = "(단위:%)"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("굴림", 8.0!)
        Me.LabelControl5.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(92, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(92, Byte), Integer))
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Appearance.Options.UseForeColor = True
        Me.LabelControl5.Location = New System.Drawing.Point(434, 520)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(43, 11)
        Me.LabelControl5.TabIndex = 38
        Me.LabelControl5.Text = "(단위:%)"
        '
        'lblLess3
        '
        Me.lblLess3.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblLess3.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblLess3.Appearance.Options.UseFont = True
        Me.lblLess3.Appearance.Options.UseForeColor = True
        Me.lblLess3.Appearance.Options.UseTextOptions = True
        Me.lblLess3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblLess3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblLess3.Location = New System.Drawing.Point(434, 487)
        Me.lblLess3.Name = "lblLess3"
        Me.lblLess3.Size = New System.Drawing.Size(119, 15)
        Me.lblLess3.TabIndex = 37
        Me.lblLess3.Text = "0원"
        '
        'lblLess2
        '
        Me.lblLess2.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblLess2.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblLess2.Appearance.Options.UseFont = True
        Me.lblLess2.Appearance.Options.UseForeColor = True
        Me.lblLess2.Appearance.Options.UseTextOptions = True
        Me.lblLess2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblLess2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblLess2.Location = New System.Drawing.Point(434, 456)
        Me.lblLess2.Name = "lblLess2"
        Me.lblLess2.Size = New System.Drawing.Size(119, 15)
        Me.lblLess2.TabIndex = 36
        Me.lblLess2.Text = "0"
        '
        'lblLess1
        '
        Me.lblLess1.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblLess1.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblLess1.Appearance.Options.UseFont = True
        Me.lblLess1.Appearance.Options.UseForeColor = True
        Me.lblLess1.Appearance.Options.UseTextOptions = True
        Me.lblLess1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblLess1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblLess1.Location = New System.Drawing.Point(434, 425)
        Me.lblLess1.Name = "lblLess1"
        Me.lblLess1.Size = New System.Drawing.Size(119, 15)
        Me.lblLess1.TabIndex = 35
        Me.lblLess1.Text = "0"
        '
        'lblOver3
        '
        Me.lblOver3.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblOver3.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblOver3.Appearance.Options.UseFont = True
        Me.lblOver3.Appearance.Options.UseForeColor = True
        Me.lblOver3.Appearance.Options.UseTextOptions = True
        Me.lblOver3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblOver3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblOver3.Location = New System.Drawing.Point(434, 301)
        Me.lblOver3.Name = "lblOver3"
        Me.lblOver3.Size = New System.Drawing.Size(119, 15)
        Me.lblOver3.TabIndex = 34
        Me.lblOver3.Text = "0"
        '
        'lblOver2
        '
        Me.lblOver2.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblOver2.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblOver2.Appearance.Options.UseFont = True
        Me.lblOver2.Appearance.Options.UseForeColor = True
        Me.lblOver2.Appearance.Options.UseTextOptions = True
        Me.lblOver2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblOver2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblOver2.Location = New System.Drawing.Point(434, 270)
        Me.lblOver2.Name = "lblOver2"
        Me.lblOver2.Size = New System.Drawing.Size(119, 15)
        Me.lblOver2.TabIndex = 33
        Me.lblOver2.Text = "0"
        '
        'lblOver1
        '
        Me.lblOver1.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblOver1.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblOver1.Appearance.Options.UseFont = True
        Me.lblOver1.Appearance.Options.UseForeColor = True
        Me.lblOver1.Appearance.Options.UseTextOptions = True
        Me.lblOver1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblOver1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblOver1.Location = New System.Drawing.Point(434, 239)
        Me.lblOver1.Name = "lblOver1"
        Me.lblOver1.Size = New System.Drawing.Size(119, 15)
        Me.lblOver1.TabIndex = 32
        Me.lblOver1.Text = "0"
        '
        'lblIncome
        '
        Me.lblIncome.Appearance.Font = New System.Drawing.Font("맑은 고딕", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblIncome.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblIncome.Appearance.Options.UseFont = True
        Me.lblIncome.Appearance.Options.UseForeColor = True
        Me.lblIncome.Appearance.Options.UseTextOptions = True
        Me.lblIncome.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblIncome.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblIncome.Location = New System.Drawing.Point(280, 119)
        Me.lblIncome.Name = "lblIncome"
        Me.lblIncome.Size = New System.Drawing.Size(119, 17)
        Me.lblIncome.TabIndex = 31
        Me.lblIncome.Text = "\0"
        '
        'lblExpense
        '
        Me.lblExpense.Appearance.Font = New System.Drawing.Font("맑은 고딕", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblExpense.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblExpense.Appearance.Options.UseFont = True
        Me.lblExpense.Appearance.Options.UseForeColor = True
        Me.lblExpense.Appearance.Options.UseTextOptions = True
        Me.lblExpense.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblExpense.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblExpense.Location = New System.Drawing.Point(280, 96)
        Me.lblExpense.Name = "lblExpense"
        Me.lblExpense.Size = New System.Drawing.Size(119, 17)
        Me.lblExpense.TabIndex = 30
        Me.lblExpense.Text = "\0"
        '
        'lblSale
        '
        Me.lblSale.Appearance.Font = New System.Drawing.Font("맑은 고딕", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblSale.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblSale.Appearance.Options.UseFont = True
        Me.lblSale.Appearance.Options.UseForeColor = True
        Me.lblSale.Appearance.Options.UseTextOptions = True
        Me.lblSale.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblSale.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblSale.Location = New System.Drawing.Point(280, 70)
        Me.lblSale.Name = "lblSale"
        Me.lblSale.Size = New System.Drawing.Size(119, 17)
        Me.lblSale.TabIndex = 29
        Me.lblSale.Text = "\0"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("맑은 고딕", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl4.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Appearance.Options.UseForeColor = True
        Me.LabelControl4.Location = New System.Drawing.Point(227, 119)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(39, 17)
        Me.LabelControl4.TabIndex = 28
        Me.LabelControl4.Text = "소득 : "
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("맑은 고딕", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl3.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Appearance.Options.UseForeColor = True
        Me.LabelControl3.Location = New System.Drawing.Point(227, 95)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(39, 17)
        Me.LabelControl3.TabIndex = 27
        Me.LabelControl3.Text = "비용 : "
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("맑은 고딕", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl2.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Appearance.Options.UseForeColor = True
        Me.LabelControl2.Location = New System.Drawing.Point(227, 70)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(39, 17)
        Me.LabelControl2.TabIndex = 26
        Me.LabelControl2.Text = "매출 : "
        '
        'lblRate
        '
        Me.lblRate.BackColor = System.Drawing.Color.White
        Me.lblRate.Font = New System.Drawing.Font("맑은 고딕", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblRate.Location = New System.Drawing.Point(70, 88)
        Me.lblRate.Margin = New System.Windows.Forms.Padding(0)
        Me.lblRate.Name = "lblRate"
        Me.lblRate.Size = New System.Drawing.Size(75, 29)
        Me.lblRate.TabIndex = 25
        Me.lblRate.Text = "-176.8%"
        Me.lblRate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("굴림체", 11.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(1, Byte), True)
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.Label9.Image = CType(resources.GetObject("Label9.Image"), System.Drawing.Image)
        Me.Label9.Location = New System.Drawing.Point(16, 369)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(236, 17)
        Me.Label9.TabIndex = 24
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Gray
        Me.Panel3.Location = New System.Drawing.Point(32, 414)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(553, 2)
        Me.Panel3.TabIndex = 23
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(446, 398)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(67, 15)
        Me.Label10.TabIndex = 22
        Me.Label10.Text = "예상부족금"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(122, 398)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(111, 15)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "목표 대비 지출현황"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(40, 398)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(55, 15)
        Me.Label12.TabIndex = 20
        Me.Label12.Text = "계정과목"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("굴림체", 11.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(1, Byte), True)
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.Label8.Image = CType(resources.GetObject("Label8.Image"), System.Drawing.Image)
        Me.Label8.Location = New System.Drawing.Point(16, 180)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(236, 17)
        Me.Label8.TabIndex = 19
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Gray
        Me.Panel2.Location = New System.Drawing.Point(32, 228)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(553, 2)
        Me.Panel2.TabIndex = 18
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(446, 211)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(67, 15)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "예상과다금"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(122, 211)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(111, 15)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "목표 대비 지출현황"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(40, 211)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 15)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "계정과목"
        '
        'chrtLess
        '
        Me.chrtLess.BorderOptions.Color = System.Drawing.Color.White
        XYDiagram1.AxisX.GridLines.Visible = True
        XYDiagram1.AxisX.Label.Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        XYDiagram1.AxisX.Label.TextColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        XYDiagram1.AxisX.Range.ScrollingRange.SideMarginsEnabled = True
        XYDiagram1.AxisX.Range.SideMarginsEnabled = True
        XYDiagram1.AxisX.Reverse = True
        XYDiagram1.AxisX.VisibleInPanesSerializable = "-1"
        XYDiagram1.AxisY.GridLines.Visible = False
        XYDiagram1.AxisY.Range.ScrollingRange.SideMarginsEnabled = True
        XYDiagram1.AxisY.Range.SideMarginsEnabled = True
        XYDiagram1.AxisY.VisibleInPanesSerializable = "-1"
        XYDiagram1.DefaultPane.BackColor = System.Drawing.Color.White
        XYDiagram1.DefaultPane.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Solid
        XYDiagram1.Margins.Bottom = 0
        XYDiagram1.Margins.Left = 0
        XYDiagram1.Margins.Right = 0
        XYDiagram1.Margins.Top = 0
        XYDiagram1.Rotated = True
        Me.chrtLess.Diagram = XYDiagram1
        Me.chrtLess.Legend.Visible = False
        Me.chrtLess.Location = New System.Drawing.Point(42, 415)
        Me.chrtLess.Name = "chrtLess"
        Me.chrtLess.Padding.Bottom = 0
        Me.chrtLess.Padding.Left = 0
        Me.chrtLess.Padding.Right = 0
        Me.chrtLess.Padding.Top = 0
        SideBySideBarSeriesLabel26.LineVisible = True
        SideBySideBarSeriesLabel26.Visible = False
        Series112.Label = SideBySideBarSeriesLabel26
        Series112.Name = "Series 1"
        Series112.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint171})
        SideBySideBarSeriesView7.Color = System.Drawing.Color.FromArgb(CType(CType(110, Byte), Integer), CType(CType(91, Byte), Integer), CType(CType(37, Byte), Integer))
        SideBySideBarSeriesView7.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Solid
        Series112.View = SideBySideBarSeriesView7
        SideBySideBarSeriesLabel27.LineVisible = True
        SideBySideBarSeriesLabel27.Visible = False
        Series113.Label = SideBySideBarSeriesLabel27
        Series113.Name = "Series 2"
        Series113.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint181})
        SideBySideBarSeriesView8.Color = System.Drawing.Color.FromArgb(CType(CType(110, Byte), Integer), CType(CType(91, Byte), Integer), CType(CType(37, Byte), Integer))
        SideBySideBarSeriesView8.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Solid
        Series113.View = SideBySideBarSeriesView8
        SideBySideBarSeriesLabel28.LineVisible = True
        SideBySideBarSeriesLabel28.Visible = False
        Series114.Label = SideBySideBarSeriesLabel28
        Series114.Name = "Series 3"
        Series114.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint191})
        SideBySideBarSeriesView9.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(0, Byte), Integer))
        SideBySideBarSeriesView9.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Solid
        Series114.View = SideBySideBarSeriesView9
        Me.chrtLess.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series112, Series113, Series114}
        SideBySideBarSeriesLabel29.LineVisible = True
        Me.chrtLess.SeriesTemplate.Label = SideBySideBarSeriesLabel29
        Me.chrtLess.Size = New System.Drawing.Size(386, 120)
        Me.chrtLess.TabIndex = 14
        '
        'chrtOver
        '
        Me.chrtOver.AppearanceName = "Light"
        Me.chrtOver.BorderOptions.Visible = False
        XYDiagram2.AxisX.GridLines.Visible = True
        XYDiagram2.AxisX.Label.Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        XYDiagram2.AxisX.Label.TextColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        XYDiagram2.AxisX.Range.ScrollingRange.SideMarginsEnabled = True
        XYDiagram2.AxisX.Range.SideMarginsEnabled = True
        XYDiagram2.AxisX.Reverse = True
        XYDiagram2.AxisX.VisibleInPanesSerializable = "-1"
        XYDiagram2.AxisY.GridLines.Visible = False
        XYDiagram2.AxisY.Range.ScrollingRange.SideMarginsEnabled = True
        XYDiagram2.AxisY.Range.SideMarginsEnabled = True
        XYDiagram2.AxisY.VisibleInPanesSerializable = "-1"
        XYDiagram2.DefaultPane.EnableAxisXScrolling = DevExpress.Utils.DefaultBoolean.[False]
        XYDiagram2.DefaultPane.EnableAxisXZooming = DevExpress.Utils.DefaultBoolean.[False]
        XYDiagram2.DefaultPane.EnableAxisYScrolling = DevExpress.Utils.DefaultBoolean.[False]
        XYDiagram2.DefaultPane.EnableAxisYZooming = DevExpress.Utils.DefaultBoolean.[False]
        XYDiagram2.Margins.Bottom = 0
        XYDiagram2.Margins.Left = 0
        XYDiagram2.Margins.Right = 0
        XYDiagram2.Margins.Top = 0
        XYDiagram2.Rotated = True
        Me.chrtOver.Diagram = XYDiagram2
        Me.chrtOver.Legend.AlignmentVertical = DevExpress.XtraCharts.LegendAlignmentVertical.Center
        Me.chrtOver.Legend.EquallySpacedItems = False
        Me.chrtOver.Legend.Visible = False
        Me.chrtOver.Location = New System.Drawing.Point(42, 229)
        Me.chrtOver.Name = "chrtOver"
        Me.chrtOver.Padding.Bottom = 0
        Me.chrtOver.Padding.Left = 0
        Me.chrtOver.Padding.Right = 0
        Me.chrtOver.Padding.Top = 0
        Me.chrtOver.PaletteBaseColorNumber = 1
        Me.chrtOver.PaletteName = "2color"
        Me.chrtOver.PaletteRepository.Add("2color", New DevExpress.XtraCharts.Palette("2color", DevExpress.XtraCharts.PaletteScaleMode.Scale, New DevExpress.XtraCharts.PaletteEntry() {New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(0, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(110, Byte), Integer), CType(CType(91, Byte), Integer), CType(CType(37, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(110, Byte), Integer), CType(CType(91, Byte), Integer), CType(CType(37, Byte), Integer)))}))
        SideBySideBarSeriesLabel30.LineVisible = True
        SideBySideBarSeriesLabel30.Visible = False
        Series115.Label = SideBySideBarSeriesLabel30
        Series115.Name = "Series 1"
        Series115.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint201})
        Series115.SeriesPointsSorting = DevExpress.XtraCharts.SortingMode.Descending
        Series115.SeriesPointsSortingKey = DevExpress.XtraCharts.SeriesPointKey.Value_1
        SideBySideBarSeriesView10.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(0, Byte), Integer))
        SideBySideBarSeriesView10.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Solid
        Series115.View = SideBySideBarSeriesView10
        SideBySideBarSeriesLabel31.LineVisible = True
        SideBySideBarSeriesLabel31.Visible = False
        Series116.Label = SideBySideBarSeriesLabel31
        Series116.Name = "Series 2"
        Series116.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint211})
        Series116.SeriesPointsSorting = DevExpress.XtraCharts.SortingMode.Descending
        Series116.SeriesPointsSortingKey = DevExpress.XtraCharts.SeriesPointKey.Value_1
        SideBySideBarSeriesView11.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(0, Byte), Integer))
        SideBySideBarSeriesView11.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Solid
        Series116.View = SideBySideBarSeriesView11
        SideBySideBarSeriesLabel32.LineVisible = True
        SideBySideBarSeriesLabel32.Visible = False
        Series117.Label = SideBySideBarSeriesLabel32
        Series117.Name = "Series 3"
        Series117.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint221})
        Series117.SeriesPointsSorting = DevExpress.XtraCharts.SortingMode.Descending
        Series117.SeriesPointsSortingKey = DevExpress.XtraCharts.SeriesPointKey.Value_1
        SideBySideBarSeriesView12.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(0, Byte), Integer))
        SideBySideBarSeriesView12.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Solid
        Series117.View = SideBySideBarSeriesView12
        Me.chrtOver.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series115, Series116, Series117}
        SideBySideBarSeriesLabel33.LineVisible = True
        Me.chrtOver.SeriesTemplate.Label = SideBySideBarSeriesLabel33
        Me.chrtOver.Size = New System.Drawing.Size(386, 120)
        Me.chrtOver.TabIndex = 13
        '
        'chrtIncome
        '
        Me.chrtIncome.BorderOptions.Visible = False
        Me.chrtIncome.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Hatch
        HatchFillOptions1.HatchStyle = System.Drawing.Drawing2D.HatchStyle.Cross
        Me.chrtIncome.FillStyle.Options = HatchFillOptions1
        Me.chrtIncome.Legend.AlignmentHorizontal = DevExpress.XtraCharts.LegendAlignmentHorizontal.Center
        Me.chrtIncome.Legend.AlignmentVertical = DevExpress.XtraCharts.LegendAlignmentVertical.Center
        Me.chrtIncome.Legend.Antialiasing = True
        Me.chrtIncome.Legend.Border.Visible = False
        Me.chrtIncome.Legend.Font = New System.Drawing.Font("굴림체", 15.0!, System.Drawing.FontStyle.Bold)
        Me.chrtIncome.Legend.Visible = False
        Me.chrtIncome.Location = New System.Drawing.Point(42, 36)
        Me.chrtIncome.Name = "chrtIncome"
        Me.chrtIncome.PaletteName = "palPlus"
        Me.chrtIncome.PaletteRepository.Add("palMinus", New DevExpress.XtraCharts.Palette("palMinus", DevExpress.XtraCharts.PaletteScaleMode.Scale, New DevExpress.XtraCharts.PaletteEntry() {New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(209, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(209, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(209, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(209, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(110, Byte), Integer), CType(CType(91, Byte), Integer), CType(CType(37, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(110, Byte), Integer), CType(CType(91, Byte), Integer), CType(CType(37, Byte), Integer)))}))
        Me.chrtIncome.PaletteRepository.Add("palPlus", New DevExpress.XtraCharts.Palette("palPlus", DevExpress.XtraCharts.PaletteScaleMode.Scale, New DevExpress.XtraCharts.PaletteEntry() {New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(0, Byte), Integer)))}))
        DoughnutSeriesLabel21.LineVisible = True
        DoughnutSeriesLabel21.Visible = False
        Series111.Label = DoughnutSeriesLabel21
        Series111.Name = "Series 1"
        Series111.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint151, SeriesPoint161})
        DoughnutSeriesView3.Border.Visible = False
        DoughnutSeriesView3.HoleRadiusPercent = 70
        DoughnutSeriesView3.Rotation = 90
        DoughnutSeriesView3.RuntimeExploding = False
        Series111.View = DoughnutSeriesView3
        Me.chrtIncome.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series111}
        DoughnutSeriesLabel22.LineVisible = True
        Me.chrtIncome.SeriesTemplate.Label = DoughnutSeriesLabel22
        DoughnutSeriesView4.RuntimeExploding = False
        Me.chrtIncome.SeriesTemplate.View = DoughnutSeriesView4
        Me.chrtIncome.Size = New System.Drawing.Size(130, 130)
        Me.chrtIncome.TabIndex = 12
        '
        'bdRight
        '
        Me.bdRight.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bdRight.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.bdRight.ColumnCount = 1
        Me.bdRight.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.bdRight.Controls.Add(Me.bdNews, 0, 0)
        Me.bdRight.Controls.Add(Me.bdTrend, 0, 1)
        Me.bdRight.Controls.Add(Me.bdSupport, 0, 2)
        Me.bdRight.Location = New System.Drawing.Point(585, 27)
        Me.bdRight.Name = "bdRight"
        Me.bdRight.RowCount = 3
        Me.bdRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.bdRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.bdRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.bdRight.Size = New System.Drawing.Size(396, 537)
        Me.bdRight.TabIndex = 13
        '
        'bdNews
        '
        Me.bdNews.BackColor = System.Drawing.Color.White
        Me.bdNews.Controls.Add(Me.wbNews)
        Me.bdNews.Dock = System.Windows.Forms.DockStyle.Fill
        Me.bdNews.Location = New System.Drawing.Point(4, 4)
        Me.bdNews.Name = "bdNews"
        Me.bdNews.Size = New System.Drawing.Size(388, 200)
        Me.bdNews.TabIndex = 0
        '
        'wbNews
        '
        Me.wbNews.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.wbNews.Location = New System.Drawing.Point(3, 3)
        Me.wbNews.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbNews.Name = "wbNews"
        Me.wbNews.Size = New System.Drawing.Size(381, 194)
        Me.wbNews.TabIndex = 0
        Me.wbNews.Url = New System.Uri("", System.UriKind.Relative)
        '
        'bdTrend
        '
        Me.bdTrend.Controls.Add(Me.wbTrend)
        Me.bdTrend.Dock = System.Windows.Forms.DockStyle.Fill
        Me.bdTrend.Location = New System.Drawing.Point(4, 211)
        Me.bdTrend.Name = "bdTrend"
        Me.bdTrend.Size = New System.Drawing.Size(388, 200)
        Me.bdTrend.TabIndex = 1
        '
        'wbTrend
        '
        Me.wbTrend.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.wbTrend.Location = New System.Drawing.Point(3, 3)
        Me.wbTrend.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbTrend.Name = "wbTrend"
        Me.wbTrend.Size = New System.Drawing.Size(381, 194)
        Me.wbTrend.TabIndex = 14
        '
        'bdSupport
        '
        Me.bdSupport.Controls.Add(Me.wbSupport)
        Me.bdSupport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.bdSupport.Location = New System.Drawing.Point(4, 418)
        Me.bdSupport.Name = "bdSupport"
        Me.bdSupport.Size = New System.Drawing.Size(388, 115)
        Me.bdSupport.TabIndex = 2
        '
        'wbSupport
        '
        Me.wbSupport.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.wbSupport.Location = New System.Drawing.Point(3, 3)
        Me.wbSupport.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbSupport.Name = "wbSupport"
        Me.wbSupport.ScrollBarsEnabled = False
        Me.wbSupport.Size = New System.Drawing.Size(381, 109)
        Me.wbSupport.TabIndex = 14
        '
        'tmrStart
        '
        '
        'ucHome
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.bdRight)
        Me.Controls.Add(Me.bdLeft)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnHLine)
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.Name = "ucHome"
        Me.Size = New System.Drawing.Size(981, 564)
        Me.bdLeft.ResumeLayout(False)
        Me.bdLeft.PerformLayout()
        CType(XYDiagram1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesView7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series112, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesView8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series113, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesView9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series114, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chrtLess, System.ComponentModel.ISupportInitialize).EndInit()
        CType(XYDiagram2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesView10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series115, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesView11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series116, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesView12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series117, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chrtOver, System.ComponentModel.ISupportInitialize).EndInit()
        CType(DoughnutSeriesLabel21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(DoughnutSeriesView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series111, System.ComponentModel.ISupportInitialize).EndInit()
        CType(DoughnutSeriesLabel22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(DoughnutSeriesView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chrtIncome, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bdRight.ResumeLayout(False)
        Me.bdNews.ResumeLayout(False)
        Me.bdTrend.ResumeLayout(False)
        Me.bdSupport.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnHLine As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDate As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents bdLeft As System.Windows.Forms.Panel
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblRate As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chrtLess As DevExpress.XtraCharts.ChartControl
    Friend WithEvents chrtOver As DevExpress.XtraCharts.ChartControl
    Friend WithEvents chrtIncome As DevExpress.XtraCharts.ChartControl
    Friend WithEvents bdRight As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents bdNews As System.Windows.Forms.Panel
    Friend WithEvents wbNews As System.Windows.Forms.WebBrowser
    Friend WithEvents bdTrend As System.Windows.Forms.Panel
    Friend WithEvents wbTrend As System.Windows.Forms.WebBrowser
    Friend WithEvents bdSupport As System.Windows.Forms.Panel
    Friend WithEvents wbSupport As System.Windows.Forms.WebBrowser
    Friend WithEvents lblOver1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblIncome As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblExpense As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSale As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblLess3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblLess2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblLess1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblOver3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblOver2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tmrStart As System.Windows.Forms.Timer
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl

End Class
