''' <summary>
''' Opens frmGraph on .tu6 files written by WriteTu6, mostly a 2000-sample ramp from -1000 to 999
''' counts. It checks the header labels, the suggested Y limits, the chart points and axis limits,
''' and the X range as chosen and as scrolled by half a view. It also covers long files reduced to
''' minimum and maximum pairs, and printing. Expected values come from Volts and from the X position
''' (sample number - 1) / DataUnitTM that clsMyChart plots.
''' </summary>
Public Class GraphTests
    Inherits ProgramTest

    ''' <summary>10 kHz, range ×10: a count of 6400 is 0.1 V.</summary>
    Private Shared ReadOnly Setting As New CHSETTING With {.ClockM = 48, .ClockN = 2, .rangeflg = 1, .TotalLen = 2000, .pretrg = 20, .trgtype = 4, .trglevel = 0.25F}
    Private ReadOnly mFile As String = Path.Combine(Folder, "g_ID0.tu6")

    Public Sub New()
        ' A ramp of 2000 samples, -1000 to 999 counts.
        WriteTu6(mFile, Setting, Enumerable.Range(-1000, 2000).Select(Function(i) CShort(i)))
    End Sub

    Private Shared Function Volts(count As Integer) As Double
        ' At range ×10 a count of 6400 is 0.1 V, so 999 counts gives 999 / 6400 × 0.1 ≈ 0.01561 V.
        Return count / 6400 * 0.1
    End Function

    Private Function OpenGraph(Optional name As String = Nothing) As frmGraph
        Dim frm As New frmGraph
        frm.SetFilename(If(name, mFile))
        frm.Show()
        Return frm
    End Function

    Private Shared Function Points(graph As frmGraph) As DataVisualization.Charting.DataPointCollection
        Return graph.Chart1.Series(0).Points
    End Function

    <Fact>
    Public Sub GraphButton_ShowsTheFileOnceUntilItIsClosed()
        Dim main As frmMain = StartMain()
        Answer(ChooseFile(mFile))
        ClickOn(main.btnGraph)
        Dim graph As frmGraph = Application.OpenForms.OfType(Of frmGraph).Single()

        Assert.Equal(mFile, graph.TextBox1.Text)
        Assert.Equal(New Date(2026, 12, 1, 9, 5, 7).ToString("yyyy/M/d H:m:s"), graph.lblDate.Text)
        ' In order: data count, clock, range, total length, pretrigger, the text for trigger type
        ' 4, and trigger level.
        Assert.Equal({"2000", "10.0KHz", "×10", "2000", "20", "立上り", "0.25"},
                     {graph.lblDatanum.Text, graph.lblSetdat2.Text, graph.lblSetdat3.Text, graph.lblSetdat5.Text,
                      graph.lblSetdat6.Text, graph.lblSetdat7.Text, graph.lblSetdat8.Text})
        Assert.Equal(Volts(-1000), CDbl(graph.txtDispMin.Text), 4)
        Assert.Equal(Volts(999), CDbl(graph.txtDispMax.Text), 4)
        Assert.Equal(2000, Points(graph).Count)
        Assert.Equal(Volts(-1000), Points(graph)(0).YValues(0), 6)
        ' Sample 2000 sits at (2000 - 1) / DataUnitTM = 199.9, so DataUnitTM is 10 samples per
        ' msec at 10 kHz.
        Assert.Equal(199.9, Points(graph)(1999).XValue, 6)   ' msec at 10 kHz
        Assert.Equal("開始からの経過時間(msec)", graph.Chart1.ChartAreas(0).AxisX.Title)

        Answer(ChooseFile(mFile))
        ClickOn(main.btnGraph)
        ' Choosing the same file again raises a message instead of a second window.
        Assert.Equal({"このファイルはすでに表示されています"}, Messages)
        Assert.Single(Application.OpenForms.OfType(Of frmGraph))

        ClickOn(graph.OK_Button)
        ' Closing with OK takes the form off gGraphFormList, so the next open is allowed and adds
        ' no message.
        Assert.Empty(gGraphFormList)
        Answer(ChooseFile(mFile))
        ClickOn(main.btnGraph)
        Assert.Single(Application.OpenForms.OfType(Of frmGraph))
        Assert.Single(Messages)
    End Sub

    <Fact>
    Public Sub YRange_IsFixedChecked_AndReturnedToAuto()
        Dim graph As frmGraph = OpenGraph()
        Dim axisY As DataVisualization.Charting.Axis = graph.Chart1.ChartAreas(0).AxisY
        graph.txtDispMin.Text = "0.1"
        graph.txtDispMax.Text = "0.4"
        ClickOn(graph.btnSetYMaxmin)
        Assert.Equal({0.1, 0.4}, {axisY.Minimum, axisY.Maximum})

        graph.txtDispMin.Text = "0.4"
        ' A minimum equal to the maximum is rejected, and the limits set before stay.
        ClickOn(graph.btnSetYMaxmin)
        Assert.Equal({"表示範囲の設定値に誤りがあります"}, Messages)
        Assert.Equal(0.1, axisY.Minimum)

        ClickOn(graph.btnSetYAll)
        Assert.True(Double.IsNaN(axisY.Minimum) And Double.IsNaN(axisY.Maximum))
    End Sub

    <Fact>
    Public Sub XRange_ShowsTheChosenSamples_ScrollsByHalfAView_AndReturnsToAll()
        Dim graph As frmGraph = OpenGraph()
        Dim axisX As DataVisualization.Charting.Axis = graph.Chart1.ChartAreas(0).AxisX
        graph.txtXMin.Text = "100"
        graph.txtXMax.Text = "900"
        ClickOn(graph.btnSetXMaxmin)
        ' Samples 100 to 900 inclusive are 801 points. The first is sample 100, ramp value -1000 +
        ' 99, at (100 - 1) / 10 = 9.9 msec; the last is at (900 - 1) / 10 = 89.9.
        Assert.Equal(801, Points(graph).Count)
        Assert.Equal(Volts(-1000 + 99), Points(graph)(0).YValues(0), 6)
        Assert.Equal(9.9, axisX.Minimum, 6)
        Assert.Equal(89.9, axisX.Maximum, 6)

        ClickOn(graph.btnGrRight)
        ' The view is 800 samples wide, so a scroll moves it 400: 100-900 becomes 500-1300, and
        ' Left brings it back.
        Assert.Equal({"500", "1300"}, {graph.txtXMin.Text, graph.txtXMax.Text})
        Assert.Equal(Volts(-1000 + 499), Points(graph)(0).YValues(0), 6)
        ClickOn(graph.btnGrLeft)
        Assert.Equal({"100", "900"}, {graph.txtXMin.Text, graph.txtXMax.Text})

        graph.txtXMax.Text = "2001"
        ClickOn(graph.btnSetXMaxmin)
        ' 2001 is more than the 2000 samples, so the points drawn before are kept.
        Assert.Equal({"最大値に取込みデータ数以上の値が入力されました"}, Messages)
        Assert.Equal(801, Points(graph).Count)

        graph.txtXMin.Text = "abc"
        ClickOn(graph.btnGrRight)
        ' A minimum that does not parse stops the scroll with the input-error message, the second
        ' one recorded.
        Assert.Equal("入力に誤りがあります", Messages(1))

        ClickOn(graph.btnSetXAll)
        Assert.Equal({"1", "2000"}, {graph.txtXMin.Text, graph.txtXMax.Text})
        Assert.Equal(2000, Points(graph).Count)
    End Sub

    <Fact>
    Public Sub ALongFile_IsDrawnAsMinMaxPairs_AndAFlatOneGetsAWiderYRange()
        Dim longFile As String = Path.Combine(Folder, "long.tu6")
        ' Each group of six samples is 0, 1, 2, 5000, 4, 5, so every bucket's minimum is 0 and its
        ' maximum 5000. The 5000 buckets give 10000 points, with 0 drawn before 5000.
        Dim samples As Short() = Enumerable.Range(0, 30000).Select(Function(i) CShort(If(i Mod 6 = 3, 5000, i Mod 6))).ToArray()
        Dim longSetting As CHSETTING = Setting
        longSetting.TotalLen = samples.Length
        WriteTu6(longFile, longSetting, samples)
        Dim graph As frmGraph = OpenGraph(longFile)
        ' 30000 samples in buckets of 6, each kept as its minimum and maximum.
        Assert.Equal(10000, Points(graph).Count)
        Assert.Equal(Volts(0), Points(graph)(0).YValues(0), 6)
        Assert.Equal(Volts(5000), Points(graph)(1).YValues(0), 6)

        Dim flatFile As String = Path.Combine(Folder, "flat.tu6")
        WriteTu6(flatFile, Setting, Enumerable.Repeat(0S, 100))
        graph = OpenGraph(flatFile)
        ' With every sample at 0, the suggested Y limits become -1 and 1, shown with five
        ' decimals.
        Assert.Equal({"-1.00000", "1.00000"}, {graph.txtDispMin.Text, graph.txtDispMax.Text})
    End Sub

    <Fact>
    Public Sub AFileLongerThanOneView_ScrollsFromItsFirstView()
        Dim longFile As String = Path.Combine(Folder, "long150k.tu6")
        Dim longSetting As CHSETTING = Setting
        longSetting.TotalLen = 150000
        ' 100000 samples of 0 are followed by 50000 of 3200 counts (0.05 V). The first view,
        ' samples 1 to 100000, holds only zeros; one scroll right ends the view at the last sample
        ' and takes in the 3200 run.
        WriteTu6(longFile, longSetting, Enumerable.Repeat(0S, 100000).Concat(Enumerable.Repeat(3200S, 50000)))
        Dim graph As frmGraph = OpenGraph(longFile)
        Assert.Equal({"1", "100000"}, {graph.txtXMin.Text, graph.txtXMax.Text})
        Assert.Equal(Volts(0), Points(graph).Max(Function(p) p.YValues(0)))
        ClickOn(graph.btnGrRight)
        Assert.Equal({"50000", "150000"}, {graph.txtXMin.Text, graph.txtXMax.Text})
        Assert.Equal(Volts(3200), Points(graph).Max(Function(p) p.YValues(0)), 6)
        ClickOn(graph.btnGrLeft)
        Assert.Equal({"1", "100000"}, {graph.txtXMin.Text, graph.txtXMax.Text})
    End Sub

    ''' <summary>Chooses the orientation in Mono's page setup dialog and accepts it.</summary>
    Private Shared Function SetUpPage(orientation As String) As Action(Of Form)
        Return Sub(f)
                   Dim group As Control = f.Controls.Cast(Of Control).Single(Function(c) c.Text = "Orientation")
                   ' Finds the radio button among the Orientation group's controls by its text
                   ' with the mnemonic & removed, then accepts through the form's AcceptButton.
                   DirectCast(group.Controls.Cast(Of Control).Single(Function(c) c.Text.Replace("&", "") = orientation), RadioButton).Checked = True
                   DirectCast(f.AcceptButton, Button).PerformClick()
               End Sub
    End Function

    <Fact>
    Public Sub Print_OpensThePreviewOfThePage_AndPrintsInTheOrientationSetUp()
        Dim graph As frmGraph = OpenGraph()
        Dim preview As PrintPreviewDialog = Nothing
        Answer(Sub(f)
                   preview = TryCast(f, PrintPreviewDialog)
                   WaitFor(Function() False, 1000)
                   f.Close()
               End Sub)
        ClickOn(graph.btnPrint)

        Assert.NotNull(preview)
        Assert.Same(graph.PrintDocument1, preview.Document)
        Assert.True(graph.PrintDocument1.DefaultPageSettings.Landscape)
        ' At these indices prDatainfo holds the file name, the same label texts as the window, and
        ' the unit.
        Assert.Equal({mFile, "2000", "10.0KHz", "×10", "2000", "20", "立上り", "0.25", "[V]"},
                     {0, 2, 4, 5, 7, 8, 9, 10, 11}.Select(Function(i) CStr(prDatainfo(i))))

        ' The preview's print button: page setup, then the page laid out on the paper chosen.
        Answer(SetUpPage("Portrait"))
        graph.OutPrinter()
        Dim paper As Printing.PaperSize = graph.PrintDocument1.DefaultPageSettings.PaperSize
        ' PaperSize is in hundredths of an inch and 0.01 inch is 0.254 mm, so mPrPaperW is the
        ' paper width in mm. In portrait it is the paper's width.
        Assert.Equal(CSng(paper.Width * 0.254), mPrPaperW)
        Answer(SetUpPage("Landscape"))
        graph.OutPrinter()
        Assert.True(graph.PrintDocument1.DefaultPageSettings.Landscape)
        ' In landscape the printed width and height swap to the paper's height and width.
        Assert.Equal({CSng(paper.Height * 0.254), CSng(paper.Width * 0.254)}, {mPrPaperW, mPrPaperH})
    End Sub
End Class
