''' <summary>
''' Shows one channel's CHSETTING for editing and hands it back. SetChannelData fills both combo
''' lists from GetStrRange and GetStrTrgtype, fills the boxes from the setting, and keeps the
''' setting in mSetting. OK parses every field; on a conversion error, or a TotalLen outside 1 to
''' TOTALLENMAX, it shows a message and leaves the dialog open. Only when all checks pass does it
''' replace mSetting and close with OK. Cancel closes without touching mSetting, so GetChannelData
''' then returns the setting given to SetChannelData.
''' </summary>
Public Class dlgSetting
    ' 表示中の設定（unitflg, dcf はそのまま返す）
    Private mSetting As CHSETTING

    ''' <summary>
    ''' Shows the settings of channel chno. The caption names the channel.
    ''' </summary>
    Public Sub SetChannelData(ByVal chno As Byte, ByVal setting As CHSETTING)
        Dim i As Byte

        mSetting = setting
        Me.Text = "チャンネル設定 [ID" & CStr(chno) & "]"
        cmbRange.Items.Clear()
        For i = 0 To 2
            cmbRange.Items.Add(GetStrRange(i))
        Next
        cmbTrgtype.Items.Clear()
        For i = 0 To 5
            cmbTrgtype.Items.Add(GetStrTrgtype(i))
        Next
        txtClockM.Text = CStr(setting.ClockM)
        txtClockN.Text = CStr(setting.ClockN)
        ' This must run after the items are added. A rangeflg above 2 or a trgtype above 5 has no
        ' item, and setting SelectedIndex to it throws.
        cmbRange.SelectedIndex = setting.rangeflg
        txtTotalLen.Text = CStr(setting.TotalLen)
        txtPretrg.Text = CStr(setting.pretrg)
        cmbTrgtype.SelectedIndex = setting.trgtype
        txtTrglevel.Text = CStr(setting.trglevel)
    End Sub

    ''' <summary>
    ''' Hands back the settings accepted by OK.
    ''' </summary>
    Public Sub GetChannelData(ByRef setting As CHSETTING)
        setting = mSetting
    End Sub

    'OKボタン
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim tsetting As CHSETTING = mSetting

        ' A value that does not convert, or a total length out of range, keeps the dialog open.
        Try
            tsetting.ClockM = CInt(txtClockM.Text)
            tsetting.ClockN = CByte(txtClockN.Text)
            ' With no item selected the index is -1, which CByte cannot convert, so it lands in
            ' the Catch.
            tsetting.rangeflg = CByte(cmbRange.SelectedIndex)
            tsetting.TotalLen = CInt(txtTotalLen.Text)
            tsetting.pretrg = CInt(txtPretrg.Text)
            tsetting.trgtype = CByte(cmbTrgtype.SelectedIndex)
            tsetting.trglevel = CSng(txtTrglevel.Text)
        Catch ex As Exception
            DispErrorMessage("入力に誤りがあります")
            Exit Sub
        End Try
        If tsetting.TotalLen < 1 Or tsetting.TotalLen > TOTALLENMAX Then
            DispErrorMessage("全取込み長は1～" & CStr(TOTALLENMAX) & "の範囲で入力して下さい")
            Exit Sub
        End If
        mSetting = tsetting
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    'キャンセルボタン
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
