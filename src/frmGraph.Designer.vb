<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGraph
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
		Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
		Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
		Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGraph))
		Me.OK_Button = New System.Windows.Forms.Button()
		Me.Cancel_Button = New System.Windows.Forms.Button()
		Me.PanelChart = New System.Windows.Forms.Panel()
		Me.lblYTitle = New System.Windows.Forms.Label()
		Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
		Me.GroupBoxYFix = New System.Windows.Forms.GroupBox()
		Me.btnSetYAll = New System.Windows.Forms.Button()
		Me.btnSetYMaxmin = New System.Windows.Forms.Button()
		Me.txtDispMin = New System.Windows.Forms.TextBox()
		Me.txtDispMax = New System.Windows.Forms.TextBox()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.GroupBox1 = New System.Windows.Forms.GroupBox()
		Me.lblCurTM = New System.Windows.Forms.Label()
		Me.lblXCurData = New System.Windows.Forms.Label()
		Me.lblXCurTm = New System.Windows.Forms.Label()
		Me.Label14 = New System.Windows.Forms.Label()
		Me.Label15 = New System.Windows.Forms.Label()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.Label7 = New System.Windows.Forms.Label()
		Me.Label8 = New System.Windows.Forms.Label()
		Me.Label10 = New System.Windows.Forms.Label()
		Me.Label11 = New System.Windows.Forms.Label()
		Me.Label12 = New System.Windows.Forms.Label()
		Me.Label13 = New System.Windows.Forms.Label()
		Me.btnGrRight = New System.Windows.Forms.Button()
		Me.btnGrLeft = New System.Windows.Forms.Button()
		Me.lblDate = New System.Windows.Forms.Label()
		Me.lblDatanum = New System.Windows.Forms.Label()
		Me.lblSetdat2 = New System.Windows.Forms.Label()
		Me.lblSetdat3 = New System.Windows.Forms.Label()
		Me.lblSetdat8 = New System.Windows.Forms.Label()
		Me.lblSetdat7 = New System.Windows.Forms.Label()
		Me.lblSetdat6 = New System.Windows.Forms.Label()
		Me.lblSetdat5 = New System.Windows.Forms.Label()
		Me.btnPrint = New System.Windows.Forms.Button()
		Me.GroupBoxX = New System.Windows.Forms.GroupBox()
		Me.Label19 = New System.Windows.Forms.Label()
		Me.txtXMax = New System.Windows.Forms.TextBox()
		Me.txtXMin = New System.Windows.Forms.TextBox()
		Me.btnSetXMaxmin = New System.Windows.Forms.Button()
		Me.btnSetXAll = New System.Windows.Forms.Button()
		Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
		Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
		Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
		Me.TextBox1 = New System.Windows.Forms.TextBox()
		Me.PanelChart.SuspendLayout()
		CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GroupBoxYFix.SuspendLayout()
		Me.GroupBox1.SuspendLayout()
		Me.GroupBoxX.SuspendLayout()
		Me.SuspendLayout()
		'
		'OK_Button
		'
		Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
		Me.OK_Button.Location = New System.Drawing.Point(804, 542)
		Me.OK_Button.Name = "OK_Button"
		Me.OK_Button.Size = New System.Drawing.Size(68, 33)
		Me.OK_Button.TabIndex = 0
		Me.OK_Button.Text = "閉じる"
		'
		'Cancel_Button
		'
		Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
		Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.Cancel_Button.Location = New System.Drawing.Point(742, 554)
		Me.Cancel_Button.Name = "Cancel_Button"
		Me.Cancel_Button.Size = New System.Drawing.Size(39, 21)
		Me.Cancel_Button.TabIndex = 1
		Me.Cancel_Button.Text = "キャンセル"
		Me.Cancel_Button.Visible = False
		'
		'PanelChart
		'
		Me.PanelChart.BackColor = System.Drawing.Color.LightCyan
		Me.PanelChart.Controls.Add(Me.lblYTitle)
		Me.PanelChart.Controls.Add(Me.Chart1)
		Me.PanelChart.Location = New System.Drawing.Point(110, 126)
		Me.PanelChart.Name = "PanelChart"
		Me.PanelChart.Size = New System.Drawing.Size(777, 394)
		Me.PanelChart.TabIndex = 60
		'
		'lblYTitle
		'
		Me.lblYTitle.Location = New System.Drawing.Point(6, 1)
		Me.lblYTitle.Name = "lblYTitle"
		Me.lblYTitle.Size = New System.Drawing.Size(52, 18)
		Me.lblYTitle.TabIndex = 1
		Me.lblYTitle.Text = "[m/s^2]"
		Me.lblYTitle.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Chart1
		'
		Me.Chart1.BackColor = System.Drawing.Color.LightCyan
		ChartArea1.AxisX.IntervalAutoMode = System.Windows.Forms.DataVisualization.Charting.IntervalAutoMode.VariableCount
		ChartArea1.AxisX.IsMarginVisible = False
		ChartArea1.AxisX.MajorGrid.Interval = 0R
		ChartArea1.AxisX.MajorGrid.LineColor = System.Drawing.Color.LightGray
		ChartArea1.AxisX.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dot
		ChartArea1.AxisX.MajorTickMark.Interval = 0R
		ChartArea1.AxisX.MinorGrid.LineColor = System.Drawing.Color.LightGray
		ChartArea1.AxisX.MinorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dot
		ChartArea1.AxisX.Title = "経過時間"
		ChartArea1.AxisY.IntervalAutoMode = System.Windows.Forms.DataVisualization.Charting.IntervalAutoMode.VariableCount
		ChartArea1.AxisY.IsStartedFromZero = False
		ChartArea1.AxisY.MajorGrid.Interval = 0R
		ChartArea1.AxisY.MajorGrid.LineColor = System.Drawing.Color.LightGray
		ChartArea1.AxisY.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dot
		ChartArea1.AxisY.MajorTickMark.Interval = 0R
		ChartArea1.BackColor = System.Drawing.Color.White
		ChartArea1.Name = "ChartArea1"
		ChartArea1.Position.Auto = False
		ChartArea1.Position.Height = 90.0!
		ChartArea1.Position.Width = 96.0!
		ChartArea1.Position.X = 3.0!
		ChartArea1.Position.Y = 3.0!
		Me.Chart1.ChartAreas.Add(ChartArea1)
		Legend1.BackColor = System.Drawing.Color.LightCyan
		Legend1.Enabled = False
		Legend1.Name = "Legend1"
		Me.Chart1.Legends.Add(Legend1)
		Me.Chart1.Location = New System.Drawing.Point(8, 18)
		Me.Chart1.Name = "Chart1"
		Series1.ChartArea = "ChartArea1"
		Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
		Series1.IsVisibleInLegend = False
		Series1.Legend = "Legend1"
		Series1.Name = "Series1"
		Series1.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Int32
		Me.Chart1.Series.Add(Series1)
		Me.Chart1.Size = New System.Drawing.Size(754, 367)
		Me.Chart1.TabIndex = 0
		Me.Chart1.Text = "Chart1"
		'
		'GroupBoxYFix
		'
		Me.GroupBoxYFix.BackColor = System.Drawing.SystemColors.Control
		Me.GroupBoxYFix.Controls.Add(Me.btnSetYAll)
		Me.GroupBoxYFix.Controls.Add(Me.btnSetYMaxmin)
		Me.GroupBoxYFix.Controls.Add(Me.txtDispMin)
		Me.GroupBoxYFix.Controls.Add(Me.txtDispMax)
		Me.GroupBoxYFix.Controls.Add(Me.Label3)
		Me.GroupBoxYFix.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GroupBoxYFix.Location = New System.Drawing.Point(10, 283)
		Me.GroupBoxYFix.Name = "GroupBoxYFix"
		Me.GroupBoxYFix.Padding = New System.Windows.Forms.Padding(0)
		Me.GroupBoxYFix.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GroupBoxYFix.Size = New System.Drawing.Size(94, 228)
		Me.GroupBoxYFix.TabIndex = 61
		Me.GroupBoxYFix.TabStop = False
		Me.GroupBoxYFix.Text = "表示範囲"
		'
		'btnSetYAll
		'
		Me.btnSetYAll.BackColor = System.Drawing.SystemColors.Control
		Me.btnSetYAll.Cursor = System.Windows.Forms.Cursors.Default
		Me.btnSetYAll.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnSetYAll.Location = New System.Drawing.Point(16, 188)
		Me.btnSetYAll.Name = "btnSetYAll"
		Me.btnSetYAll.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.btnSetYAll.Size = New System.Drawing.Size(62, 25)
		Me.btnSetYAll.TabIndex = 33
		Me.btnSetYAll.Text = "自動"
		Me.btnSetYAll.UseVisualStyleBackColor = False
		'
		'btnSetYMaxmin
		'
		Me.btnSetYMaxmin.BackColor = System.Drawing.SystemColors.Control
		Me.btnSetYMaxmin.Cursor = System.Windows.Forms.Cursors.Default
		Me.btnSetYMaxmin.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnSetYMaxmin.Location = New System.Drawing.Point(16, 139)
		Me.btnSetYMaxmin.Name = "btnSetYMaxmin"
		Me.btnSetYMaxmin.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.btnSetYMaxmin.Size = New System.Drawing.Size(62, 25)
		Me.btnSetYMaxmin.TabIndex = 30
		Me.btnSetYMaxmin.Text = "更新"
		Me.btnSetYMaxmin.UseVisualStyleBackColor = False
		'
		'txtDispMin
		'
		Me.txtDispMin.AcceptsReturn = True
		Me.txtDispMin.BackColor = System.Drawing.SystemColors.Window
		Me.txtDispMin.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDispMin.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDispMin.Location = New System.Drawing.Point(16, 100)
		Me.txtDispMin.MaxLength = 0
		Me.txtDispMin.Name = "txtDispMin"
		Me.txtDispMin.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDispMin.Size = New System.Drawing.Size(60, 19)
		Me.txtDispMin.TabIndex = 29
		Me.txtDispMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtDispMax
		'
		Me.txtDispMax.AcceptsReturn = True
		Me.txtDispMax.BackColor = System.Drawing.SystemColors.Window
		Me.txtDispMax.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDispMax.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDispMax.Location = New System.Drawing.Point(17, 32)
		Me.txtDispMax.MaxLength = 0
		Me.txtDispMax.Name = "txtDispMax"
		Me.txtDispMax.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDispMax.Size = New System.Drawing.Size(60, 19)
		Me.txtDispMax.TabIndex = 28
		Me.txtDispMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(37, 56)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(20, 43)
		Me.Label3.TabIndex = 31
		Me.Label3.Text = "↑↓"
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.Add(Me.lblCurTM)
		Me.GroupBox1.Controls.Add(Me.lblXCurData)
		Me.GroupBox1.Controls.Add(Me.lblXCurTm)
		Me.GroupBox1.Controls.Add(Me.Label14)
		Me.GroupBox1.Controls.Add(Me.Label15)
		Me.GroupBox1.Location = New System.Drawing.Point(10, 107)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(94, 155)
		Me.GroupBox1.TabIndex = 62
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = "カーソル位置 "
		Me.GroupBox1.Visible = False
		'
		'lblCurTM
		'
		Me.lblCurTM.AutoSize = True
		Me.lblCurTM.Location = New System.Drawing.Point(45, 70)
		Me.lblCurTM.Name = "lblCurTM"
		Me.lblCurTM.Size = New System.Drawing.Size(40, 12)
		Me.lblCurTM.TabIndex = 89
		Me.lblCurTM.Text = "(msec)"
		'
		'lblXCurData
		'
		Me.lblXCurData.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblXCurData.Location = New System.Drawing.Point(9, 119)
		Me.lblXCurData.Name = "lblXCurData"
		Me.lblXCurData.Size = New System.Drawing.Size(76, 20)
		Me.lblXCurData.TabIndex = 88
		Me.lblXCurData.Text = "1.2345"
		Me.lblXCurData.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lblXCurTm
		'
		Me.lblXCurTm.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblXCurTm.Location = New System.Drawing.Point(9, 43)
		Me.lblXCurTm.Name = "lblXCurTm"
		Me.lblXCurTm.Size = New System.Drawing.Size(76, 20)
		Me.lblXCurTm.TabIndex = 87
		Me.lblXCurTm.Text = "10000"
		Me.lblXCurTm.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label14
		'
		Me.Label14.AutoSize = True
		Me.Label14.Location = New System.Drawing.Point(12, 100)
		Me.Label14.Name = "Label14"
		Me.Label14.Size = New System.Drawing.Size(45, 12)
		Me.Label14.TabIndex = 71
		Me.Label14.Text = "データ値"
		'
		'Label15
		'
		Me.Label15.AutoSize = True
		Me.Label15.Location = New System.Drawing.Point(12, 26)
		Me.Label15.Name = "Label15"
		Me.Label15.Size = New System.Drawing.Size(53, 12)
		Me.Label15.TabIndex = 70
		Me.Label15.Text = "経過時間"
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.Location = New System.Drawing.Point(16, 13)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(51, 12)
		Me.Label1.TabIndex = 63
		Me.Label1.Text = "ファイル名"
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.Location = New System.Drawing.Point(16, 42)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(41, 12)
		Me.Label2.TabIndex = 64
		Me.Label2.Text = "測定日"
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.Location = New System.Drawing.Point(16, 72)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(45, 12)
		Me.Label5.TabIndex = 65
		Me.Label5.Text = "データ数"
		'
		'Label7
		'
		Me.Label7.AutoSize = True
		Me.Label7.Location = New System.Drawing.Point(457, 37)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(90, 12)
		Me.Label7.TabIndex = 67
		Me.Label7.Text = "サンプリングクロック"
		'
		'Label8
		'
		Me.Label8.AutoSize = True
		Me.Label8.Location = New System.Drawing.Point(457, 65)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(33, 12)
		Me.Label8.TabIndex = 68
		Me.Label8.Text = "レンジ"
		'
		'Label10
		'
		Me.Label10.AutoSize = True
		Me.Label10.Location = New System.Drawing.Point(684, 93)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(59, 12)
		Me.Label10.TabIndex = 73
		Me.Label10.Text = "トリガレベル"
		'
		'Label11
		'
		Me.Label11.AutoSize = True
		Me.Label11.Location = New System.Drawing.Point(684, 65)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(56, 12)
		Me.Label11.TabIndex = 72
		Me.Label11.Text = "トリガタイプ"
		'
		'Label12
		'
		Me.Label12.AutoSize = True
		Me.Label12.Location = New System.Drawing.Point(684, 37)
		Me.Label12.Name = "Label12"
		Me.Label12.Size = New System.Drawing.Size(60, 12)
		Me.Label12.TabIndex = 71
		Me.Label12.Text = "プレトリガ長"
		'
		'Label13
		'
		Me.Label13.AutoSize = True
		Me.Label13.Location = New System.Drawing.Point(684, 9)
		Me.Label13.Name = "Label13"
		Me.Label13.Size = New System.Drawing.Size(64, 12)
		Me.Label13.TabIndex = 70
		Me.Label13.Text = "全取込み長"
		'
		'btnGrRight
		'
		Me.btnGrRight.BackColor = System.Drawing.SystemColors.Control
		Me.btnGrRight.Cursor = System.Windows.Forms.Cursors.Default
		Me.btnGrRight.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.btnGrRight.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnGrRight.Location = New System.Drawing.Point(501, 18)
		Me.btnGrRight.Name = "btnGrRight"
		Me.btnGrRight.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.btnGrRight.Size = New System.Drawing.Size(37, 25)
		Me.btnGrRight.TabIndex = 75
		Me.btnGrRight.Text = "→"
		Me.btnGrRight.UseVisualStyleBackColor = False
		'
		'btnGrLeft
		'
		Me.btnGrLeft.BackColor = System.Drawing.SystemColors.Control
		Me.btnGrLeft.Cursor = System.Windows.Forms.Cursors.Default
		Me.btnGrLeft.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.btnGrLeft.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnGrLeft.Location = New System.Drawing.Point(457, 18)
		Me.btnGrLeft.Name = "btnGrLeft"
		Me.btnGrLeft.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.btnGrLeft.Size = New System.Drawing.Size(37, 25)
		Me.btnGrLeft.TabIndex = 74
		Me.btnGrLeft.Text = "←"
		Me.btnGrLeft.UseVisualStyleBackColor = False
		'
		'lblDate
		'
		Me.lblDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblDate.Location = New System.Drawing.Point(73, 39)
		Me.lblDate.Name = "lblDate"
		Me.lblDate.Size = New System.Drawing.Size(175, 19)
		Me.lblDate.TabIndex = 77
		Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lblDatanum
		'
		Me.lblDatanum.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblDatanum.Location = New System.Drawing.Point(73, 69)
		Me.lblDatanum.Name = "lblDatanum"
		Me.lblDatanum.Size = New System.Drawing.Size(175, 19)
		Me.lblDatanum.TabIndex = 78
		Me.lblDatanum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lblSetdat2
		'
		Me.lblSetdat2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblSetdat2.Location = New System.Drawing.Point(551, 33)
		Me.lblSetdat2.Name = "lblSetdat2"
		Me.lblSetdat2.Size = New System.Drawing.Size(111, 20)
		Me.lblSetdat2.TabIndex = 80
		Me.lblSetdat2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lblSetdat3
		'
		Me.lblSetdat3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblSetdat3.Location = New System.Drawing.Point(551, 61)
		Me.lblSetdat3.Name = "lblSetdat3"
		Me.lblSetdat3.Size = New System.Drawing.Size(111, 20)
		Me.lblSetdat3.TabIndex = 81
		Me.lblSetdat3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lblSetdat8
		'
		Me.lblSetdat8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblSetdat8.Location = New System.Drawing.Point(755, 89)
		Me.lblSetdat8.Name = "lblSetdat8"
		Me.lblSetdat8.Size = New System.Drawing.Size(111, 20)
		Me.lblSetdat8.TabIndex = 86
		Me.lblSetdat8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lblSetdat7
		'
		Me.lblSetdat7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblSetdat7.Location = New System.Drawing.Point(755, 61)
		Me.lblSetdat7.Name = "lblSetdat7"
		Me.lblSetdat7.Size = New System.Drawing.Size(111, 20)
		Me.lblSetdat7.TabIndex = 85
		Me.lblSetdat7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lblSetdat6
		'
		Me.lblSetdat6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblSetdat6.Location = New System.Drawing.Point(755, 33)
		Me.lblSetdat6.Name = "lblSetdat6"
		Me.lblSetdat6.Size = New System.Drawing.Size(111, 20)
		Me.lblSetdat6.TabIndex = 84
		Me.lblSetdat6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lblSetdat5
		'
		Me.lblSetdat5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblSetdat5.Location = New System.Drawing.Point(755, 5)
		Me.lblSetdat5.Name = "lblSetdat5"
		Me.lblSetdat5.Size = New System.Drawing.Size(111, 20)
		Me.lblSetdat5.TabIndex = 83
		Me.lblSetdat5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'btnPrint
		'
		Me.btnPrint.BackColor = System.Drawing.SystemColors.Control
		Me.btnPrint.Cursor = System.Windows.Forms.Cursors.Default
		Me.btnPrint.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnPrint.Location = New System.Drawing.Point(18, 552)
		Me.btnPrint.Name = "btnPrint"
		Me.btnPrint.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.btnPrint.Size = New System.Drawing.Size(62, 25)
		Me.btnPrint.TabIndex = 87
		Me.btnPrint.Text = "印刷"
		Me.btnPrint.UseVisualStyleBackColor = False
		'
		'GroupBoxX
		'
		Me.GroupBoxX.Controls.Add(Me.Label19)
		Me.GroupBoxX.Controls.Add(Me.txtXMax)
		Me.GroupBoxX.Controls.Add(Me.txtXMin)
		Me.GroupBoxX.Controls.Add(Me.btnSetXMaxmin)
		Me.GroupBoxX.Controls.Add(Me.btnSetXAll)
		Me.GroupBoxX.Controls.Add(Me.btnGrRight)
		Me.GroupBoxX.Controls.Add(Me.btnGrLeft)
		Me.GroupBoxX.Location = New System.Drawing.Point(153, 530)
		Me.GroupBoxX.Name = "GroupBoxX"
		Me.GroupBoxX.Size = New System.Drawing.Size(564, 52)
		Me.GroupBoxX.TabIndex = 88
		Me.GroupBoxX.TabStop = False
		'
		'Label19
		'
		Me.Label19.AutoSize = True
		Me.Label19.BackColor = System.Drawing.SystemColors.Control
		Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label19.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label19.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.Label19.Location = New System.Drawing.Point(92, 19)
		Me.Label19.Name = "Label19"
		Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label19.Size = New System.Drawing.Size(40, 16)
		Me.Label19.TabIndex = 93
		Me.Label19.Text = "←→"
		Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtXMax
		'
		Me.txtXMax.AcceptsReturn = True
		Me.txtXMax.BackColor = System.Drawing.SystemColors.Window
		Me.txtXMax.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtXMax.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtXMax.Location = New System.Drawing.Point(138, 18)
		Me.txtXMax.MaxLength = 0
		Me.txtXMax.Name = "txtXMax"
		Me.txtXMax.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtXMax.Size = New System.Drawing.Size(69, 19)
		Me.txtXMax.TabIndex = 92
		Me.txtXMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtXMin
		'
		Me.txtXMin.AcceptsReturn = True
		Me.txtXMin.BackColor = System.Drawing.SystemColors.Window
		Me.txtXMin.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtXMin.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtXMin.Location = New System.Drawing.Point(17, 18)
		Me.txtXMin.MaxLength = 0
		Me.txtXMin.Name = "txtXMin"
		Me.txtXMin.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtXMin.Size = New System.Drawing.Size(69, 19)
		Me.txtXMin.TabIndex = 91
		Me.txtXMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'btnSetXMaxmin
		'
		Me.btnSetXMaxmin.BackColor = System.Drawing.SystemColors.Control
		Me.btnSetXMaxmin.Cursor = System.Windows.Forms.Cursors.Default
		Me.btnSetXMaxmin.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnSetXMaxmin.Location = New System.Drawing.Point(244, 18)
		Me.btnSetXMaxmin.Name = "btnSetXMaxmin"
		Me.btnSetXMaxmin.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.btnSetXMaxmin.Size = New System.Drawing.Size(62, 25)
		Me.btnSetXMaxmin.TabIndex = 89
		Me.btnSetXMaxmin.Text = "更新"
		Me.btnSetXMaxmin.UseVisualStyleBackColor = False
		'
		'btnSetXAll
		'
		Me.btnSetXAll.BackColor = System.Drawing.SystemColors.Control
		Me.btnSetXAll.Cursor = System.Windows.Forms.Cursors.Default
		Me.btnSetXAll.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnSetXAll.Location = New System.Drawing.Point(341, 17)
		Me.btnSetXAll.Name = "btnSetXAll"
		Me.btnSetXAll.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.btnSetXAll.Size = New System.Drawing.Size(62, 25)
		Me.btnSetXAll.TabIndex = 90
		Me.btnSetXAll.Text = "全範囲"
		Me.btnSetXAll.UseVisualStyleBackColor = False
		'
		'PrintDocument1
		'
		'
		'PrintPreviewDialog1
		'
		Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
		Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
		Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
		Me.PrintPreviewDialog1.Enabled = True
		Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
		Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
		Me.PrintPreviewDialog1.Visible = False
		'
		'TextBox1
		'
		Me.TextBox1.BackColor = System.Drawing.SystemColors.Control
		Me.TextBox1.Location = New System.Drawing.Point(73, 9)
		Me.TextBox1.Name = "TextBox1"
		Me.TextBox1.ReadOnly = True
		Me.TextBox1.Size = New System.Drawing.Size(330, 19)
		Me.TextBox1.TabIndex = 90
		'
		'frmGraph
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(894, 592)
		Me.Controls.Add(Me.TextBox1)
		Me.Controls.Add(Me.GroupBoxX)
		Me.Controls.Add(Me.btnPrint)
		Me.Controls.Add(Me.OK_Button)
		Me.Controls.Add(Me.lblSetdat8)
		Me.Controls.Add(Me.Cancel_Button)
		Me.Controls.Add(Me.lblSetdat7)
		Me.Controls.Add(Me.lblSetdat6)
		Me.Controls.Add(Me.lblSetdat5)
		Me.Controls.Add(Me.lblSetdat3)
		Me.Controls.Add(Me.lblSetdat2)
		Me.Controls.Add(Me.lblDatanum)
		Me.Controls.Add(Me.lblDate)
		Me.Controls.Add(Me.Label10)
		Me.Controls.Add(Me.Label11)
		Me.Controls.Add(Me.Label12)
		Me.Controls.Add(Me.Label13)
		Me.Controls.Add(Me.Label8)
		Me.Controls.Add(Me.Label7)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.GroupBox1)
		Me.Controls.Add(Me.GroupBoxYFix)
		Me.Controls.Add(Me.PanelChart)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmGraph"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "グラフ"
		Me.PanelChart.ResumeLayout(False)
		CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.GroupBoxYFix.ResumeLayout(False)
		Me.GroupBoxYFix.PerformLayout()
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox1.PerformLayout()
		Me.GroupBoxX.ResumeLayout(False)
		Me.GroupBoxX.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents OK_Button As System.Windows.Forms.Button
	Friend WithEvents Cancel_Button As System.Windows.Forms.Button
	Friend WithEvents PanelChart As System.Windows.Forms.Panel
	Friend WithEvents Chart1 As System.Windows.Forms.DataVisualization.Charting.Chart
	Public WithEvents GroupBoxYFix As System.Windows.Forms.GroupBox
	Public WithEvents btnSetYMaxmin As System.Windows.Forms.Button
	Public WithEvents txtDispMin As System.Windows.Forms.TextBox
	Public WithEvents txtDispMax As System.Windows.Forms.TextBox
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents btnSetYAll As System.Windows.Forms.Button
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents Label14 As System.Windows.Forms.Label
	Friend WithEvents Label15 As System.Windows.Forms.Label
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents Label10 As System.Windows.Forms.Label
	Friend WithEvents Label11 As System.Windows.Forms.Label
	Friend WithEvents Label12 As System.Windows.Forms.Label
	Friend WithEvents Label13 As System.Windows.Forms.Label
	Public WithEvents btnGrRight As System.Windows.Forms.Button
	Public WithEvents btnGrLeft As System.Windows.Forms.Button
	Friend WithEvents lblDate As System.Windows.Forms.Label
	Friend WithEvents lblDatanum As System.Windows.Forms.Label
	Friend WithEvents lblSetdat2 As System.Windows.Forms.Label
	Friend WithEvents lblSetdat3 As System.Windows.Forms.Label
	Friend WithEvents lblSetdat8 As System.Windows.Forms.Label
	Friend WithEvents lblSetdat7 As System.Windows.Forms.Label
	Friend WithEvents lblSetdat6 As System.Windows.Forms.Label
	Friend WithEvents lblSetdat5 As System.Windows.Forms.Label
	Friend WithEvents lblXCurData As System.Windows.Forms.Label
	Friend WithEvents lblXCurTm As System.Windows.Forms.Label
	Friend WithEvents lblCurTM As System.Windows.Forms.Label
	Public WithEvents btnPrint As System.Windows.Forms.Button
	Friend WithEvents GroupBoxX As System.Windows.Forms.GroupBox
	Public WithEvents Label19 As System.Windows.Forms.Label
	Public WithEvents txtXMax As System.Windows.Forms.TextBox
	Public WithEvents txtXMin As System.Windows.Forms.TextBox
	Public WithEvents btnSetXMaxmin As System.Windows.Forms.Button
	Public WithEvents btnSetXAll As System.Windows.Forms.Button
	Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
	Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
	Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
	Friend WithEvents lblYTitle As System.Windows.Forms.Label
	Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
End Class
