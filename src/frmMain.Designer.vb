<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.FrameSetting = New System.Windows.Forms.GroupBox()
        Me.btnSet15 = New System.Windows.Forms.Button()
        Me.btnSet14 = New System.Windows.Forms.Button()
        Me.btnSet13 = New System.Windows.Forms.Button()
        Me.btnSet12 = New System.Windows.Forms.Button()
        Me.btnSet11 = New System.Windows.Forms.Button()
        Me.btnSet10 = New System.Windows.Forms.Button()
        Me.btnSet9 = New System.Windows.Forms.Button()
        Me.btnSet8 = New System.Windows.Forms.Button()
        Me.btnSet7 = New System.Windows.Forms.Button()
        Me.btnSet6 = New System.Windows.Forms.Button()
        Me.btnSet5 = New System.Windows.Forms.Button()
        Me.btnSet4 = New System.Windows.Forms.Button()
        Me.btnSet3 = New System.Windows.Forms.Button()
        Me.btnSet2 = New System.Windows.Forms.Button()
        Me.btnSet1 = New System.Windows.Forms.Button()
        Me.btnSet0 = New System.Windows.Forms.Button()
        Me.CheckBox0 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.CheckBox14 = New System.Windows.Forms.CheckBox()
        Me.CheckBox15 = New System.Windows.Forms.CheckBox()
        Me.lblCH15 = New System.Windows.Forms.Label()
        Me.lblCH14 = New System.Windows.Forms.Label()
        Me.lblCH13 = New System.Windows.Forms.Label()
        Me.lblCH12 = New System.Windows.Forms.Label()
        Me.lblCH11 = New System.Windows.Forms.Label()
        Me.lblCH10 = New System.Windows.Forms.Label()
        Me.lblCH9 = New System.Windows.Forms.Label()
        Me.lblCH8 = New System.Windows.Forms.Label()
        Me.lblCH7 = New System.Windows.Forms.Label()
        Me.lblCH6 = New System.Windows.Forms.Label()
        Me.lblCH5 = New System.Windows.Forms.Label()
        Me.lblCH4 = New System.Windows.Forms.Label()
        Me.lblCH3 = New System.Windows.Forms.Label()
        Me.lblCH2 = New System.Windows.Forms.Label()
        Me.lblCH1 = New System.Windows.Forms.Label()
        Me.lblCH0 = New System.Windows.Forms.Label()
        Me.btnConvFile = New System.Windows.Forms.Button()
        Me.btnEXIT = New System.Windows.Forms.Button()
        Me.FrameSampling = New System.Windows.Forms.GroupBox()
        Me.btnSampling = New System.Windows.Forms.Button()
        Me.btnSoftTrg = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblDateTime = New System.Windows.Forms.Label()
        Me.btnGraph = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.FrameSetting.SuspendLayout()
        Me.FrameSampling.SuspendLayout()
        Me.SuspendLayout()
        '
        'FrameSetting
        '
        Me.FrameSetting.BackColor = System.Drawing.SystemColors.Control
        Me.FrameSetting.Controls.Add(Me.btnSet15)
        Me.FrameSetting.Controls.Add(Me.btnSet14)
        Me.FrameSetting.Controls.Add(Me.btnSet13)
        Me.FrameSetting.Controls.Add(Me.btnSet12)
        Me.FrameSetting.Controls.Add(Me.btnSet11)
        Me.FrameSetting.Controls.Add(Me.btnSet10)
        Me.FrameSetting.Controls.Add(Me.btnSet9)
        Me.FrameSetting.Controls.Add(Me.btnSet8)
        Me.FrameSetting.Controls.Add(Me.btnSet7)
        Me.FrameSetting.Controls.Add(Me.btnSet6)
        Me.FrameSetting.Controls.Add(Me.btnSet5)
        Me.FrameSetting.Controls.Add(Me.btnSet4)
        Me.FrameSetting.Controls.Add(Me.btnSet3)
        Me.FrameSetting.Controls.Add(Me.btnSet2)
        Me.FrameSetting.Controls.Add(Me.btnSet1)
        Me.FrameSetting.Controls.Add(Me.btnSet0)
        Me.FrameSetting.Controls.Add(Me.CheckBox0)
        Me.FrameSetting.Controls.Add(Me.CheckBox1)
        Me.FrameSetting.Controls.Add(Me.CheckBox2)
        Me.FrameSetting.Controls.Add(Me.CheckBox3)
        Me.FrameSetting.Controls.Add(Me.CheckBox4)
        Me.FrameSetting.Controls.Add(Me.CheckBox5)
        Me.FrameSetting.Controls.Add(Me.CheckBox6)
        Me.FrameSetting.Controls.Add(Me.CheckBox7)
        Me.FrameSetting.Controls.Add(Me.CheckBox8)
        Me.FrameSetting.Controls.Add(Me.CheckBox9)
        Me.FrameSetting.Controls.Add(Me.CheckBox10)
        Me.FrameSetting.Controls.Add(Me.CheckBox11)
        Me.FrameSetting.Controls.Add(Me.CheckBox12)
        Me.FrameSetting.Controls.Add(Me.CheckBox13)
        Me.FrameSetting.Controls.Add(Me.CheckBox14)
        Me.FrameSetting.Controls.Add(Me.CheckBox15)
        Me.FrameSetting.Controls.Add(Me.lblCH15)
        Me.FrameSetting.Controls.Add(Me.lblCH14)
        Me.FrameSetting.Controls.Add(Me.lblCH13)
        Me.FrameSetting.Controls.Add(Me.lblCH12)
        Me.FrameSetting.Controls.Add(Me.lblCH11)
        Me.FrameSetting.Controls.Add(Me.lblCH10)
        Me.FrameSetting.Controls.Add(Me.lblCH9)
        Me.FrameSetting.Controls.Add(Me.lblCH8)
        Me.FrameSetting.Controls.Add(Me.lblCH7)
        Me.FrameSetting.Controls.Add(Me.lblCH6)
        Me.FrameSetting.Controls.Add(Me.lblCH5)
        Me.FrameSetting.Controls.Add(Me.lblCH4)
        Me.FrameSetting.Controls.Add(Me.lblCH3)
        Me.FrameSetting.Controls.Add(Me.lblCH2)
        Me.FrameSetting.Controls.Add(Me.lblCH1)
        Me.FrameSetting.Controls.Add(Me.lblCH0)
        Me.FrameSetting.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrameSetting.Location = New System.Drawing.Point(20, 12)
        Me.FrameSetting.Name = "FrameSetting"
        Me.FrameSetting.Padding = New System.Windows.Forms.Padding(0)
        Me.FrameSetting.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrameSetting.Size = New System.Drawing.Size(401, 257)
        Me.FrameSetting.TabIndex = 21
        Me.FrameSetting.TabStop = False
        Me.FrameSetting.Text = "接続チャンネル"
        '
        'btnSet15
        '
        Me.btnSet15.BackColor = System.Drawing.SystemColors.Control
        Me.btnSet15.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnSet15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSet15.Location = New System.Drawing.Point(328, 212)
        Me.btnSet15.Name = "btnSet15"
        Me.btnSet15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSet15.Size = New System.Drawing.Size(50, 20)
        Me.btnSet15.TabIndex = 57
        Me.btnSet15.Text = "SET"
        Me.btnSet15.UseVisualStyleBackColor = False
        '
        'btnSet14
        '
        Me.btnSet14.BackColor = System.Drawing.SystemColors.Control
        Me.btnSet14.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnSet14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSet14.Location = New System.Drawing.Point(328, 185)
        Me.btnSet14.Name = "btnSet14"
        Me.btnSet14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSet14.Size = New System.Drawing.Size(50, 20)
        Me.btnSet14.TabIndex = 56
        Me.btnSet14.Text = "SET"
        Me.btnSet14.UseVisualStyleBackColor = False
        '
        'btnSet13
        '
        Me.btnSet13.BackColor = System.Drawing.SystemColors.Control
        Me.btnSet13.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnSet13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSet13.Location = New System.Drawing.Point(328, 158)
        Me.btnSet13.Name = "btnSet13"
        Me.btnSet13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSet13.Size = New System.Drawing.Size(50, 20)
        Me.btnSet13.TabIndex = 55
        Me.btnSet13.Text = "SET"
        Me.btnSet13.UseVisualStyleBackColor = False
        '
        'btnSet12
        '
        Me.btnSet12.BackColor = System.Drawing.SystemColors.Control
        Me.btnSet12.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnSet12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSet12.Location = New System.Drawing.Point(328, 131)
        Me.btnSet12.Name = "btnSet12"
        Me.btnSet12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSet12.Size = New System.Drawing.Size(50, 20)
        Me.btnSet12.TabIndex = 54
        Me.btnSet12.Text = "SET"
        Me.btnSet12.UseVisualStyleBackColor = False
        '
        'btnSet11
        '
        Me.btnSet11.BackColor = System.Drawing.SystemColors.Control
        Me.btnSet11.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnSet11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSet11.Location = New System.Drawing.Point(328, 104)
        Me.btnSet11.Name = "btnSet11"
        Me.btnSet11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSet11.Size = New System.Drawing.Size(50, 20)
        Me.btnSet11.TabIndex = 53
        Me.btnSet11.Text = "SET"
        Me.btnSet11.UseVisualStyleBackColor = False
        '
        'btnSet10
        '
        Me.btnSet10.BackColor = System.Drawing.SystemColors.Control
        Me.btnSet10.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnSet10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSet10.Location = New System.Drawing.Point(328, 77)
        Me.btnSet10.Name = "btnSet10"
        Me.btnSet10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSet10.Size = New System.Drawing.Size(50, 20)
        Me.btnSet10.TabIndex = 52
        Me.btnSet10.Text = "SET"
        Me.btnSet10.UseVisualStyleBackColor = False
        '
        'btnSet9
        '
        Me.btnSet9.BackColor = System.Drawing.SystemColors.Control
        Me.btnSet9.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnSet9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSet9.Location = New System.Drawing.Point(328, 50)
        Me.btnSet9.Name = "btnSet9"
        Me.btnSet9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSet9.Size = New System.Drawing.Size(50, 20)
        Me.btnSet9.TabIndex = 51
        Me.btnSet9.Text = "SET"
        Me.btnSet9.UseVisualStyleBackColor = False
        '
        'btnSet8
        '
        Me.btnSet8.BackColor = System.Drawing.SystemColors.Control
        Me.btnSet8.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnSet8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSet8.Location = New System.Drawing.Point(328, 23)
        Me.btnSet8.Name = "btnSet8"
        Me.btnSet8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSet8.Size = New System.Drawing.Size(50, 20)
        Me.btnSet8.TabIndex = 50
        Me.btnSet8.Text = "SET"
        Me.btnSet8.UseVisualStyleBackColor = False
        '
        'btnSet7
        '
        Me.btnSet7.BackColor = System.Drawing.SystemColors.Control
        Me.btnSet7.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnSet7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSet7.Location = New System.Drawing.Point(128, 212)
        Me.btnSet7.Name = "btnSet7"
        Me.btnSet7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSet7.Size = New System.Drawing.Size(50, 20)
        Me.btnSet7.TabIndex = 49
        Me.btnSet7.Text = "SET"
        Me.btnSet7.UseVisualStyleBackColor = False
        '
        'btnSet6
        '
        Me.btnSet6.BackColor = System.Drawing.SystemColors.Control
        Me.btnSet6.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnSet6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSet6.Location = New System.Drawing.Point(128, 185)
        Me.btnSet6.Name = "btnSet6"
        Me.btnSet6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSet6.Size = New System.Drawing.Size(50, 20)
        Me.btnSet6.TabIndex = 48
        Me.btnSet6.Text = "SET"
        Me.btnSet6.UseVisualStyleBackColor = False
        '
        'btnSet5
        '
        Me.btnSet5.BackColor = System.Drawing.SystemColors.Control
        Me.btnSet5.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnSet5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSet5.Location = New System.Drawing.Point(128, 158)
        Me.btnSet5.Name = "btnSet5"
        Me.btnSet5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSet5.Size = New System.Drawing.Size(50, 20)
        Me.btnSet5.TabIndex = 47
        Me.btnSet5.Text = "SET"
        Me.btnSet5.UseVisualStyleBackColor = False
        '
        'btnSet4
        '
        Me.btnSet4.BackColor = System.Drawing.SystemColors.Control
        Me.btnSet4.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnSet4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSet4.Location = New System.Drawing.Point(128, 131)
        Me.btnSet4.Name = "btnSet4"
        Me.btnSet4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSet4.Size = New System.Drawing.Size(50, 20)
        Me.btnSet4.TabIndex = 46
        Me.btnSet4.Text = "SET"
        Me.btnSet4.UseVisualStyleBackColor = False
        '
        'btnSet3
        '
        Me.btnSet3.BackColor = System.Drawing.SystemColors.Control
        Me.btnSet3.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnSet3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSet3.Location = New System.Drawing.Point(128, 104)
        Me.btnSet3.Name = "btnSet3"
        Me.btnSet3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSet3.Size = New System.Drawing.Size(50, 20)
        Me.btnSet3.TabIndex = 7
        Me.btnSet3.Text = "SET"
        Me.btnSet3.UseVisualStyleBackColor = False
        '
        'btnSet2
        '
        Me.btnSet2.BackColor = System.Drawing.SystemColors.Control
        Me.btnSet2.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnSet2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSet2.Location = New System.Drawing.Point(128, 77)
        Me.btnSet2.Name = "btnSet2"
        Me.btnSet2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSet2.Size = New System.Drawing.Size(50, 20)
        Me.btnSet2.TabIndex = 6
        Me.btnSet2.Text = "SET"
        Me.btnSet2.UseVisualStyleBackColor = False
        '
        'btnSet1
        '
        Me.btnSet1.BackColor = System.Drawing.SystemColors.Control
        Me.btnSet1.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnSet1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSet1.Location = New System.Drawing.Point(128, 50)
        Me.btnSet1.Name = "btnSet1"
        Me.btnSet1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSet1.Size = New System.Drawing.Size(50, 20)
        Me.btnSet1.TabIndex = 5
        Me.btnSet1.Text = "SET"
        Me.btnSet1.UseVisualStyleBackColor = False
        '
        'btnSet0
        '
        Me.btnSet0.BackColor = System.Drawing.SystemColors.Control
        Me.btnSet0.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnSet0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSet0.Location = New System.Drawing.Point(128, 23)
        Me.btnSet0.Name = "btnSet0"
        Me.btnSet0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSet0.Size = New System.Drawing.Size(50, 20)
        Me.btnSet0.TabIndex = 4
        Me.btnSet0.Text = "SET"
        Me.btnSet0.UseVisualStyleBackColor = False
        '
        'CheckBox0
        '
        Me.CheckBox0.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox0.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckBox0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox0.Location = New System.Drawing.Point(16, 24)
        Me.CheckBox0.Name = "CheckBox0"
        Me.CheckBox0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox0.Size = New System.Drawing.Size(26, 18)
        Me.CheckBox0.TabIndex = 27
        Me.CheckBox0.Text = "0"
        Me.CheckBox0.UseVisualStyleBackColor = False
        '
        'CheckBox1
        '
        Me.CheckBox1.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox1.Location = New System.Drawing.Point(16, 51)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox1.Size = New System.Drawing.Size(26, 18)
        Me.CheckBox1.TabIndex = 26
        Me.CheckBox1.Text = "1"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'CheckBox2
        '
        Me.CheckBox2.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckBox2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox2.Location = New System.Drawing.Point(16, 78)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox2.Size = New System.Drawing.Size(26, 18)
        Me.CheckBox2.TabIndex = 25
        Me.CheckBox2.Text = "2"
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'CheckBox3
        '
        Me.CheckBox3.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox3.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckBox3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox3.Location = New System.Drawing.Point(16, 105)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox3.Size = New System.Drawing.Size(26, 18)
        Me.CheckBox3.TabIndex = 24
        Me.CheckBox3.Text = "3"
        Me.CheckBox3.UseVisualStyleBackColor = False
        '
        'CheckBox4
        '
        Me.CheckBox4.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox4.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckBox4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox4.Location = New System.Drawing.Point(16, 132)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox4.Size = New System.Drawing.Size(26, 18)
        Me.CheckBox4.TabIndex = 23
        Me.CheckBox4.Text = "4"
        Me.CheckBox4.UseVisualStyleBackColor = False
        '
        'CheckBox5
        '
        Me.CheckBox5.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox5.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckBox5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox5.Location = New System.Drawing.Point(16, 159)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox5.Size = New System.Drawing.Size(26, 18)
        Me.CheckBox5.TabIndex = 22
        Me.CheckBox5.Text = "5"
        Me.CheckBox5.UseVisualStyleBackColor = False
        '
        'CheckBox6
        '
        Me.CheckBox6.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox6.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckBox6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox6.Location = New System.Drawing.Point(16, 186)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox6.Size = New System.Drawing.Size(26, 18)
        Me.CheckBox6.TabIndex = 21
        Me.CheckBox6.Text = "6"
        Me.CheckBox6.UseVisualStyleBackColor = False
        '
        'CheckBox7
        '
        Me.CheckBox7.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox7.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckBox7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox7.Location = New System.Drawing.Point(16, 213)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox7.Size = New System.Drawing.Size(26, 18)
        Me.CheckBox7.TabIndex = 20
        Me.CheckBox7.Text = "7"
        Me.CheckBox7.UseVisualStyleBackColor = False
        '
        'CheckBox8
        '
        Me.CheckBox8.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox8.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckBox8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox8.Location = New System.Drawing.Point(216, 24)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox8.Size = New System.Drawing.Size(26, 18)
        Me.CheckBox8.TabIndex = 19
        Me.CheckBox8.Text = "8"
        Me.CheckBox8.UseVisualStyleBackColor = False
        '
        'CheckBox9
        '
        Me.CheckBox9.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox9.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckBox9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox9.Location = New System.Drawing.Point(216, 51)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox9.Size = New System.Drawing.Size(26, 18)
        Me.CheckBox9.TabIndex = 18
        Me.CheckBox9.Text = "9"
        Me.CheckBox9.UseVisualStyleBackColor = False
        '
        'CheckBox10
        '
        Me.CheckBox10.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox10.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckBox10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox10.Location = New System.Drawing.Point(216, 78)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox10.Size = New System.Drawing.Size(26, 18)
        Me.CheckBox10.TabIndex = 17
        Me.CheckBox10.Text = "A"
        Me.CheckBox10.UseVisualStyleBackColor = False
        '
        'CheckBox11
        '
        Me.CheckBox11.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox11.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckBox11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox11.Location = New System.Drawing.Point(216, 105)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox11.Size = New System.Drawing.Size(26, 18)
        Me.CheckBox11.TabIndex = 16
        Me.CheckBox11.Text = "B"
        Me.CheckBox11.UseVisualStyleBackColor = False
        '
        'CheckBox12
        '
        Me.CheckBox12.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox12.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckBox12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox12.Location = New System.Drawing.Point(216, 132)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox12.Size = New System.Drawing.Size(26, 18)
        Me.CheckBox12.TabIndex = 15
        Me.CheckBox12.Text = "C"
        Me.CheckBox12.UseVisualStyleBackColor = False
        '
        'CheckBox13
        '
        Me.CheckBox13.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox13.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckBox13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox13.Location = New System.Drawing.Point(216, 159)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox13.Size = New System.Drawing.Size(26, 18)
        Me.CheckBox13.TabIndex = 14
        Me.CheckBox13.Text = "D"
        Me.CheckBox13.UseVisualStyleBackColor = False
        '
        'CheckBox14
        '
        Me.CheckBox14.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox14.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckBox14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox14.Location = New System.Drawing.Point(216, 186)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox14.Size = New System.Drawing.Size(26, 18)
        Me.CheckBox14.TabIndex = 13
        Me.CheckBox14.Text = "E"
        Me.CheckBox14.UseVisualStyleBackColor = False
        '
        'CheckBox15
        '
        Me.CheckBox15.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox15.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckBox15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox15.Location = New System.Drawing.Point(216, 213)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox15.Size = New System.Drawing.Size(26, 18)
        Me.CheckBox15.TabIndex = 12
        Me.CheckBox15.Text = "F"
        Me.CheckBox15.UseVisualStyleBackColor = False
        '
        'lblCH15
        '
        Me.lblCH15.BackColor = System.Drawing.SystemColors.Control
        Me.lblCH15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCH15.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCH15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCH15.Location = New System.Drawing.Point(248, 213)
        Me.lblCH15.Name = "lblCH15"
        Me.lblCH15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCH15.Size = New System.Drawing.Size(65, 18)
        Me.lblCH15.TabIndex = 45
        Me.lblCH15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCH14
        '
        Me.lblCH14.BackColor = System.Drawing.SystemColors.Control
        Me.lblCH14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCH14.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCH14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCH14.Location = New System.Drawing.Point(248, 186)
        Me.lblCH14.Name = "lblCH14"
        Me.lblCH14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCH14.Size = New System.Drawing.Size(65, 18)
        Me.lblCH14.TabIndex = 44
        Me.lblCH14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCH13
        '
        Me.lblCH13.BackColor = System.Drawing.SystemColors.Control
        Me.lblCH13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCH13.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCH13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCH13.Location = New System.Drawing.Point(248, 159)
        Me.lblCH13.Name = "lblCH13"
        Me.lblCH13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCH13.Size = New System.Drawing.Size(65, 18)
        Me.lblCH13.TabIndex = 43
        Me.lblCH13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCH12
        '
        Me.lblCH12.BackColor = System.Drawing.SystemColors.Control
        Me.lblCH12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCH12.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCH12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCH12.Location = New System.Drawing.Point(248, 132)
        Me.lblCH12.Name = "lblCH12"
        Me.lblCH12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCH12.Size = New System.Drawing.Size(65, 18)
        Me.lblCH12.TabIndex = 42
        Me.lblCH12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCH11
        '
        Me.lblCH11.BackColor = System.Drawing.SystemColors.Control
        Me.lblCH11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCH11.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCH11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCH11.Location = New System.Drawing.Point(248, 105)
        Me.lblCH11.Name = "lblCH11"
        Me.lblCH11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCH11.Size = New System.Drawing.Size(65, 18)
        Me.lblCH11.TabIndex = 41
        Me.lblCH11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCH10
        '
        Me.lblCH10.BackColor = System.Drawing.SystemColors.Control
        Me.lblCH10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCH10.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCH10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCH10.Location = New System.Drawing.Point(248, 78)
        Me.lblCH10.Name = "lblCH10"
        Me.lblCH10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCH10.Size = New System.Drawing.Size(65, 18)
        Me.lblCH10.TabIndex = 40
        Me.lblCH10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCH9
        '
        Me.lblCH9.BackColor = System.Drawing.SystemColors.Control
        Me.lblCH9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCH9.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCH9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCH9.Location = New System.Drawing.Point(248, 51)
        Me.lblCH9.Name = "lblCH9"
        Me.lblCH9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCH9.Size = New System.Drawing.Size(65, 18)
        Me.lblCH9.TabIndex = 39
        Me.lblCH9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCH8
        '
        Me.lblCH8.BackColor = System.Drawing.SystemColors.Control
        Me.lblCH8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCH8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCH8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCH8.Location = New System.Drawing.Point(248, 24)
        Me.lblCH8.Name = "lblCH8"
        Me.lblCH8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCH8.Size = New System.Drawing.Size(65, 18)
        Me.lblCH8.TabIndex = 38
        Me.lblCH8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCH7
        '
        Me.lblCH7.BackColor = System.Drawing.SystemColors.Control
        Me.lblCH7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCH7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCH7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCH7.Location = New System.Drawing.Point(48, 213)
        Me.lblCH7.Name = "lblCH7"
        Me.lblCH7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCH7.Size = New System.Drawing.Size(65, 18)
        Me.lblCH7.TabIndex = 37
        Me.lblCH7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCH6
        '
        Me.lblCH6.BackColor = System.Drawing.SystemColors.Control
        Me.lblCH6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCH6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCH6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCH6.Location = New System.Drawing.Point(48, 186)
        Me.lblCH6.Name = "lblCH6"
        Me.lblCH6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCH6.Size = New System.Drawing.Size(65, 18)
        Me.lblCH6.TabIndex = 36
        Me.lblCH6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCH5
        '
        Me.lblCH5.BackColor = System.Drawing.SystemColors.Control
        Me.lblCH5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCH5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCH5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCH5.Location = New System.Drawing.Point(48, 159)
        Me.lblCH5.Name = "lblCH5"
        Me.lblCH5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCH5.Size = New System.Drawing.Size(65, 18)
        Me.lblCH5.TabIndex = 35
        Me.lblCH5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCH4
        '
        Me.lblCH4.BackColor = System.Drawing.SystemColors.Control
        Me.lblCH4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCH4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCH4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCH4.Location = New System.Drawing.Point(48, 132)
        Me.lblCH4.Name = "lblCH4"
        Me.lblCH4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCH4.Size = New System.Drawing.Size(65, 18)
        Me.lblCH4.TabIndex = 34
        Me.lblCH4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCH3
        '
        Me.lblCH3.BackColor = System.Drawing.SystemColors.Control
        Me.lblCH3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCH3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCH3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCH3.Location = New System.Drawing.Point(48, 105)
        Me.lblCH3.Name = "lblCH3"
        Me.lblCH3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCH3.Size = New System.Drawing.Size(65, 18)
        Me.lblCH3.TabIndex = 33
        Me.lblCH3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCH2
        '
        Me.lblCH2.BackColor = System.Drawing.SystemColors.Control
        Me.lblCH2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCH2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCH2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCH2.Location = New System.Drawing.Point(48, 78)
        Me.lblCH2.Name = "lblCH2"
        Me.lblCH2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCH2.Size = New System.Drawing.Size(65, 18)
        Me.lblCH2.TabIndex = 32
        Me.lblCH2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCH1
        '
        Me.lblCH1.BackColor = System.Drawing.SystemColors.Control
        Me.lblCH1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCH1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCH1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCH1.Location = New System.Drawing.Point(48, 51)
        Me.lblCH1.Name = "lblCH1"
        Me.lblCH1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCH1.Size = New System.Drawing.Size(65, 18)
        Me.lblCH1.TabIndex = 31
        Me.lblCH1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCH0
        '
        Me.lblCH0.BackColor = System.Drawing.SystemColors.Control
        Me.lblCH0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCH0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCH0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCH0.Location = New System.Drawing.Point(48, 24)
        Me.lblCH0.Name = "lblCH0"
        Me.lblCH0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCH0.Size = New System.Drawing.Size(65, 18)
        Me.lblCH0.TabIndex = 30
        Me.lblCH0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnConvFile
        '
        Me.btnConvFile.BackColor = System.Drawing.SystemColors.Control
        Me.btnConvFile.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnConvFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnConvFile.Location = New System.Drawing.Point(56, 412)
        Me.btnConvFile.Name = "btnConvFile"
        Me.btnConvFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnConvFile.Size = New System.Drawing.Size(89, 33)
        Me.btnConvFile.TabIndex = 17
        Me.btnConvFile.Text = "ファイル変換"
        Me.btnConvFile.UseVisualStyleBackColor = False
        '
        'btnEXIT
        '
        Me.btnEXIT.BackColor = System.Drawing.SystemColors.Control
        Me.btnEXIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnEXIT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnEXIT.Location = New System.Drawing.Point(344, 444)
        Me.btnEXIT.Name = "btnEXIT"
        Me.btnEXIT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnEXIT.Size = New System.Drawing.Size(81, 25)
        Me.btnEXIT.TabIndex = 19
        Me.btnEXIT.Text = "終了"
        Me.btnEXIT.UseVisualStyleBackColor = False
        '
        'FrameSampling
        '
        Me.FrameSampling.BackColor = System.Drawing.SystemColors.Control
        Me.FrameSampling.Controls.Add(Me.btnSampling)
        Me.FrameSampling.Controls.Add(Me.btnSoftTrg)
        Me.FrameSampling.Controls.Add(Me.Label3)
        Me.FrameSampling.Controls.Add(Me.lblDateTime)
        Me.FrameSampling.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrameSampling.Location = New System.Drawing.Point(20, 284)
        Me.FrameSampling.Name = "FrameSampling"
        Me.FrameSampling.Padding = New System.Windows.Forms.Padding(0)
        Me.FrameSampling.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrameSampling.Size = New System.Drawing.Size(401, 113)
        Me.FrameSampling.TabIndex = 20
        Me.FrameSampling.TabStop = False
        Me.FrameSampling.Text = "サンプリング"
        '
        'btnSampling
        '
        Me.btnSampling.BackColor = System.Drawing.SystemColors.Control
        Me.btnSampling.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnSampling.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSampling.Location = New System.Drawing.Point(119, 24)
        Me.btnSampling.Name = "btnSampling"
        Me.btnSampling.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSampling.Size = New System.Drawing.Size(105, 33)
        Me.btnSampling.TabIndex = 30
        Me.btnSampling.Text = "開　始"
        Me.btnSampling.UseVisualStyleBackColor = False
        '
        'btnSoftTrg
        '
        Me.btnSoftTrg.BackColor = System.Drawing.SystemColors.Control
        Me.btnSoftTrg.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnSoftTrg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSoftTrg.Location = New System.Drawing.Point(297, 24)
        Me.btnSoftTrg.Name = "btnSoftTrg"
        Me.btnSoftTrg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSoftTrg.Size = New System.Drawing.Size(81, 33)
        Me.btnSoftTrg.TabIndex = 28
        Me.btnSoftTrg.Text = "ソフトトリガ"
        Me.btnSoftTrg.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(88, 81)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(57, 17)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "開始日時"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDateTime
        '
        Me.lblDateTime.BackColor = System.Drawing.SystemColors.Control
        Me.lblDateTime.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDateTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDateTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDateTime.Location = New System.Drawing.Point(152, 80)
        Me.lblDateTime.Name = "lblDateTime"
        Me.lblDateTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDateTime.Size = New System.Drawing.Size(160, 18)
        Me.lblDateTime.TabIndex = 10
        Me.lblDateTime.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnGraph
        '
        Me.btnGraph.BackColor = System.Drawing.SystemColors.Control
        Me.btnGraph.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnGraph.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnGraph.Location = New System.Drawing.Point(176, 412)
        Me.btnGraph.Name = "btnGraph"
        Me.btnGraph.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnGraph.Size = New System.Drawing.Size(89, 33)
        Me.btnGraph.TabIndex = 18
        Me.btnGraph.Text = "グラフ表示"
        Me.btnGraph.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(444, 481)
        Me.Controls.Add(Me.FrameSetting)
        Me.Controls.Add(Me.btnConvFile)
        Me.Controls.Add(Me.btnEXIT)
        Me.Controls.Add(Me.FrameSampling)
        Me.Controls.Add(Me.btnGraph)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMain"
        Me.Text = "TUSB-S01VIN1データ収集ユニット"
        Me.FrameSetting.ResumeLayout(False)
        Me.FrameSampling.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents FrameSetting As GroupBox
    Public WithEvents btnSet15 As Button
    Public WithEvents btnSet14 As Button
    Public WithEvents btnSet13 As Button
    Public WithEvents btnSet12 As Button
    Public WithEvents btnSet11 As Button
    Public WithEvents btnSet10 As Button
    Public WithEvents btnSet9 As Button
    Public WithEvents btnSet8 As Button
    Public WithEvents btnSet7 As Button
    Public WithEvents btnSet6 As Button
    Public WithEvents btnSet5 As Button
    Public WithEvents btnSet4 As Button
    Public WithEvents btnSet3 As Button
    Public WithEvents btnSet2 As Button
    Public WithEvents btnSet1 As Button
    Public WithEvents btnSet0 As Button
    Public WithEvents CheckBox0 As CheckBox
    Public WithEvents CheckBox1 As CheckBox
    Public WithEvents CheckBox2 As CheckBox
    Public WithEvents CheckBox3 As CheckBox
    Public WithEvents CheckBox4 As CheckBox
    Public WithEvents CheckBox5 As CheckBox
    Public WithEvents CheckBox6 As CheckBox
    Public WithEvents CheckBox7 As CheckBox
    Public WithEvents CheckBox8 As CheckBox
    Public WithEvents CheckBox9 As CheckBox
    Public WithEvents CheckBox10 As CheckBox
    Public WithEvents CheckBox11 As CheckBox
    Public WithEvents CheckBox12 As CheckBox
    Public WithEvents CheckBox13 As CheckBox
    Public WithEvents CheckBox14 As CheckBox
    Public WithEvents CheckBox15 As CheckBox
    Public WithEvents lblCH15 As Label
    Public WithEvents lblCH14 As Label
    Public WithEvents lblCH13 As Label
    Public WithEvents lblCH12 As Label
    Public WithEvents lblCH11 As Label
    Public WithEvents lblCH10 As Label
    Public WithEvents lblCH9 As Label
    Public WithEvents lblCH8 As Label
    Public WithEvents lblCH7 As Label
    Public WithEvents lblCH6 As Label
    Public WithEvents lblCH5 As Label
    Public WithEvents lblCH4 As Label
    Public WithEvents lblCH3 As Label
    Public WithEvents lblCH2 As Label
    Public WithEvents lblCH1 As Label
    Public WithEvents lblCH0 As Label
    Public WithEvents btnConvFile As Button
    Public WithEvents btnEXIT As Button
    Public WithEvents FrameSampling As GroupBox
    Public WithEvents btnSampling As Button
    Public WithEvents btnSoftTrg As Button
    Public WithEvents Label3 As Label
    Public WithEvents lblDateTime As Label
    Public WithEvents btnGraph As Button
    Friend WithEvents Timer1 As Timer
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
End Class
