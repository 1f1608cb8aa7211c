' Main window of a 16-channel sampling tool: channel state lives in the shared gCHSampling array,
' indexed 0 to 15, which the handlers here read and update. At load, settings come from the
' registry and the channels saved as enabled are reopened. The sampling button opens one output
' file per enabled channel and starts each device. Timer1 then polls every running channel,
' writing samples until the channel's TotalLen is reached. Other buttons send a software trigger,
' convert recorded files to CSV or WAV, and open graph windows.
Option Explicit On

Imports System.IO
Imports System.Windows.Forms.DataVisualization.Charting

Public Class frmMain
    Private mchkCH() As System.Windows.Forms.CheckBox
    Private mBtnSet() As System.Windows.Forms.Button
    Private mlblCH() As System.Windows.Forms.Label

    ''' <summary>
    ''' Builds arrays indexed by channel number so that code can reach a channel's controls by
    ''' index. The two click handlers get the index back by stripping the prefix from the control's
    ''' Name, so each control's name suffix must equal its array slot. Labels get no handler; they
    ''' are only written to.
    ''' </summary>
    Private Sub SetFormCtrlArray()
        Dim i As Byte

        ReDim mchkCH(15)
        mchkCH(0) = CheckBox0
        mchkCH(1) = CheckBox1
        mchkCH(2) = CheckBox2
        mchkCH(3) = CheckBox3
        mchkCH(4) = CheckBox4
        mchkCH(5) = CheckBox5
        mchkCH(6) = CheckBox6
        mchkCH(7) = CheckBox7
        mchkCH(8) = CheckBox8
        mchkCH(9) = CheckBox9
        mchkCH(10) = CheckBox10
        mchkCH(11) = CheckBox11
        mchkCH(12) = CheckBox12
        mchkCH(13) = CheckBox13
        mchkCH(14) = CheckBox14
        mchkCH(15) = CheckBox15
        For i = 0 To mchkCH.Length - 1
            AddHandler mchkCH(i).Click, AddressOf mchkCH_Click
        Next

        ReDim mBtnSet(15)
        mBtnSet(0) = btnSet0
        mBtnSet(1) = btnSet1
        mBtnSet(2) = btnSet2
        mBtnSet(3) = btnSet3
        mBtnSet(4) = btnSet4
        mBtnSet(5) = btnSet5
        mBtnSet(6) = btnSet6
        mBtnSet(7) = btnSet7
        mBtnSet(8) = btnSet8
        mBtnSet(9) = btnSet9
        mBtnSet(10) = btnSet10
        mBtnSet(11) = btnSet11
        mBtnSet(12) = btnSet12
        mBtnSet(13) = btnSet13
        mBtnSet(14) = btnSet14
        mBtnSet(15) = btnSet15
        For i = 0 To mBtnSet.Length - 1
            AddHandler mBtnSet(i).Click, AddressOf mBtnSet_Click
        Next

        ReDim mlblCH(15)
        mlblCH(0) = lblCH0
        mlblCH(1) = lblCH1
        mlblCH(2) = lblCH2
        mlblCH(3) = lblCH3
        mlblCH(4) = lblCH4
        mlblCH(5) = lblCH5
        mlblCH(6) = lblCH6
        mlblCH(7) = lblCH7
        mlblCH(8) = lblCH8
        mlblCH(9) = lblCH9
        mlblCH(10) = lblCH10
        mlblCH(11) = lblCH11
        mlblCH(12) = lblCH12
        mlblCH(13) = lblCH13
        mlblCH(14) = lblCH14
        mlblCH(15) = lblCH15
    End Sub

    ''' <summary>
    ''' Loads each channel's settings from the per-user VB registry store, under section
    ''' SettingId&lt;n&gt;, using the default string when a value is missing. CInt, CByte and CSng
    ''' throw if a stored value is not numeric or is out of range. unitflg and dcf are not stored
    ''' and are reset on every load.
    ''' </summary>
    Private Sub ReadRegistrySetdata()
        Const tusbname As String = "UnitACCVIN"
        Dim key As String
        Dim i As Byte

        For i = 0 To 15
            key = "SettingId" & CStr(i)

            gCHSampling(i).setting.unitflg = 0
            gCHSampling(i).setting.dcf = 1.0!
            gCHSampling(i).setting.ClockM = CInt(GetSetting(tusbname, key, "clockM", "480"))
            gCHSampling(i).setting.ClockN = CByte(GetSetting(tusbname, key, "clockN", "0"))

            gCHSampling(i).setting.rangeflg = CByte(GetSetting(tusbname, key, "rangeflg", "0"))
            gCHSampling(i).setting.TotalLen = CInt(GetSetting(tusbname, key, "totallen", "1"))
            gCHSampling(i).setting.pretrg = CInt(GetSetting(tusbname, key, "pretrg", "0"))
            gCHSampling(i).setting.trgtype = CByte(GetSetting(tusbname, key, "trgtype", "1"))
            gCHSampling(i).setting.trglevel = CSng(GetSetting(tusbname, key, "trglevel", "0"))

            ' Only channel 0 defaults to enabled when the registry has no entry, so a first run
            ' starts with one channel selected.
            If i = 0 Then
                gCHSampling(i).devflg = CBool(GetSetting(tusbname, key, "devflg", "1"))
            Else
                gCHSampling(i).devflg = CBool(GetSetting(tusbname, key, "devflg", "0"))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Writes the same keys that ReadRegistrySetdata reads back, so any key added to one routine
    ''' must be added to the other.
    ''' </summary>
    Private Sub SaveRegistrySetdata(chno As Byte)
        Const tusbname As String = "UnitACCVIN"
        Dim key As String

        key = "SettingId" & CStr(chno)

        SaveSetting(tusbname, key, "clockM", CStr(gCHSampling(chno).setting.ClockM))
        SaveSetting(tusbname, key, "clockN", CStr(gCHSampling(chno).setting.ClockN))
        SaveSetting(tusbname, key, "rangeflg", CStr(gCHSampling(chno).setting.rangeflg))
        SaveSetting(tusbname, key, "totallen", CStr(gCHSampling(chno).setting.TotalLen))
        SaveSetting(tusbname, key, "pretrg", CStr(gCHSampling(chno).setting.pretrg))
        SaveSetting(tusbname, key, "trgtype", CStr(gCHSampling(chno).setting.trgtype))
        SaveSetting(tusbname, key, "trglevel", CStr(gCHSampling(chno).setting.trglevel))
        SaveSetting(tusbname, key, "devflg", CStr(gCHSampling(chno).devflg))
    End Sub

    ''' <summary>
    ''' A white label showing "0" marks an enabled channel and a blank label marks a disabled one.
    ''' devflg is saved on every refresh, so the registry follows the checkbox state without a
    ''' separate save.
    ''' </summary>
    Private Sub UpdateChannelStatus(chno As Short)
        If gCHSampling(chno).devflg Then
            mlblCH(chno).BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
            mlblCH(chno).Text = "0"
        Else
            mlblCH(chno).BackColor = System.Drawing.ColorTranslator.FromOle(&H8000000F)
            mlblCH(chno).Text = ""
        End If
        Dim tusbname As String = "UnitACCVIN"
        Dim key As String = "SettingId" & CStr(chno)

        SaveSetting(tusbname, key, "devflg", CStr(gCHSampling(chno).devflg))
    End Sub

    Private Sub mchkCH_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim index As Byte
        Dim retcode As Short
        Dim chBox As CheckBox

        chBox = CType(sender, System.Windows.Forms.CheckBox)
        ' CByte throws if the name suffix is not numeric.
        index = CByte(chBox.Name.Replace("CheckBox", ""))
        If index >= 0 And index < CHMAX Then
            ' Checking the box opens the device and marks the channel enabled only when DeviceOpen
            ' returns 0. On failure the box is unchecked again. Either way, UpdateChannelStatus
            ' then redraws the label and saves devflg.
            If mchkCH(index).Checked Then
                retcode = DeviceOpen(index)
                If retcode = 0 Then
                    gCHSampling(index).devflg = True
                Else
                    DispDevErrorMsg(retcode)
                    mchkCH(index).Checked = False
                End If
            Else
                DeviceClose(index)
            End If
            UpdateChannelStatus(index)
        End If
    End Sub

    ''' <summary>
    ''' Shows the settings dialog for one channel. On OK the new settings are saved to the registry
    ''' even if the device is closed. When the device is open they are also sent with
    ''' DevSamplingSet. A nonzero result closes the device and reports the channel as unusable. The
    ''' checkbox is then synced to devflg, which the close may have changed.
    ''' </summary>
    Private Sub mBtnSet_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim index As Byte
        Dim setBtn As Button = CType(sender, System.Windows.Forms.Button)

        index = CByte(setBtn.Name.Replace("btnSet", ""))
        If index >= 0 And index <= 15 Then
            Dim dlg As dlgSetting = New dlgSetting

            dlg.SetChannelData(index, gCHSampling(index).setting)
            If dlg.ShowDialog() = DialogResult.OK Then
                dlg.GetChannelData(gCHSampling(index).setting)
                SaveRegistrySetdata(index)
                If gCHSampling(index).devflg Then
                    If DevSamplingSet(index) Then
                        DeviceClose(index)
                        DispErrorMessage("設定エラー発生のため" & "[ID" & CStr(index) & "]" & "の接続はサンプリングできません")
                    End If
                Else
                    DispErrorMessage("使用ユニットがオープンしていません")
                End If
                UpdateChannelStatus(index)
                mchkCH(index).Checked = gCHSampling(index).devflg
            End If
        End If
    End Sub

    ''' <summary>
    ''' True gives the idle layout: a green start button, with settings, conversion, graph and exit
    ''' enabled and the soft trigger disabled. False gives the running layout: a pink stop button,
    ''' with only the soft trigger enabled.
    ''' </summary>
    Private Sub EnableButton(flg As Boolean)

        If flg Then
            btnSoftTrg.Enabled = False
            btnSampling.BackColor = Color.LightGreen
            btnSampling.Text = "開　始"
        Else
            btnSoftTrg.Enabled = True
            btnSampling.BackColor = Color.LightPink
            btnSampling.Text = "停　止"
        End If
        FrameSetting.Enabled = flg
        btnConvFile.Enabled = flg
        btnGraph.Enabled = flg
        btnEXIT.Enabled = flg
    End Sub

    ''' <summary>
    ''' Refuses to close while sampling and asks for confirmation. It closes all 16 devices, not
    ''' only the enabled ones.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim i As Short

        If gSmpflg Then
            DispErrorMessage("サンプリング中です。停止してから終了して下さい。")
            e.Cancel = True
            Exit Sub
        End If
        If MessageBox.Show("終了してもよろしいですか", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            e.Cancel = True
            Exit Sub
        End If
        For i = 0 To 15
            DeviceClose(i)
        Next
        e.Cancel = False
    End Sub

    ''' <summary>
    ''' Order matters here: the control arrays must exist before UpdateChannelStatus uses mlblCH,
    ''' and settings must be read before channels are reopened.
    ''' </summary>
    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim i As Integer

        SetFormCtrlArray()
        InitSmpstatus(False)
        ReadRegistrySetdata()
        For i = 0 To 15
            If gCHSampling(i).devflg Then
                ' A nonzero DeviceOpen result counts as failure and clears devflg. The
                ' UpdateChannelStatus call below then saves that channel as disabled.
                If DeviceOpen(CShort(i)) Then
                    gCHSampling(i).devflg = False
                End If
            End If
            mchkCH(i).Checked = gCHSampling(i).devflg
            UpdateChannelStatus(CShort(i))
        Next
        gSmpflg = False
        EnableButton(True)
        gGraphFormList.Clear()
    End Sub

    Private Sub btnEXIT_Click(sender As Object, e As EventArgs) Handles btnEXIT.Click

        Try
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DispResultBackColor(chno As Short, flg As Boolean)

        If flg Then
            mlblCH(chno).BackColor = System.Drawing.ColorTranslator.FromOle(RGB(128, 255, 128))
        Else
            mlblCH(chno).BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 128, 128))
        End If
    End Sub

    ''' <summary>
    ''' Sends a software trigger only to running channels whose trgtype is 0. A nonzero result stops
    ''' that channel and marks it red. The first success disables the button, but the loop still
    ''' triggers the remaining channels.
    ''' </summary>
    Private Sub btnSoftTrg_Click(sender As Object, e As EventArgs) Handles btnSoftTrg.Click
        Dim rt As Short = 0
        Dim i As Short

        For i = 0 To 15
            If gCHSampling(i).mflg And (gCHSampling(i).setting.trgtype = 0) Then
                rt = Tusbs01vin1_Sampling_Trigger(i)
                If rt Then
                    rt = StopCHSampling(i)
                    DispResultBackColor(i, False)
                Else
                    btnSoftTrg.Enabled = False
                End If
            End If
        Next
    End Sub

    Private Function IsOpenDevice() As Boolean
        Dim rt As Boolean = False
        Dim i As Short

        For i = 0 To 15
            If gCHSampling(i).devflg Then
                rt = True
                Exit For
            End If
        Next
        Return rt
    End Function

    ''' <summary>
    ''' Returns True as soon as the user declines to overwrite, and the caller treats True as
    ''' "abort". The user is asked once for each enabled channel whose file already exists, until
    ''' they answer No.
    ''' </summary>
    Private Function IsOverwrite(bfname As String) As Boolean
        Dim rt As Boolean = False
        Dim i As Byte

        For i = 0 To 15
            If gCHSampling(i).devflg Then
                If File.Exists(GetChannelFilename(bfname, i)) Then
                    If MessageBox.Show("上書きされるファイルがありますがよろしいですか？", "Message", MessageBoxButtons.YesNo) = DialogResult.No Then
                        rt = True
                        Exit For
                    End If
                End If
            End If
        Next
        Return rt
    End Function

    ''' <summary>
    ''' Converts the trigger level to the device's integer scale: round(trglevel × 6400) × a
    ''' multiplier set by rangeflg (1, 10 or 100). For example, 0.5 at rangeflg 0 gives 3200, and
    ''' 0.05 at rangeflg 2 gives 320 × 100 = 32000. The product is a Short, so it must stay within
    ''' -32768 to 32767. A rangeflg outside 0 to 2 leaves the multiplier at 0, which gives a level
    ''' of 0.
    ''' </summary>
    Private Function ConvDeviceLevelValue(chno As Short) As Short
        Dim rt As Short
        Dim rangemult As Short

        Select Case gCHSampling(chno).setting.rangeflg
            Case 0
                rangemult = 1
            Case 1
                rangemult = 10
            Case 2
                rangemult = 100
        End Select
        rt = CShort(Math.Round(gCHSampling(chno).setting.trglevel * 6400)) * rangemult
        Return rt
    End Function

    ''' <summary>
    ''' The channel is stopped before each start, and the start is attempted only if that stop
    ''' returns 0. The device always gets TOTALLENMAX as the length. The per-channel TotalLen limit
    ''' is applied later, in ReadSamplingData, by counting the samples written.
    ''' </summary>
    Private Function StartCHSampling(chno As Short) As Short
        Dim rt As Short = 0
        Dim triggerlevel As Short

        triggerlevel = ConvDeviceLevelValue(chno)
        rt = Tusbs01vin1_Sampling_Stop(chno)
        If rt = 0 Then
            rt = Tusbs01vin1_Sampling_Start(chno, gCHSampling(chno).setting.trgtype, triggerlevel, gCHSampling(chno).setting.pretrg, TOTALLENMAX)
        End If
        Return rt
    End Function

    Private Function IsStartSamplingCH() As Boolean
        Dim i As Short
        Dim rt As Boolean = False

        For i = 0 To 15
            If gCHSampling(i).mflg Then
                rt = True
                Exit For
            End If
        Next

        Return rt
    End Function

    ''' <summary>
    ''' Closes each running channel's file before stopping it, and marks every such channel green.
    ''' Timer1 is disabled first so that no tick polls a channel in the middle of shutdown.
    ''' </summary>
    Private Sub StopSampling()
        Dim i As Short

        Timer1.Enabled = False
        For i = 0 To 15
            If gCHSampling(i).mflg Then
                WriteCHFileClose(i)
                StopCHSampling(i)
                DispResultBackColor(i, True)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Toggles between starting and stopping. gSmpflg is used as the current state.
    ''' </summary>
    Private Sub btnSampling_Click(sender As Object, e As EventArgs) Handles btnSampling.Click
        Dim i As Short

        If gSmpflg = False Then
            InitSmpstatus(True)
            If IsOpenDevice() = False Then
                DispErrorMessage("サンプリングするチャンネルが選択されていません")
                EnableButton(True)
                Exit Sub
            End If

            If dlgFileSave.ShowDialog() = DialogResult.OK Then
                ' gSmpFilename is the base name from which each channel's file name is built.
                If IsOverwrite(gSmpFilename) = True Then Exit Sub

                gMeasStartDate = Now
                ' Each enabled channel is handled on its own: open its file, then start its
                ' device. A failure at either step releases that channel and reports it, and the
                ' other channels carry on. The label and checkbox are refreshed for all 16
                ' channels so they match devflg after any release.
                For i = 0 To 15
                    If gCHSampling(i).devflg Then
                        gCHSampling(i).fname = GetChannelFilename(gSmpFilename, i)
                        If WriteCHFileOpen(i) Then
                            If StartCHSampling(i) = 0 Then
                                gCHSampling(i).mflg = True
                            Else
                                CHStopClose(i)
                                WriteCHFileClose(i)
                                DispErrorMessage("サンプリング開始エラー発生のため" & "[ID" & CStr(i) & "]" & "の接続はサンプリングできません")
                            End If
                        Else
                            CHStopClose(i)
                            DispErrorMessage("ファイルエラー発生のため" & "[ID" & CStr(i) & "]" & "の接続はサンプリングできません")
                        End If

                    End If
                    UpdateChannelStatus(i)
                    mchkCH(i).Checked = gCHSampling(i).devflg
                Next
                ' The run continues only if at least one channel was started. Otherwise the idle
                ' layout is restored.
                gSmpflg = IsStartSamplingCH()
                If gSmpflg Then
                    EnableButton(False)
                    lblDateTime.Text = gMeasStartDate.ToString("yyyy/MM/dd HH:mm:ss")
                    Timer1.Interval = TMINTERVAL
                    Timer1.Enabled = True
                Else
                    EnableButton(True)
                End If

            End If
        Else
            StopSampling()
            gSmpflg = False
            EnableButton(True)
        End If
    End Sub

    Private Sub btnConvFile_Click(sender As Object, e As EventArgs) Handles btnConvFile.Click
        Dim convSrcfname As String = ""
        Dim convDestfname As String = ""
        Dim convok As Boolean = False

        With Me.OpenFileDialog1
            .FileName = ""
            .Title = "変換元ファイル"
            .Filter = "専用ファイル  (*.tu6)|*.tu6| All files (*.*)|*.*"
            .FilterIndex = 1
            .RestoreDirectory = True
            If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                convSrcfname = .FileName

                With Me.SaveFileDialog1
                    .OverwritePrompt = True
                    .FileName = System.IO.Path.GetFileNameWithoutExtension(convSrcfname)
                    .Title = "変換先ファイル"
                    .Filter = "CSVファイル  (*.csv)|*.csv|WAVファイル  (*.wav)|*.wav| All files (*.*)|*.*"
                    If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                        convDestfname = .FileName
                        convok = True
                    End If
                End With
            End If
        End With

        ' The converter is chosen by name: any ".csv" after position 0 selects CSV, and everything
        ' else goes to WAV. A CSV result code other than 0, 2, 10 or 20 shows no message.
        If convok And convDestfname.Length >= 5 Then
            If convDestfname.LastIndexOf(".csv") > 0 Then
                ' Code 2 means written, but with more samples than some applications read.
                Select Case FileConvCSV(convSrcfname, convDestfname)
                    Case 0
                        DispOKMessage("正常に終了しました")
                    Case 2
                        DispOKMessage("アプリケーションによっては全データを読込むことができません")
                    Case 10
                        DispErrorMessage("変換元のファイル読込みを失敗しました")
                    Case 20
                        DispErrorMessage("ファイル変換処理を失敗しました")
                End Select
            Else
                If FileConvWAV(convSrcfname, convDestfname) Then
                    DispOKMessage("正常に終了しました")
                Else
                    DispErrorMessage("エラー発生のためファイル変換を失敗しました")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Exact, case-sensitive match against the file names in gGraphFormList.
    ''' </summary>
    Private Function IsGraphForm(fname As String) As Boolean
        Dim rt As Boolean = False
        Dim appl = From name In gGraphFormList
                   Where name = fname

        If appl.Count >= 1 Then rt = True
        Return rt
    End Function

    ''' <summary>
    ''' Opens a graph window for a recorded file, unless that file is already shown. Nothing happens
    ''' when 16 entries are already in gGraphFormList.
    ''' </summary>
    Private Sub btnGraph_Click(sender As Object, e As EventArgs) Handles btnGraph.Click
        Dim fname As String
        If gGraphFormList.Count < 16 Then
            With Me.OpenFileDialog1
                .FileName = ""
                .Filter = "専用ファイル  (*.tu6)|*.tu6| All files (*.*)|*.*"
                .FilterIndex = 1
                .RestoreDirectory = True
                If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    fname = .FileName
                    If Not IsGraphForm(fname) Then
                        Dim frm As New frmGraph
                        frm.SetFilename(fname)
                        frm.Show()
                    Else
                        DispOKMessage("このファイルはすでに表示されています")
                    End If
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Polls one channel and returns 1 when TotalLen has been reached, 0 to keep sampling, or -1 to
    ''' stop the channel as failed. A device error from the status read also gives -1.
    ''' </summary>
    Private Function ReadSamplingData(chno As Short) As Short
        Dim rt As Short
        Dim trgflg As Byte, stflg As Byte, length As Integer
        Dim smpdata(DATBUFMAX) As Short
        Dim i As Integer
        Dim endflg As Boolean
        Dim sres As Short

        rt = Tusbs01vin1_Status_Read(chno, trgflg, stflg, length)
        If rt Then
            sres = -1
            DispDevErrorMsg(rt)
            rt = sres
        Else
            ' stflg = 1 gives -1 without reading. trgflg = 1 gives 0 without reading. trgflg = 0
            ' reads pending data but returns -1 unless that data completes TotalLen. Any other
            ' trgflg reads data and returns 0.
            If stflg = 1 Then
                endflg = False
                sres = -1
            ElseIf trgflg = 0 Then
                endflg = True
                sres = -1
            ElseIf trgflg = 1 Then
                endflg = False
                sres = 0
            Else
                endflg = True
                sres = 0
            End If
            ' Data is read only while datCounter is below TotalLen, and the buffer is resized to
            ' the reported length.
            If endflg And (length > 0) Then
                If gCHSampling(chno).datCounter < gCHSampling(chno).setting.TotalLen Then
                    ReDim smpdata(0 To length - 1)
                    rt = Tusbs01vin1_Memory_Read(chno, smpdata, length)
                    If rt = 0 Then
                        Try
                            ' Samples are written one at a time and counted. Once the count
                            ' reaches TotalLen, the rest of the block is dropped. For example,
                            ' with TotalLen 1000, datCounter 900 and length 256, the loop writes
                            ' 100 samples and returns 1.
                            For i = 0 To length - 1
                                gCHSampling(chno).bw.Write(smpdata(i))
                                gCHSampling(chno).datCounter += 1
                                If gCHSampling(chno).datCounter >= gCHSampling(chno).setting.TotalLen Then
                                    sres = 1
                                    Exit For
                                End If
                            Next
                        Catch ex As Exception
                            sres = -1
                            DispErrorMessage(ex.Message)
                        End Try
                    Else
                        DispDevErrorMsg(rt)
                        sres = -1
                    End If
                End If
            End If
            rt = sres
        End If
        Return rt
    End Function

    ''' <summary>
    ''' Each tick polls the running channels and shows their sample counts. Any nonzero result
    ''' closes the channel's file and stops it, colouring the label green for 1 and red for -1.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Dim chres As Short
        Dim i As Short

        If gSmpflg Then
            For i = 0 To 15
                If gCHSampling(i).mflg Then
                    chres = ReadSamplingData(i)
                    mlblCH(i).Text = gCHSampling(i).datCounter.ToString
                    If chres Then
                        WriteCHFileClose(i)
                        StopCHSampling(i)
                        If chres = 1 Then
                            DispResultBackColor(i, True)
                        Else
                            DispResultBackColor(i, False)
                        End If
                    End If
                End If
            Next
        End If
        ' The run ends only when IsStartSamplingCH finds no channel with mflg still set. At that
        ' point the timer is turned off and the idle layout is restored.
        gSmpflg = IsStartSamplingCH()
        If gSmpflg = False Then
            Timer1.Enabled = False
            StopSampling()
            gSmpflg = False
            EnableButton(True)
        End If
    End Sub
End Class
