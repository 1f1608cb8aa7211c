''' <summary>
''' Converts a three-sample .tu6 file, written fresh for each test by the constructor, to CSV and to
''' WAV, and checks the output line by line or byte by byte. It then drives the main window's
''' convert button with a file long enough to draw a warning and with one too short to read.
''' </summary>
Public Class ConversionTests
    Inherits ProgramTest

    ''' <summary>1 kHz, range ×100.</summary>
    Private Shared ReadOnly Setting As New CHSETTING With {.ClockM = 48, .ClockN = 3, .rangeflg = 2, .TotalLen = 3, .pretrg = 1, .trgtype = 5, .trglevel = -0.5F}
    Private ReadOnly mSource As String = Path.Combine(Folder, "c_ID0.tu6")

    Public Sub New()
        WriteTu6(mSource, Setting, {100S, -200S, 300S})
    End Sub

    <Fact>
    Public Sub Csv_HoldsTheHeaderRowsAndOneRowPerSample()
        Dim dest As String = Path.Combine(Folder, "c.csv")
        Assert.Equal(0, CInt(FileConvCSV(mSource, dest)))
        Dim q As String = """"
        Assert.Equal({q & "TUSB-S01VINデータ収集ユニット" & q,
                      q & "測定日" & q & "," & q & New Date(2026, 12, 1, 9, 5, 7).ToString("yyyy/M/d H:m:s") & q,
                      """メモ１"",""m1""", """メモ２"",""m2""", """メモ３"",""m3""", """メモ４"",""m4""", """メモ５"",""m5""",
                      """サンプリングクロック"",""1.0KHz""", """レンジ"",""×100""", """全取込み長"",""3""",
                      """プレトリガ長"",""1""", """トリガタイプ"",""立下り""", """トリガレベル"",""-0.5""",
                      """取込みデータ数"",""3""", "100", "-200", "300"}, File.ReadAllLines(dest))
    End Sub

    <Fact>
    Public Sub Wav_IsMono16BitPcmAtTheFilesClock()
        Dim dest As String = Path.Combine(Folder, "c.wav")
        Assert.True(FileConvWAV(mSource, dest))
        Dim b As Byte() = File.ReadAllBytes(dest)
        Dim ascii As Func(Of Integer, String) = Function(at) Text.Encoding.ASCII.GetString(b, at, 4)
        Assert.Equal({"RIFF", "WAVE", "fmt ", "data"}, {ascii(0), ascii(8), ascii(12), ascii(36)})
        ' RIFF size is 36 + 6 data bytes = 42 and the fmt size is 16. The sample rate is 1000 from
        ' the 1 kHz clock, the byte rate 1000 × 2 bytes = 2000, and the data size 3 samples × 2 =
        ' 6.
        Assert.Equal({36 + 2 * 3, 16, 1000, 2000, 2 * 3}, {4, 16, 24, 28, 40}.Select(Function(at) BitConverter.ToInt32(b, at)))
        ' PCM format 1, one channel, block align 2 and 16 bits, then the three samples as written.
        Assert.Equal({1S, 1S, 2S, 16S, 100S, -200S, 300S}, {20, 22, 32, 34, 44, 46, 48}.Select(Function(at) BitConverter.ToInt16(b, at)))
        ' A 44-byte header plus 6 bytes of samples.
        Assert.Equal(50, b.Length)
    End Sub

    <Fact>
    Public Sub ConvertButton_ReportsALargeFileAndAnUnreadableSource()
        Dim big As String = Path.Combine(Folder, "big.tu6")
        Dim bigSetting As CHSETTING = Setting
        bigSetting.TotalLen = 65501
        WriteTu6(big, bigSetting, Enumerable.Repeat(7S, 65501))
        Dim frm As frmMain = StartMain()
        Answer(ChooseFile(big))
        Answer(ChooseFile(Path.Combine(Folder, "big.csv")))
        ClickOn(frm.btnConvFile)
        Assert.Equal({"アプリケーションによっては全データを読込むことができません"}, Messages)
        ' The conversion still completes: 14 header rows, as in the CSV test, plus one row per
        ' sample.
        Assert.Equal(14 + 65501, File.ReadAllLines(Path.Combine(Folder, "big.csv")).Length)

        Dim bad As String = Path.Combine(Folder, "bad.tu6")
        File.WriteAllBytes(bad, {1, 2})
        Answer(ChooseFile(bad))
        Answer(ChooseFile(Path.Combine(Folder, "bad.csv")))
        ClickOn(frm.btnConvFile)
        ' Two bytes are too few to read as a .tu6 file; this is the second message, after the
        ' warning above.
        Assert.Equal("変換元のファイル読込みを失敗しました", Messages(1))
    End Sub
End Class
