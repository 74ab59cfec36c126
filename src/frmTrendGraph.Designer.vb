<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTrendGraph
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series
        Dim Title1 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title
        Dim Title2 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.pnlPeriod = New System.Windows.Forms.Panel
        Me.cmbPeriod = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.pnlWidth = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.pnlRange = New System.Windows.Forms.Panel
        Me.cmbRange = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.pnlRangeMax = New System.Windows.Forms.Panel
        Me.cmbMax = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.pnlRangeMin = New System.Windows.Forms.Panel
        Me.cmbMin = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.cmbAutoDisp = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.chtTrend = New System.Windows.Forms.DataVisualization.Charting.Chart
        Me.DsWeatherData = New EnviroMonitor.dsWeatherData
        Me.DtWeatherDataBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ltvData = New System.Windows.Forms.ListView
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblModel = New System.Windows.Forms.Label
        Me.lblDateTime = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.cmbLineWidth = New System.Windows.Forms.ComboBox
        Me.TableLayoutPanel1.SuspendLayout()
        Me.pnlPeriod.SuspendLayout()
        Me.pnlWidth.SuspendLayout()
        Me.pnlRange.SuspendLayout()
        Me.pnlRangeMax.SuspendLayout()
        Me.pnlRangeMin.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.chtTrend, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsWeatherData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DtWeatherDataBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 9
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 130.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 130.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 130.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 130.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 210.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 85.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.pnlPeriod, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.pnlWidth, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.pnlRange, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.pnlRangeMax, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.pnlRangeMin, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 8, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 7, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 5, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 532)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1018, 40)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'pnlPeriod
        '
        Me.pnlPeriod.Controls.Add(Me.cmbPeriod)
        Me.pnlPeriod.Controls.Add(Me.Label1)
        Me.pnlPeriod.Location = New System.Drawing.Point(3, 3)
        Me.pnlPeriod.Name = "pnlPeriod"
        Me.pnlPeriod.Size = New System.Drawing.Size(150, 34)
        Me.pnlPeriod.TabIndex = 7
        '
        'cmbPeriod
        '
        Me.cmbPeriod.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbPeriod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPeriod.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbPeriod.FormattingEnabled = True
        Me.cmbPeriod.Items.AddRange(New Object() {"10分間", " 1時間", " 3時間", " 6時間", "12時間", "24時間"})
        Me.cmbPeriod.Location = New System.Drawing.Point(40, 0)
        Me.cmbPeriod.Name = "cmbPeriod"
        Me.cmbPeriod.Size = New System.Drawing.Size(110, 32)
        Me.cmbPeriod.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.cmbPeriod, "表示時間")
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 34)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "表示" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "時間"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlWidth
        '
        Me.pnlWidth.Controls.Add(Me.cmbLineWidth)
        Me.pnlWidth.Controls.Add(Me.Label2)
        Me.pnlWidth.Location = New System.Drawing.Point(163, 3)
        Me.pnlWidth.Name = "pnlWidth"
        Me.pnlWidth.Size = New System.Drawing.Size(111, 34)
        Me.pnlWidth.TabIndex = 8
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 34)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "線の" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "太さ"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlRange
        '
        Me.pnlRange.Controls.Add(Me.cmbRange)
        Me.pnlRange.Controls.Add(Me.Label3)
        Me.pnlRange.Location = New System.Drawing.Point(293, 3)
        Me.pnlRange.Name = "pnlRange"
        Me.pnlRange.Size = New System.Drawing.Size(120, 34)
        Me.pnlRange.TabIndex = 9
        '
        'cmbRange
        '
        Me.cmbRange.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbRange.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRange.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbRange.FormattingEnabled = True
        Me.cmbRange.Items.AddRange(New Object() {"自動", "固定"})
        Me.cmbRange.Location = New System.Drawing.Point(40, 0)
        Me.cmbRange.Name = "cmbRange"
        Me.cmbRange.Size = New System.Drawing.Size(80, 32)
        Me.cmbRange.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.cmbRange, "縦軸のレンジ種別")
        '
        'Label3
        '
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 34)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "縦軸" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "レンジ"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlRangeMax
        '
        Me.pnlRangeMax.Controls.Add(Me.cmbMax)
        Me.pnlRangeMax.Controls.Add(Me.Label4)
        Me.pnlRangeMax.Location = New System.Drawing.Point(423, 3)
        Me.pnlRangeMax.Name = "pnlRangeMax"
        Me.pnlRangeMax.Size = New System.Drawing.Size(124, 34)
        Me.pnlRangeMax.TabIndex = 10
        '
        'cmbMax
        '
        Me.cmbMax.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbMax.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMax.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbMax.FormattingEnabled = True
        Me.cmbMax.Location = New System.Drawing.Point(40, 0)
        Me.cmbMax.Name = "cmbMax"
        Me.cmbMax.Size = New System.Drawing.Size(84, 32)
        Me.cmbMax.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.cmbMax, "縦軸の最大")
        '
        'Label4
        '
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 34)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "縦軸" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "上限"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlRangeMin
        '
        Me.pnlRangeMin.Controls.Add(Me.cmbMin)
        Me.pnlRangeMin.Controls.Add(Me.Label5)
        Me.pnlRangeMin.Location = New System.Drawing.Point(553, 3)
        Me.pnlRangeMin.Name = "pnlRangeMin"
        Me.pnlRangeMin.Size = New System.Drawing.Size(124, 34)
        Me.pnlRangeMin.TabIndex = 11
        '
        'cmbMin
        '
        Me.cmbMin.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbMin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMin.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbMin.FormattingEnabled = True
        Me.cmbMin.Location = New System.Drawing.Point(40, 0)
        Me.cmbMin.Name = "cmbMin"
        Me.cmbMin.Size = New System.Drawing.Size(84, 32)
        Me.cmbMin.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.cmbMin, "縦軸の最小")
        '
        'Label5
        '
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label5.Location = New System.Drawing.Point(0, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 34)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "縦軸" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "下限"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(942, 4)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 32)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "閉じる"
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(906, 9)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(24, 21)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        Me.OK_Button.Visible = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.cmbAutoDisp)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Location = New System.Drawing.Point(683, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(200, 34)
        Me.Panel3.TabIndex = 12
        '
        'cmbAutoDisp
        '
        Me.cmbAutoDisp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbAutoDisp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAutoDisp.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbAutoDisp.FormattingEnabled = True
        Me.cmbAutoDisp.Items.AddRange(New Object() {"しない", "5秒毎切替", "10秒毎切替"})
        Me.cmbAutoDisp.Location = New System.Drawing.Point(40, 0)
        Me.cmbAutoDisp.Name = "cmbAutoDisp"
        Me.cmbAutoDisp.Size = New System.Drawing.Size(160, 32)
        Me.cmbAutoDisp.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.cmbAutoDisp, "巡回表示")
        '
        'Label6
        '
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label6.Location = New System.Drawing.Point(0, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 34)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "巡回" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "表示"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chtTrend
        '
        Me.chtTrend.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.chtTrend.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom
        Me.chtTrend.BackSecondaryColor = System.Drawing.Color.White
        ChartArea1.AxisX.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Seconds
        ChartArea1.AxisX.IsLabelAutoFit = False
        ChartArea1.AxisX.IsMarginVisible = False
        ChartArea1.AxisX.IsStartedFromZero = False
        ChartArea1.AxisX.LabelStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea1.AxisX.LabelStyle.Format = "HH:mm"
        ChartArea1.AxisX.LabelStyle.Interval = 1.0R
        ChartArea1.AxisX.LabelStyle.IntervalOffsetType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Minutes
        ChartArea1.AxisX.LabelStyle.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Minutes
        ChartArea1.AxisX.MajorGrid.Interval = 1.0R
        ChartArea1.AxisX.MajorGrid.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Minutes
        ChartArea1.AxisX.MajorTickMark.Interval = 1.0R
        ChartArea1.AxisX.MajorTickMark.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Minutes
        ChartArea1.AxisX.MinorGrid.Enabled = True
        ChartArea1.AxisX.MinorGrid.Interval = 1.0R
        ChartArea1.AxisX.MinorGrid.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Minutes
        ChartArea1.AxisX.MinorGrid.LineColor = System.Drawing.Color.Gray
        ChartArea1.AxisX.MinorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dash
        ChartArea1.AxisX.MinorTickMark.Enabled = True
        ChartArea1.AxisX.MinorTickMark.Interval = 1.0R
        ChartArea1.AxisX.MinorTickMark.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Minutes
        ChartArea1.AxisX.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea1.AxisY.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.True
        ChartArea1.AxisY.IsLabelAutoFit = False
        ChartArea1.AxisY.IsStartedFromZero = False
        ChartArea1.AxisY.LabelStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea1.AxisY.MinorGrid.Enabled = True
        ChartArea1.AxisY.MinorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dot
        ChartArea1.AxisY.MinorTickMark.Enabled = True
        ChartArea1.AxisY2.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.True
        ChartArea1.AxisY2.IsLabelAutoFit = False
        ChartArea1.AxisY2.IsStartedFromZero = False
        ChartArea1.AxisY2.LabelStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea1.BackColor = System.Drawing.Color.White
        ChartArea1.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom
        ChartArea1.BackSecondaryColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        ChartArea1.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea1.Name = "ChartArea1"
        ChartArea1.ShadowOffset = 5
        Me.chtTrend.ChartAreas.Add(ChartArea1)
        Me.chtTrend.Dock = System.Windows.Forms.DockStyle.Fill
        Legend1.Enabled = False
        Legend1.Name = "Legend1"
        Me.chtTrend.Legends.Add(Legend1)
        Me.chtTrend.Location = New System.Drawing.Point(0, 0)
        Me.chtTrend.Name = "chtTrend"
        Series1.ChartArea = "ChartArea1"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series1.Color = System.Drawing.Color.Blue
        Series1.Legend = "Legend1"
        Series1.Name = "Series1"
        Series1.ShadowColor = System.Drawing.Color.Black
        Series1.ShadowOffset = 5
        Me.chtTrend.Series.Add(Series1)
        Me.chtTrend.Size = New System.Drawing.Size(698, 532)
        Me.chtTrend.TabIndex = 1
        Me.chtTrend.Text = "Chart1"
        Title1.Font = New System.Drawing.Font("ＭＳ ゴシック", 24.0!)
        Title1.Name = "Title1"
        Title1.Text = "（右の観測要素をクリックしてください）"
        Title2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title2.Name = "Title2"
        Me.chtTrend.Titles.Add(Title1)
        Me.chtTrend.Titles.Add(Title2)
        '
        'DsWeatherData
        '
        Me.DsWeatherData.DataSetName = "dsWeatherData"
        Me.DsWeatherData.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'DtWeatherDataBindingSource
        '
        Me.DtWeatherDataBindingSource.DataMember = "dtWeatherData"
        Me.DtWeatherDataBindingSource.DataSource = Me.DsWeatherData
        '
        'ltvData
        '
        Me.ltvData.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.ltvData.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4, Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.ltvData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ltvData.Enabled = False
        Me.ltvData.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ltvData.FullRowSelect = True
        Me.ltvData.GridLines = True
        Me.ltvData.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.ltvData.HideSelection = False
        Me.ltvData.LabelWrap = False
        Me.ltvData.Location = New System.Drawing.Point(0, 69)
        Me.ltvData.MultiSelect = False
        Me.ltvData.Name = "ltvData"
        Me.ltvData.Scrollable = False
        Me.ltvData.Size = New System.Drawing.Size(320, 463)
        Me.ltvData.TabIndex = 2
        Me.ltvData.UseCompatibleStateImageBehavior = False
        Me.ltvData.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.DisplayIndex = 3
        Me.ColumnHeader4.Text = "ID"
        Me.ColumnHeader4.Width = 0
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.DisplayIndex = 0
        Me.ColumnHeader1.Text = "要素"
        Me.ColumnHeader1.Width = 160
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.DisplayIndex = 1
        Me.ColumnHeader2.Text = "データ"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader2.Width = 90
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.DisplayIndex = 2
        Me.ColumnHeader3.Text = "単位"
        Me.ColumnHeader3.Width = 80
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ltvData)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Location = New System.Drawing.Point(698, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(320, 532)
        Me.Panel1.TabIndex = 3
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblModel)
        Me.Panel2.Controls.Add(Me.lblDateTime)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(320, 69)
        Me.Panel2.TabIndex = 5
        '
        'lblModel
        '
        Me.lblModel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblModel.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblModel.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblModel.Location = New System.Drawing.Point(0, 0)
        Me.lblModel.Name = "lblModel"
        Me.lblModel.Size = New System.Drawing.Size(320, 35)
        Me.lblModel.TabIndex = 3
        Me.lblModel.Text = "機種名"
        Me.lblModel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDateTime
        '
        Me.lblDateTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDateTime.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblDateTime.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDateTime.Location = New System.Drawing.Point(0, 34)
        Me.lblDateTime.Name = "lblDateTime"
        Me.lblDateTime.Size = New System.Drawing.Size(320, 35)
        Me.lblDateTime.TabIndex = 4
        Me.lblDateTime.Text = "観測日時"
        Me.lblDateTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Timer1
        '
        '
        'cmbLineWidth
        '
        Me.cmbLineWidth.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbLineWidth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLineWidth.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbLineWidth.FormattingEnabled = True
        Me.cmbLineWidth.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cmbLineWidth.Location = New System.Drawing.Point(40, 0)
        Me.cmbLineWidth.Name = "cmbLineWidth"
        Me.cmbLineWidth.Size = New System.Drawing.Size(71, 32)
        Me.cmbLineWidth.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.cmbLineWidth, "縦軸のレンジ種別")
        '
        'frmTrendGraph
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(1018, 572)
        Me.Controls.Add(Me.chtTrend)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTrendGraph"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Enviro. Monitor - TrendGraph"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.pnlPeriod.ResumeLayout(False)
        Me.pnlWidth.ResumeLayout(False)
        Me.pnlRange.ResumeLayout(False)
        Me.pnlRangeMax.ResumeLayout(False)
        Me.pnlRangeMin.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.chtTrend, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsWeatherData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DtWeatherDataBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents chtTrend As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents DsWeatherData As dsWeatherData
    Friend WithEvents DtWeatherDataBindingSource As BindingSource
    Friend WithEvents ltvData As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblModel As System.Windows.Forms.Label
    Friend WithEvents lblDateTime As System.Windows.Forms.Label
    Friend WithEvents cmbPeriod As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMin As System.Windows.Forms.ComboBox
    Friend WithEvents cmbRange As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMax As System.Windows.Forms.ComboBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents pnlPeriod As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pnlWidth As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents pnlRange As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents pnlRangeMax As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents pnlRangeMin As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents cmbAutoDisp As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents cmbLineWidth As System.Windows.Forms.ComboBox

End Class
