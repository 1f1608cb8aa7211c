<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgFileSave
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
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.txtMemo5 = New System.Windows.Forms.TextBox()
        Me.txtMemo4 = New System.Windows.Forms.TextBox()
        Me.txtMemo3 = New System.Windows.Forms.TextBox()
        Me.txtMemo2 = New System.Windows.Forms.TextBox()
        Me.txtMemo1 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Frame2.SuspendLayout()
        Me.SuspendLayout()
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(388, 252)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(80, 25)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "次へ"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(508, 252)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(80, 25)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "戻る"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.txtMemo5)
        Me.Frame2.Controls.Add(Me.txtMemo4)
        Me.Frame2.Controls.Add(Me.txtMemo3)
        Me.Frame2.Controls.Add(Me.txtMemo2)
        Me.Frame2.Controls.Add(Me.txtMemo1)
        Me.Frame2.Controls.Add(Me.Label5)
        Me.Frame2.Controls.Add(Me.Label4)
        Me.Frame2.Controls.Add(Me.Label3)
        Me.Frame2.Controls.Add(Me.Label2)
        Me.Frame2.Controls.Add(Me.Label1)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(20, 37)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(577, 185)
        Me.Frame2.TabIndex = 8
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "メモ"
        '
        'txtMemo5
        '
        Me.txtMemo5.AcceptsReturn = True
        Me.txtMemo5.BackColor = System.Drawing.SystemColors.Window
        Me.txtMemo5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMemo5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMemo5.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtMemo5.Location = New System.Drawing.Point(56, 136)
        Me.txtMemo5.MaxLength = 0
        Me.txtMemo5.Name = "txtMemo5"
        Me.txtMemo5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMemo5.Size = New System.Drawing.Size(481, 19)
        Me.txtMemo5.TabIndex = 15
        '
        'txtMemo4
        '
        Me.txtMemo4.AcceptsReturn = True
        Me.txtMemo4.BackColor = System.Drawing.SystemColors.Window
        Me.txtMemo4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMemo4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMemo4.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtMemo4.Location = New System.Drawing.Point(56, 108)
        Me.txtMemo4.MaxLength = 0
        Me.txtMemo4.Name = "txtMemo4"
        Me.txtMemo4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMemo4.Size = New System.Drawing.Size(481, 19)
        Me.txtMemo4.TabIndex = 9
        '
        'txtMemo3
        '
        Me.txtMemo3.AcceptsReturn = True
        Me.txtMemo3.BackColor = System.Drawing.SystemColors.Window
        Me.txtMemo3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMemo3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMemo3.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtMemo3.Location = New System.Drawing.Point(56, 80)
        Me.txtMemo3.MaxLength = 0
        Me.txtMemo3.Name = "txtMemo3"
        Me.txtMemo3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMemo3.Size = New System.Drawing.Size(481, 19)
        Me.txtMemo3.TabIndex = 8
        '
        'txtMemo2
        '
        Me.txtMemo2.AcceptsReturn = True
        Me.txtMemo2.BackColor = System.Drawing.SystemColors.Window
        Me.txtMemo2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMemo2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMemo2.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtMemo2.Location = New System.Drawing.Point(56, 52)
        Me.txtMemo2.MaxLength = 0
        Me.txtMemo2.Name = "txtMemo2"
        Me.txtMemo2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMemo2.Size = New System.Drawing.Size(481, 19)
        Me.txtMemo2.TabIndex = 7
        '
        'txtMemo1
        '
        Me.txtMemo1.AcceptsReturn = True
        Me.txtMemo1.BackColor = System.Drawing.Color.White
        Me.txtMemo1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMemo1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMemo1.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtMemo1.Location = New System.Drawing.Point(56, 24)
        Me.txtMemo1.MaxLength = 0
        Me.txtMemo1.Name = "txtMemo1"
        Me.txtMemo1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMemo1.Size = New System.Drawing.Size(481, 19)
        Me.txtMemo1.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(24, 144)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(25, 17)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "５．"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(24, 116)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(25, 17)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "４．"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(24, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(25, 17)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "３．"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(24, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(25, 17)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "２．"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(24, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(25, 17)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "１．"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(74, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(265, 17)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "入力内容は専用ファイルへ保存されます。"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(58, 258)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(281, 17)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "[次へ]のボタンでファイル名と保存先を指定します。"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'dlgFileSave
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(616, 302)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Frame2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgFileSave"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "メモ入力"
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents txtMemo5 As System.Windows.Forms.TextBox
    Public WithEvents txtMemo4 As System.Windows.Forms.TextBox
    Public WithEvents txtMemo3 As System.Windows.Forms.TextBox
    Public WithEvents txtMemo2 As System.Windows.Forms.TextBox
    Public WithEvents txtMemo1 As System.Windows.Forms.TextBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
End Class
