<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgSetting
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
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.txtClockM = New System.Windows.Forms.TextBox()
        Me.txtClockN = New System.Windows.Forms.TextBox()
        Me.cmbRange = New System.Windows.Forms.ComboBox()
        Me.txtTotalLen = New System.Windows.Forms.TextBox()
        Me.txtPretrg = New System.Windows.Forms.TextBox()
        Me.cmbTrgtype = New System.Windows.Forms.ComboBox()
        Me.txtTrglevel = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(148, 252)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(80, 25)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(248, 252)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(80, 25)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "キャンセル"
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.txtClockM)
        Me.Frame1.Controls.Add(Me.txtClockN)
        Me.Frame1.Controls.Add(Me.cmbRange)
        Me.Frame1.Controls.Add(Me.txtTotalLen)
        Me.Frame1.Controls.Add(Me.txtPretrg)
        Me.Frame1.Controls.Add(Me.cmbTrgtype)
        Me.Frame1.Controls.Add(Me.txtTrglevel)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.Label5)
        Me.Frame1.Controls.Add(Me.Label6)
        Me.Frame1.Controls.Add(Me.Label7)
        Me.Frame1.Location = New System.Drawing.Point(20, 12)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(308, 226)
        Me.Frame1.TabIndex = 2
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "サンプリング設定"
        '
        'txtClockM
        '
        Me.txtClockM.Location = New System.Drawing.Point(176, 24)
        Me.txtClockM.Name = "txtClockM"
        Me.txtClockM.Size = New System.Drawing.Size(110, 20)
        Me.txtClockM.TabIndex = 3
        Me.txtClockM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtClockN
        '
        Me.txtClockN.Location = New System.Drawing.Point(176, 52)
        Me.txtClockN.Name = "txtClockN"
        Me.txtClockN.Size = New System.Drawing.Size(110, 20)
        Me.txtClockN.TabIndex = 4
        Me.txtClockN.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbRange
        '
        Me.cmbRange.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRange.Location = New System.Drawing.Point(176, 80)
        Me.cmbRange.Name = "cmbRange"
        Me.cmbRange.Size = New System.Drawing.Size(110, 20)
        Me.cmbRange.TabIndex = 5
        '
        'txtTotalLen
        '
        Me.txtTotalLen.Location = New System.Drawing.Point(176, 108)
        Me.txtTotalLen.Name = "txtTotalLen"
        Me.txtTotalLen.Size = New System.Drawing.Size(110, 20)
        Me.txtTotalLen.TabIndex = 6
        Me.txtTotalLen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPretrg
        '
        Me.txtPretrg.Location = New System.Drawing.Point(176, 136)
        Me.txtPretrg.Name = "txtPretrg"
        Me.txtPretrg.Size = New System.Drawing.Size(110, 20)
        Me.txtPretrg.TabIndex = 7
        Me.txtPretrg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbTrgtype
        '
        Me.cmbTrgtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTrgtype.Location = New System.Drawing.Point(176, 164)
        Me.cmbTrgtype.Name = "cmbTrgtype"
        Me.cmbTrgtype.Size = New System.Drawing.Size(110, 20)
        Me.cmbTrgtype.TabIndex = 8
        '
        'txtTrglevel
        '
        Me.txtTrglevel.Location = New System.Drawing.Point(176, 192)
        Me.txtTrglevel.Name = "txtTrglevel"
        Me.txtTrglevel.Size = New System.Drawing.Size(110, 20)
        Me.txtTrglevel.TabIndex = 9
        Me.txtTrglevel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(158, 17)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "サンプリングクロック M"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(158, 17)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "N（48MHz/(M×10^N)）"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 83)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(158, 17)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "レンジ"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 111)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(158, 17)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "全取込み長"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(12, 139)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(158, 17)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "プレトリガ長"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(12, 167)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(158, 17)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "トリガタイプ"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(12, 195)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(158, 17)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "トリガレベル[V]"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'dlgSetting
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(348, 292)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.OK_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgSetting"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "チャンネル設定"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtClockM As System.Windows.Forms.TextBox
    Friend WithEvents txtClockN As System.Windows.Forms.TextBox
    Friend WithEvents cmbRange As System.Windows.Forms.ComboBox
    Friend WithEvents txtTotalLen As System.Windows.Forms.TextBox
    Friend WithEvents txtPretrg As System.Windows.Forms.TextBox
    Friend WithEvents cmbTrgtype As System.Windows.Forms.ComboBox
    Friend WithEvents txtTrglevel As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
