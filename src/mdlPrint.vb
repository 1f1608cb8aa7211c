' Lays out one printed page with the current time, a title, the sampling settings from prDatainfo
' and a chart image, drawing in millimetres on the page's Graphics. PrintSetting must run first:
' it shows the page setup dialog, works out the paper size in mm that every position below depends
' on, and starts printing. PrintSetGraphImage must supply the chart image and its width-to-height
' ratio before PrintMeasGraph draws the page.
Option Strict Off
Option Explicit On

Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Module mdlPrint

    '--- 印刷用フォント宣言 -----------------------------------------
    Public Const PR_CHARTYPE As String = "ＭＳ 明朝"
    Public Const PR_CHARTYPE1 As String = "ＭＳ ゴシック"
    ''' <summary>
    ''' The fonts are created once and kept for the life of the module. Their sizes are in points
    ''' whatever PageUnit is set to.
    ''' </summary>
    Public gPrFont8R As _
        New Font(PR_CHARTYPE, 8, FontStyle.Regular)
    Public gPrFont9R As _
        New Font(PR_CHARTYPE, 9, FontStyle.Regular)
    Public gPrFont10R As _
        New Font(PR_CHARTYPE, 10, FontStyle.Regular)
    Public gPrFont12R As _
        New Font(PR_CHARTYPE, 12, FontStyle.Regular)
    Public gPrFontChart As _
        New Font("ＭＳ ゴシック", 10, FontStyle.Bold)


    '---印刷用変数定義--------------------------------------------
    Private mGr As Graphics       '描画オブジェクト

    Private mGrImage As Image
    Public mPrPaperW, mPrPaperH As Single
    ''' <summary>
    ''' The image width is divided by this value to get the image height, so it acts as a
    ''' width-to-height ratio and must be nonzero.
    ''' </summary>
    Public mPageMult As Single


    ''' <summary>
    ''' Items are read by index: 0 file name, 1 date, 2 data count, 4 clock, 5 range, 7 total
    ''' length, 8 pre-trigger, 9 trigger type, 10 trigger level, 11 chart caption. The list must
    ''' hold at least 12 items.
    ''' </summary>
    Public prDatainfo As New ArrayList

    Public Sub PrintSetGraphImage(ByVal img As Image, ByVal multSize As Single)

        mGrImage = img
        mPageMult = multSize
    End Sub

    ''' <summary>
    ''' mGr has to be set before the helper calls, because every one of them draws through it.
    ''' </summary>
    Public Sub PrintMeasGraph(ByVal e As PrintPageEventArgs)
        '印刷で描画するためのオブジェクト
        mGr = e.Graphics
        ' After this, every coordinate below is in millimetres from the page origin.
        mGr.PageUnit = GraphicsUnit.Millimeter
        PrintNowDateString()
        PrTitle("----- TUSB-S01VINデータ収集ユニット -----")
        PrSamplingSetting()

        PrintDataGraph()
    End Sub

    ''' <summary>
    ''' Returns True only when the user confirms the dialog and printing raises no exception.
    ''' Cancelling returns False and prints nothing, and any exception is shown in a message box.
    ''' </summary>
    Public Function PrintSetting(ByVal objSetup As PageSetupDialog, ByVal objDoc As PrintDocument, ByVal objPreview As PrintPreviewDialog) As Boolean
        Dim ret As Boolean
        ret = False
        Try
            objSetup.PageSettings = objDoc.DefaultPageSettings
            If (objSetup.ShowDialog() = DialogResult.OK) Then
                objDoc.DefaultPageSettings = objSetup.PageSettings
                objPreview.Document = objDoc
                If objDoc.DefaultPageSettings.Landscape = False Then
                    ' PaperSize is in hundredths of an inch, and * 0.254 converts it to mm. For
                    ' example, A4 width 827 gives 210.06. In landscape width and height are
                    ' swapped.
                    mPrPaperH = CSng(objDoc.DefaultPageSettings.PaperSize.Height * 0.254)
                    mPrPaperW = CSng(objDoc.DefaultPageSettings.PaperSize.Width * 0.254)
                Else
                    mPrPaperH = CSng(objDoc.DefaultPageSettings.PaperSize.Width * 0.254)
                    mPrPaperW = CSng(objDoc.DefaultPageSettings.PaperSize.Height * 0.254)
                End If
                objDoc.Print()
                ret = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        PrintSetting = ret

    End Function

    Private Sub PrintNowDateString()
        Dim sb As New SolidBrush(Color.Black)
        Dim sf As New StringFormat()
        Dim Wstr As String
        Dim locX, locY As Integer
        ' 描画する文字列のサイズを測定する
        Wstr = Now.ToString("G")
        mGr.MeasureString(Wstr, gPrFont9R, 300, sf)
        ' On A4 portrait paper, 210 mm wide, this puts the time at x 160 mm and y 5 mm.
        locX = CInt(mPrPaperW - 50)
        locY = 5
        mGr.DrawString(Wstr, gPrFont9R, sb, locX, locY)
        sb.Dispose()
        sf.Dispose()

    End Sub

    Private Sub PrTitle(ByVal title As String)
        Dim sb As New SolidBrush(Color.Black)
        Dim sf As New StringFormat()
        Dim sz As SizeF
        Dim locX, locY As Integer
        '文字列データを実際に描画する
        ' 描画する文字列のサイズを測定する
        sz = mGr.MeasureString(title, gPrFont12R, 300, sf)
        ' This centres the title horizontally; for example, a 100 mm title on 210 mm paper starts
        ' at x 55.
        locX = CInt((mPrPaperW - sz.Width) \ 2)
        locY = 10
        mGr.DrawString(title, gPrFont12R, sb, locX, locY)

        sb.Dispose()
        sf.Dispose()
    End Sub

    Private Sub PrSamplingSetting()
        Dim rowMargin As Integer
        Dim colMargin As Integer
        Dim colL1, colL2 As Integer
        Dim prString As String
        Dim locY As Integer
        Dim rowSpace As Integer
        Dim sb As New SolidBrush(Color.Black)
        Dim sf As New StringFormat()
        Dim sz As SizeF

        ' On 210 mm paper, colMargin is 105, the labels start at colL1 = 53 and the values at
        ' colL2 = 83, with the first row 20 mm from the top.
        rowMargin = 20
        colMargin = CInt(mPrPaperW) \ 2
        colL1 = colMargin - CInt(mPrPaperW) \ 4
        colL2 = colL1 + 30

        prString = "＜サンプリング設定＞"
        sz = mGr.MeasureString(prString, gPrFont10R, 300, sf)
        ' Each row advances by the measured height of one line in mm plus 1.
        rowSpace = CInt(sz.Height + 1)
        Dim colSpace As Integer = CInt(sz.Width + 10)

        prString = "　　ファイル名"
        mGr.DrawString(prString, gPrFont10R, sb, colL1, rowMargin)
        mGr.DrawString(CStr(prDatainfo(0)), gPrFont10R, sb, colL2, rowMargin)

        locY = rowMargin + rowSpace
        prString = "　　測定日"
        mGr.DrawString(prString, gPrFont10R, sb, colL1, locY)
        mGr.DrawString(CStr(prDatainfo(1)), gPrFont10R, sb, colL2, locY)

        locY = locY + rowSpace
        prString = "　　データ数"
        mGr.DrawString(prString, gPrFont10R, sb, colL1, locY)
        mGr.DrawString(CStr(prDatainfo(2)), gPrFont10R, sb, colL2, locY)

        locY = locY + rowSpace + 1
        prString = "＜サンプリング設定＞"
        mGr.DrawString(prString, gPrFont10R, sb, colL1, locY)

        Dim cWidth As Integer = 38

        ' Switches to two columns: the left one at colL1+3 and the right one 10 mm past the page
        ' centre (115 on A4). Each value is drawn cWidth, 38 mm, to the right of its label.
        colL1 = colL1 + 3
        colL2 = colMargin + 10

        locY = locY + rowSpace
        prString = "データ変換率"
        prString = "全取り込み長"
        mGr.DrawString(prString, gPrFont10R, sb, colL2, locY)
        mGr.DrawString(CStr(prDatainfo(7)), gPrFont10R, sb, colL2 + cWidth, locY)

        locY = locY + rowSpace
        prString = "サンプリングクロック"
        mGr.DrawString(prString, gPrFont10R, sb, colL1, locY)
        mGr.DrawString(CStr(prDatainfo(4)), gPrFont10R, sb, colL1 + cWidth, locY)
        prString = "プレトリガ長"
        mGr.DrawString(prString, gPrFont10R, sb, colL2, locY)
        mGr.DrawString(CStr(prDatainfo(8)), gPrFont10R, sb, colL2 + cWidth, locY)

        locY = locY + rowSpace
        prString = "レンジ"
        mGr.DrawString(prString, gPrFont10R, sb, colL1, locY)
        mGr.DrawString(CStr(prDatainfo(5)), gPrFont10R, sb, colL1 + cWidth, locY)
        prString = "トリガタイプ"
        mGr.DrawString(prString, gPrFont10R, sb, colL2, locY)
        mGr.DrawString(CStr(prDatainfo(9)), gPrFont10R, sb, colL2 + cWidth, locY)

        locY = locY + rowSpace
        prString = "ハイパスフィルタ"
        prString = "トリガレベル"
        mGr.DrawString(prString, gPrFont10R, sb, colL2, locY)
        mGr.DrawString(CStr(prDatainfo(10)), gPrFont10R, sb, colL2 + cWidth, locY)

        sb.Dispose()
        sf.Dispose()

    End Sub
    Private Sub PrintDataGraph()
        Dim locX, locY As Integer
        Dim imgWidth, imgHeight As Integer
        ' On 210 mm paper the width is 157.5, which CInt rounds to 158. With mPageMult 2 the
        ' height is 79 and locX is (210-158)\2 = 26, and the image starts 70 mm down, below the
        ' settings block.
        imgWidth = CInt(mPrPaperW * 0.75)
        imgHeight = CInt(imgWidth / mPageMult)
        locX = CInt((mPrPaperW - imgWidth) \ 2)
        locY = 70

        mGr.DrawImage(mGrImage, locX, locY, imgWidth, imgHeight)

        Dim sb1 As New SolidBrush(Color.Black)
        ' The caption is drawn 1 mm inside the top-left corner of the image.
        mGr.DrawString(CStr(prDatainfo(11)), gPrFontChart, sb1, locX + 1, locY + 1)
        sb1.Dispose()

    End Sub

End Module
