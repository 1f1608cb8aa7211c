''' <summary>
''' Drives frmMain the way a user would. It checks which channels open at start from the saved
''' devflg values, and the opening and closing of units by their check boxes. It covers the settings
''' dialog and the values it saves for the next start. It covers recordings, which write one .tu6
''' file per open channel and colour its label by the result, along with trigger waits, the soft
''' trigger and exit. Each test queues its answers to dialogs and file choosers with Answer before
''' the click that shows them, and reads the message boxes shown from Messages.
''' </summary>
Public Class MainWindowTests
    Inherits ProgramTest

    ''' <summary>
    ''' Colours are compared as ARGB integers because Color equality also compares names, so a named
    ''' colour never equals the same FromArgb value. White is an open channel at start, green a
    ''' completed recording and red an overflowed one.
    ''' </summary>
    Private Shared ReadOnly White As Integer = Color.FromArgb(255, 255, 255).ToArgb()
    Private Shared ReadOnly Green As Integer = Color.FromArgb(128, 255, 128).ToArgb()
    Private Shared ReadOnly Red As Integer = Color.FromArgb(255, 128, 128).ToArgb()

    ''' <summary>Answers the memo dialog and the file name that 開始 asks for.</summary>
    Private Sub AnswerRecording(base As String)
        Answer(Sub(f)
                   Dim dlg As dlgFileSave = DirectCast(f, dlgFileSave)
                   dlg.txtMemo1.Text = "memo1"
                   ' Memos 2 to 4 are left empty so the test can check that empty memos are
                   ' written and read back as such.
                   dlg.txtMemo2.Text = ""
                   dlg.txtMemo3.Text = ""
                   dlg.txtMemo4.Text = ""
                   dlg.txtMemo5.Text = "memo5"
                   dlg.OK_Button.PerformClick()
               End Sub)
        ' Recording names each channel's file from this base, for example rec_ID0.tu6 for channel
        ' 0.
        Answer(ChooseFile(Path.Combine(Folder, base & ".tu6")))
    End Sub

    Private Shared Function Idle(frm As frmMain) As Boolean
        Return frm.btnSampling.Text = "開　始"
    End Function

    <Fact>
    Public Sub Program_StartsWithItsMainWindow()
        ' Runs the built program as its own mono process with HOME pointed at Folder, so the
        ' settings it saves land in a fresh Mono registry there.
        Dim start As New ProcessStartInfo("mono", """" & GetType(frmMain).Assembly.Location & """") With {.UseShellExecute = False}
        start.EnvironmentVariables("HOME") = Folder
        ' The main window's Load saves the state of every channel.
        Dim saved As String = Path.Combine(Folder, ".mono/registry/CurrentUser/software/vb and vba program settings/unitaccvin/settingid15/values.xml")
        Using program As Process = Process.Start(start)
            WaitFor(Function() File.Exists(saved) Or program.HasExited, 30000)
            Dim exited As Boolean = program.HasExited
            If Not exited Then program.Kill()
            program.WaitForExit()
            ' The program must still have been running when the file appeared; it is killed only
            ' after exited has been read.
            Assert.False(exited)
            Assert.True(File.Exists(saved))
        End Using
    End Sub

    <Fact>
    Public Sub Start_OpensChannel0OnAFirstRunAndReopensSavedChannels()
        SaveChannel(2, "devflg", "True")
        SaveChannel(9, "devflg", "True")   ' saved open, but not connected
        Dim frm As frmMain = StartMain()

        Assert.True(frm.CheckBox0.Checked)
        Assert.Equal(White, frm.lblCH0.BackColor.ToArgb())
        ' An open channel's label shows its sample count, 0 here; a closed channel's label is
        ' empty.
        Assert.Equal("0", frm.lblCH0.Text)
        Assert.True(frm.CheckBox2.Checked)
        Assert.Equal("0", frm.lblCH2.Text)
        Assert.False(frm.CheckBox1.Checked)
        Assert.Equal("", frm.lblCH1.Text)
        ' Channel 9 cannot be opened, so it starts unchecked and its saved devflg is turned to
        ' False.
        Assert.False(frm.CheckBox9.Checked)
        Assert.False(gCHSampling(9).devflg)
        Assert.Equal("False", GetSetting(AppName, "SettingId9", "devflg"))
    End Sub

    <Fact>
    Public Sub CheckBox_OpensAndClosesAUnitAndSavesItsState()
        Dim frm As frmMain = StartMain()

        ClickOn(frm.CheckBox1)
        Assert.True(gCHSampling(1).devflg)
        Assert.Equal("0", frm.lblCH1.Text)
        Assert.Equal("True", GetSetting(AppName, "SettingId1", "devflg"))

        ClickOn(frm.CheckBox9)
        ' Channel 9 has no device, so its box is unchecked again and devflg stays False.
        Assert.Equal({"デバイスがみつかりません"}, Messages)
        Assert.False(frm.CheckBox9.Checked)
        Assert.False(gCHSampling(9).devflg)

        ClickOn(frm.CheckBox1)
        Assert.False(gCHSampling(1).devflg)
        Assert.Equal("", frm.lblCH1.Text)
        Assert.Equal("False", GetSetting(AppName, "SettingId1", "devflg"))
        ' The test takes a return of 7 from Sampling_Stop as the sign of a closed unit.
        Assert.Equal(7S, Tusbs01vin1_Sampling_Stop(1))   ' the unit is closed
    End Sub

    <Fact>
    Public Sub SetButton_SavesTheSettingsForTheNextStart()
        Dim frm As frmMain = StartMain()
        Answer(Sub(f)
                   Dim dlg As dlgSetting = DirectCast(f, dlgSetting)
                   dlg.txtClockM.Text = "48"
                   dlg.txtClockN.Text = "3"
                   dlg.cmbRange.SelectedIndex = 1
                   dlg.txtTotalLen.Text = "5000"
                   dlg.txtPretrg.Text = "100"
                   dlg.cmbTrgtype.SelectedIndex = 2
                   dlg.txtTrglevel.Text = "0.2"
                   dlg.OK_Button.PerformClick()
               End Sub)
        ClickOn(frm.btnSet0)

        Assert.Empty(Messages)
        Assert.True(frm.CheckBox0.Checked)
        ' Disposing and starting the main window again reloads the settings saved by OK into
        ' gCHSampling(0).
        frm.Dispose()
        StartMain()
        With gCHSampling(0).setting
            Assert.Equal({48, 3, 1, 5000, 100, 2}, {.ClockM, .ClockN, .rangeflg, .TotalLen, .pretrg, .trgtype})
            Assert.Equal(0.2F, .trglevel)
        End With
    End Sub

    <Fact>
    Public Sub SetButton_OnAClosedOrRefusingUnit_SavesAndSaysSo()
        Dim frm As frmMain = StartMain()
        Answer(Sub(f)
                   DirectCast(f, dlgSetting).txtTotalLen.Text = "700"
                   DirectCast(f, dlgSetting).OK_Button.PerformClick()
               End Sub)
        ClickOn(frm.btnSet5)
        ' Channel 5 is not open, so the message appears but the settings are still saved.
        Assert.Equal({"使用ユニットがオープンしていません"}, Messages)
        Assert.Equal("700", GetSetting(AppName, "SettingId5", "totallen"))

        ' The unit refuses a clock of M = 0, so the channel is closed.
        Answer(Sub(f)
                   DirectCast(f, dlgSetting).txtClockM.Text = "0"
                   DirectCast(f, dlgSetting).OK_Button.PerformClick()
               End Sub)
        ClickOn(frm.btnSet0)
        ' The second message names channel 0, whose box is then unchecked and whose devflg is
        ' cleared.
        Assert.Equal("設定エラー発生のため[ID0]の接続はサンプリングできません", Messages(1))
        Assert.False(frm.CheckBox0.Checked)
        Assert.False(gCHSampling(0).devflg)
    End Sub

    <Fact>
    Public Sub SettingsDialog_KeepsItsWindowOpenOnABadValue_AndCancelChangesNothing()
        Dim frm As frmMain = StartMain()
        Dim openAfter As New List(Of Boolean)
        Answer(Sub(f)
                   Dim dlg As dlgSetting = DirectCast(f, dlgSetting)
                   ' An empty total length fails CInt, and 1000001 is expected to fail the range
                   ' check. Each attempt keeps the dialog visible and adds one message.
                   dlg.txtTotalLen.Text = ""
                   dlg.OK_Button.PerformClick()
                   openAfter.Add(dlg.Visible)
                   dlg.txtTotalLen.Text = "1000001"
                   dlg.OK_Button.PerformClick()
                   openAfter.Add(dlg.Visible)
                   dlg.Cancel_Button.PerformClick()
               End Sub)
        ClickOn(frm.btnSet0)

        Assert.Equal({True, True}, openAfter)
        Assert.Equal(2, Messages.Count)
        ' Cancel leaves the setting at 1 and saves nothing; GetSetting returns its empty default
        ' when no value is stored.
        Assert.Equal(1, gCHSampling(0).setting.TotalLen)
        Assert.Equal("", GetSetting(AppName, "SettingId0", "totallen"))
    End Sub

    <Fact>
    Public Sub Record_WritesOneFilePerOpenChannelAndEndsGreen()
        ' Channel 0 opens by default on a first run. Channel 1 is saved open with its own length
        ' and pretrigger, and channel 2 stays closed.
        SaveChannel(0, "totallen", "3000")
        SaveChannel(1, "devflg", "True")
        SaveChannel(1, "totallen", "2000")
        SaveChannel(1, "pretrg", "50")
        Dim frm As frmMain = StartMain()
        AnswerRecording("rec")
        ClickOn(frm.btnSampling)
        Assert.Equal("停　止", frm.btnSampling.Text)
        Assert.True(WaitFor(Function() Idle(frm)))

        Assert.Empty(Messages)
        For Each ch In {New With {.no = 0, .total = 3000, .label = frm.lblCH0}, New With {.no = 1, .total = 2000, .label = frm.lblCH1}}
            Dim setting As CHSETTING, datestr As String = "", memo(4) As String, data As New ArrayList
            ' Each file's header must match the channel's setting, the start time and the memos.
            ' Its data must hold exactly the total length, with some sample above 0.
            Assert.True(ReadBinaryfile(Path.Combine(Folder, "rec_ID" & ch.no & ".tu6"), setting, datestr, memo, data))
            Assert.Equal(ch.total, setting.TotalLen)
            Assert.Equal(gCHSampling(ch.no).setting.pretrg, setting.pretrg)
            Assert.Equal(gMeasStartDate.ToString("yyyy/M/d H:m:s"), datestr)
            Assert.Equal({"memo1", "", "", "", "memo5"}, memo)
            Assert.Equal(ch.total, data.Count)
            Assert.Contains(data.Cast(Of Short), Function(s) s > 0)
            Assert.Equal(ch.total.ToString(), ch.label.Text)
            Assert.Equal(Green, ch.label.BackColor.ToArgb())
        Next
        Assert.False(File.Exists(Path.Combine(Folder, "rec_ID2.tu6")))
        Assert.True(frm.btnGraph.Enabled)
    End Sub

    <Fact>
    Public Sub Record_WithNoUnitOpenOrAFileThatCantBeMade_SaysSo()
        SaveChannel(0, "devflg", "False")
        Dim frm As frmMain = StartMain()
        ClickOn(frm.btnSampling)
        Assert.Equal({"サンプリングするチャンネルが選択されていません"}, Messages)
        Assert.True(Idle(frm))

        ClickOn(frm.CheckBox0)
        ' A folder with the file's name stops the file from being created.
        Directory.CreateDirectory(Path.Combine(Folder, "nofile_ID0.tu6"))
        gCHSampling(0).fsW = Nothing   ' as at the program's first recording
        AnswerRecording("nofile")
        ClickOn(frm.btnSampling)
        Assert.Equal("ファイルエラー発生のため[ID0]の接続はサンプリングできません", Messages(1))
        Assert.False(frm.CheckBox0.Checked)
        Assert.True(Idle(frm))
    End Sub

    <Fact>
    Public Sub Record_EndsRedWhenTheUnitOverflows()
        SaveChannel(0, "clockM", "1")   ' 48 MHz: far more than is read every 200 ms
        SaveChannel(0, "totallen", "1000000")
        Dim frm As frmMain = StartMain()
        AnswerRecording("fast")
        ClickOn(frm.btnSampling)
        Assert.True(WaitFor(Function() Idle(frm)))
        ' The overflow ends the recording with a red label and no samples counted.
        Assert.Equal(Red, frm.lblCH0.BackColor.ToArgb())
        Assert.Equal("0", frm.lblCH0.Text)
    End Sub

    <Fact>
    Public Sub Stop_EndsARecordingThatWaitsForItsTrigger()
        SaveChannel(0, "trglevel", "0.9")   ' above the input's 0.5 V
        SaveChannel(0, "totallen", "100")
        Dim frm As frmMain = StartMain()
        AnswerRecording("wait")
        ClickOn(frm.btnSampling)
        ' After this wait, the trigger, set above the input, has not come, so the recording is
        ' still on with no samples.
        WaitFor(Function() False, 600)
        Assert.Equal("停　止", frm.btnSampling.Text)
        Assert.Equal(0, gCHSampling(0).datCounter)

        ClickOn(frm.btnSampling)
        Assert.True(Idle(frm))
        ' Stop clears mflg and leaves a file whose header reads back but holds no samples.
        Assert.False(gCHSampling(0).mflg)
        Dim setting As CHSETTING, datestr As String = "", memo(4) As String, data As New ArrayList
        Assert.True(ReadBinaryfile(Path.Combine(Folder, "wait_ID0.tu6"), setting, datestr, memo, data))
        Assert.Empty(data)
    End Sub

    <Fact>
    Public Sub SoftTrigger_StartsARecordingOfTriggerType0()
        SaveChannel(0, "trgtype", "0")
        SaveChannel(0, "totallen", "500")
        Dim frm As frmMain = StartMain()
        AnswerRecording("soft")
        ClickOn(frm.btnSampling)
        WaitFor(Function() False, 600)
        ' Trigger type 0 waits with no data until the soft trigger button is clicked.
        Assert.Equal(0, gCHSampling(0).datCounter)
        Assert.True(frm.btnSoftTrg.Enabled)

        ClickOn(frm.btnSoftTrg)
        Assert.True(WaitFor(Function() Idle(frm)))
        ' After the trigger, the full 500 samples are recorded and the label turns green.
        Assert.Equal("500", frm.lblCH0.Text)
        Assert.Equal(Green, frm.lblCH0.BackColor.ToArgb())
    End Sub

    <Fact>
    Public Sub Exit_AsksFirst_IsRefusedWhileRecording_AndClosesTheUnits()
        SaveChannel(0, "trglevel", "0.9")
        Dim frm As frmMain = StartMain()
        ' Answering No to the confirmation keeps the window open.
        MessageAnswer = DialogResult.No
        ClickOn(frm.btnEXIT)
        Assert.Equal({"終了してもよろしいですか"}, Messages)
        Assert.True(frm.Visible)

        AnswerRecording("exit")
        ClickOn(frm.btnSampling)
        ' With the trigger set above the input the recording is still running, so closing is
        ' refused with a message.
        frm.Close()
        Assert.Equal("サンプリング中です。停止してから終了して下さい。", Messages(1))
        Assert.True(frm.Visible)
        ClickOn(frm.btnSampling)

        MessageAnswer = DialogResult.Yes
        ClickOn(frm.btnEXIT)
        Assert.False(frm.Visible)
        ' Exit closes the units, so Sampling_Stop returns 7 for channel 0.
        Assert.Equal(7S, Tusbs01vin1_Sampling_Stop(0))
    End Sub
End Class
