' Shows one sampling file as a line graph and lets the user zoom, scroll, rescale and print it.
' SetFilename must be called before the form loads, because loading reads the file, registers its
' path in gGraphFormList, and fills mSetting and the sample buffer. Every sample is kept in
' mReadDatbuf as a volt value in file order, so sample number n sits at index n-1. Each change to
' the X range rebuilds mGrdbuf from that buffer, shrinks it to about CALDNUM points when needed,
' and hands it to clsMyChart. Closing the form removes the path from the list again.
Imports System.IO
Imports System.Drawing.Printing

Public Class frmGraph
	''' <summary>
	''' Caps how many samples are graphed on load. It also limits how wide a typed X range can be.
	''' </summary>
	Const GRDATMAX As Integer = 100000
	''' <summary>
	''' Above this many points, the selected range is reduced to min/max pairs before it is drawn.
	''' </summary>
	Const CALDNUM As Integer = 10000
	
	Private mFilepathname As String
	Private mSetting As CHSETTING

	Private mReadDatbuf As New ArrayList 'グラフ元データ格納用
	Private mSmpdateStr As String
	''' <summary>
	''' True only when the file held no more than GRDATMAX samples. Only then does btnSetXAll
	''' restore the full view.
	''' </summary>
	Private mDrawflg As Boolean
	Private mDatnum As Integer

	Private mXTMStr As String
	Private mXMax As Integer
	Private mXMin As Integer
	Private mYMax As Double
	Private mYMin As Double

	''' <summary>
	''' Set to InitChartData's result, which is capped at GRDATMAX. GraphScroll uses half of it as
	''' the step until an X range has been applied.
	''' </summary>
	Private mGrDatanum As Integer 'グラフ描画点数（固定値）
	''' <summary>
	''' Half the width of the current X range. It stays 0 until the user sets or resets the range.
	''' </summary>
	Private mScrollNum As Integer
	Private mXInitMin As Double
	Private mXInitMax As Double
	Private mYInitMin As Double
	Private mYInitMax As Double

	Private MyChart As clsMyChart = New clsMyChart
	Private mGrdbuf As ArrayList = New ArrayList
	' 表示するファイルのセット
	Public Sub SetFilename(fname As String)
		Me.mFilepathname = fname
	End Sub
	'OKボタン
	Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
		Me.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.Close()
	End Sub

	'キャンセルボタン
	Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
		Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.Close()
	End Sub
	Private Sub frmGraph_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

		DeleteGraphFormList()
	End Sub

	Private Sub frmGraph_Load(sender As Object, e As EventArgs) Handles Me.Load
		'  グラフ表示したフォームをリストに登録
		MyChart.MyChartObject = Me.Chart1
		gGraphFormList.Add(mFilepathname)
		'form名=ファイル名にする
		Dim fname As String = System.IO.Path.GetFileName(mFilepathname)
		Me.Text = "グラフ[ " & fname & " ]"

		' Must run before DispSetting, because it fills mSetting, mSmpdateStr and mDatnum from the
		' file header.
		mGrDatanum = InitChartData(mFilepathname)
		DispSetting()
		'軸設定
		txtXMin.Text = mXMin.ToString
		txtXMax.Text = mXMax.ToString
		If mDrawflg Then
			btnSetXAll.Enabled = True
			' When the whole file is already on screen, there is nothing to scroll to.
			If (mXMin = 1) And (mXMax = mReadDatbuf.Count) Then
				Call ButtonEnableXGrmove(False)
			Else
				Call ButtonEnableXGrmove(True)
			End If
		Else
			btnSetXAll.Enabled = False
			Call ButtonEnableXGrmove(True)
		End If

		txtDispMin.Text = mYMin.ToString("0.00000")
		txtDispMax.Text = mYMax.ToString("0.00000")
	End Sub

	Private Sub SetChartData(minN As Integer, maxN As Integer, minV As Double, maxV As Double)
		Dim strmsg As String = ""
		Dim drnum As Integer
		Dim smptm As Double
		Dim ustm As Double

		drnum = maxN - minN + 1
		' Worked example: ClockM 48 and ClockN 3 give 48000000 / 48000 = 1000.
		smptm = 48000000 / (mSetting.ClockM * (10 ^ mSetting.ClockN))
		' With 1000 as above, a 10000-point range gives 10, so the msec branch is taken and each
		' unit is 1.
		If drnum / smptm <= 5000 Then
			mXTMStr = "(msec)"
			strmsg = "開始からの経過時間" & mXTMStr
			ustm = smptm / 1000
		Else
			mXTMStr = "(sec)"
			strmsg = "開始からの経過時間" & mXTMStr
			ustm = smptm
		End If
		MyChart.XAxisTitle = strmsg
		MyChart.DataUnitTM = ustm

		MyChart.DrawLineColor = Color.Blue
		MyChart.SetData(mGrdbuf)
		MyChart.SetXDataRange(minN, maxN)
		Call MyChart.SetDataSource()
	End Sub
	Private Function InitChartData(fname As String) As Integer
		Dim rdnum As Integer
		Dim minN As Integer, maxN As Integer
		Dim minV As Double, maxV As Double

		rdnum = ReadFileData(fname)

		' A longer file is cut to GRDATMAX points for the first view, and btnSetXAll is then
		' disabled.
		If rdnum > GRDATMAX Then
			rdnum = GRDATMAX
			mDrawflg = False
		Else
			mDrawflg = True
		End If
		If rdnum > 0 Then
			minN = 1
			maxN = rdnum
			mDatnum = mReadDatbuf.Count
			' Returns the range length, which is capped at GRDATMAX. That value becomes the
			' initial X maximum.
			maxN = GetChartDataBuff(minN, maxN)
			mXInitMin = minN
			mXInitMax = maxN
			mXMin = minN
			mXMax = maxN
			' The Y limits come from every sample read, not only from the points on screen.
			GetDataMaxmin(minV, maxV, mReadDatbuf)
			mYInitMin = minV
			mYInitMax = maxV
			mYMin = minV
			mYMax = maxV
			Call SetChartData(mXMin, mXMax, mYMin, mYMax)
			lblYTitle.Text = "[V]"
		End If
		InitChartData = rdnum
	End Function

	''' <summary>
	''' Copies samples minData..maxData (1-based) from mReadDatbuf. Ranges of up to CALDNUM points
	''' go to mGrdbuf unchanged. Larger ranges are reduced to about CALDNUM values. Example: 30000
	''' samples become 5000 groups of 6, which gives 10000 values.
	''' </summary>
	Private Function GetChartDataBuff(minData As Integer, maxData As Integer) As Integer
		Dim rdatnum As Integer
		Dim calnum As Integer
		Dim grdnum As Integer
		Dim calbuf As ArrayList = New ArrayList

		rdatnum = maxData - minData + 1

		If (minData = 1) And (maxData = mReadDatbuf.Count) Then
			calbuf = DirectCast(mReadDatbuf.Clone, ArrayList)

		Else
			For i As Integer = minData To maxData
				calbuf.Add(CDbl(mReadDatbuf(i - 1)))
			Next
		End If
		calnum = calbuf.Count
		grdnum = CALDNUM
		If calnum <= grdnum Then
			'表示範囲のデータが10000点以下の時はそのまま使用
			mGrdbuf = DirectCast(calbuf.Clone, ArrayList)
		Else
			' Past GRDATMAX, the data is reduced twice. The first pass targets GRDATMAX/2 pairs.
			' The clone below is then reduced again to CALDNUM/2 pairs.
			If calnum > GRDATMAX Then
				grdnum = GRDATMAX
				rdatnum = GRDATMAX
			End If
			maxData = grdnum
			Call SetZoomoutData(mGrdbuf, calbuf, grdnum \ 2)
			If grdnum >= GRDATMAX Then
				grdnum = CALDNUM
				calbuf.Clear()
				calbuf = DirectCast(mGrdbuf.Clone, ArrayList)
				Call SetZoomoutData(mGrdbuf, calbuf, grdnum \ 2)
			End If
		End If
		Return rdatnum
	End Function
	''' <summary>
	''' Splits orgbuf into groups of addnum samples and writes each group's minimum and then its
	''' maximum into calbuf, so peaks survive the thinning. Precondition: orgbuf must hold at least
	''' grdnum items, because otherwise addnum is 0 and Mod throws.
	''' </summary>
	Private Sub SetZoomoutData(ByRef calbuf As ArrayList, orgbuf As ArrayList, grdnum As Integer)
		Dim rdatnum As Integer
		Dim addnum As Integer
		Dim remainder As Integer
		Dim smpl As Integer
		Dim cnt As Integer
		Dim tmpAr As ArrayList = New ArrayList
		Dim mnv As Double, mxv As Double
		Dim flg As Boolean

		rdatnum = orgbuf.Count
		' Example: 13001 samples with grdnum 5000 give 2, the remainder bumps it to 3, and smpl
		' becomes 4334 groups, or 8668 values.
		addnum = rdatnum \ grdnum
		remainder = rdatnum Mod addnum
		If remainder <> 0 Then
			addnum += 1
		End If
		' 1/2の時
		If addnum <= 2 Then
			calbuf = DirectCast(orgbuf.Clone, ArrayList)
			Exit Sub
		End If
		smpl = (rdatnum + addnum - 1) \ addnum
		cnt = 0
		calbuf.Clear()
		For i As Integer = 1 To smpl
			flg = False
			tmpAr.Clear()
			For j As Integer = 1 To addnum
				tmpAr.Add(CDbl(orgbuf(cnt)))
				cnt = cnt + 1
				' The last group may be shorter. Once the source is used up, no further empty
				' groups are built.
				If cnt >= rdatnum Then
					flg = True
					Exit For
				End If
			Next
			tmpAr.Sort()
			mnv = CDbl(tmpAr(0))
			mxv = CDbl(tmpAr(tmpAr.Count - 1))
			calbuf.Add(mnv)
			calbuf.Add(mxv)
			If flg Then
				Exit For
			End If
		Next
	End Sub


	''' <summary>
	''' Sorts a copy so the caller's buffer stays in time order. On an empty buffer, minV and maxV
	''' keep the values the caller passed in.
	''' </summary>
	Private Sub GetDataMaxmin(ByRef minV As Double, ByRef maxV As Double, datbuf As ArrayList)
		Dim datary As ArrayList = DirectCast(datbuf.Clone, ArrayList)

		If datary.Count > 0 Then
			datary.Sort()
			minV = CDbl(datary(0))
			maxV = CDbl(datary(datary.Count - 1))
		End If
		' A flat signal would give a zero-height axis, so the range is widened. Example: 0.5
		' becomes -0.1..1.1, and 0 becomes -1..1.
		If minV = maxV Then
			Dim gvlu As Double = GetGraphRangeValue(minV)
			minV = minV - Math.Abs(gvlu)
			maxV = maxV + Math.Abs(gvlu)
		End If
	End Sub

	''' <summary>
	''' Scales a raw 16-bit sample by 1/6400 and by the range factor. Example: raw 3200 with
	''' rangeflg 0 gives 0.5. A rangeflg outside 0-2 leaves the factor at 0, so every sample becomes
	''' 0.
	''' </summary>
	Private Function ConvGrdatValue(rdata As Short) As Single
		Dim gvalue As Single
		Select Case mSetting.rangeflg
			Case 0
				gvalue = 1.0F
			Case 1
				gvalue = 0.1F
			Case 2
				gvalue = 0.01F
		End Select
		ConvGrdatValue = rdata / 6400.0F * gvalue
	End Function
	Private Function ReadFileData(fname As String) As Integer
		Dim rdatatxt(4) As String
		Dim readdnum As Integer = 0
		Dim grv As Single

		Try
			' The header must be read in exactly this field order and with these types, or every
			' later value is misread.
			Using fs As FileStream = New FileStream(fname, FileMode.Open, FileAccess.Read)
				Dim br As BinaryReader = New BinaryReader(fs)
				br.ReadString()
				mSetting.ClockM = br.ReadInt32()
				mSetting.ClockN = br.ReadByte()
				mSetting.rangeflg = br.ReadByte()
				mSetting.TotalLen = br.ReadInt32()
				mSetting.pretrg = br.ReadInt32()
				mSetting.trgtype = br.ReadByte()
				mSetting.trglevel = br.ReadSingle()
				mSmpdateStr = br.ReadString()
				For i As Integer = 0 To 4
					rdatatxt(i) = br.ReadString()
				Next
				mReadDatbuf.Clear()
				Dim dat As Short

				Do 'read file
					Try
						dat = br.ReadInt16()
						grv = ConvGrdatValue(dat)
						mReadDatbuf.Add(grv)
						readdnum += 1
						' Stops at the header's TotalLen. A TotalLen of 0 or less still lets one
						' sample through before the check.
						If readdnum >= mSetting.TotalLen Then
							Exit Do
						End If
					Catch ex As Exception
						If TypeOf ex Is EndOfStreamException Then
							' A short file corrects TotalLen to the count actually read, so the
							' displayed length matches the data.
							mSetting.TotalLen = readdnum
						End If
						Exit Do
					End Try
				Loop
				br.Close()
				fs.Close()
			End Using
		Catch ex As Exception
			Call DispErrorMessage(ex.Message)
		End Try
		' Open and header errors are shown. The result is then the count read so far, which is 0 if
		' nothing was read.
		ReadFileData = readdnum
	End Function
	Private Sub DeleteGraphFormList()
		' Removes only the first matching entry, so each open form with the same path takes away
		' one entry when it closes.
		For i As Integer = 0 To gGraphFormList.Count - 1
			If gGraphFormList(i) = mFilepathname Then
				gGraphFormList.RemoveAt(i)
				Exit For
			End If
		Next
	End Sub

	Private Sub DispSetting()
		TextBox1.Text = mFilepathname
		lblDate.Text = mSmpdateStr
		lblDatanum.Text = mDatnum.ToString
		lblSetdat2.Text = GetSmpclockString(CalcSmpclock(mSetting.ClockM, mSetting.ClockN))
		lblSetdat3.Text = GetStrRange(mSetting.rangeflg)
		lblSetdat5.Text = mSetting.TotalLen.ToString
		lblSetdat6.Text = mSetting.pretrg.ToString
		lblSetdat7.Text = GetStrTrgtype(mSetting.trgtype)
		lblSetdat8.Text = mSetting.trglevel.ToString

	End Sub

	''' <summary>
	''' Rounds the magnitude up to a coarser step and keeps the sign. Examples: 7 gives 8, 45 gives
	''' 47, 1234 gives 1300, 0.05 gives 0.06.
	''' </summary>
	Private Function GetGraphRangeValue(datV As Double) As Double
		Dim plus As Boolean
		Dim vala As Double
		Dim numval As Double
		Dim bnum As Byte
		Dim stdv As Integer
		Dim quotient As Integer

		plus = True
		If datV < 0 Then
			plus = False
		End If
		vala = Math.Abs(datV)
		numval = 10.0
		bnum = 0
		Try
			' Fractions are multiplied by ten until they reach 1, bumped by one and scaled back.
			' Example: 0.0123 becomes 1.23 after two steps, then 2, then 0.02.
			If vala > 0 And vala < 1 Then
				Do
					vala *= numval
					bnum += 1
				Loop Until vala >= 1
				vala = Math.Floor(vala)
				vala += 1
				vala = vala / (numval ^ bnum)
			Else
				vala = Math.Floor(vala)
				' The digit count comes from the string length. Three or more digits round up to a
				' step of 10^(digits-2); for example, 56789 uses a step of 1000 and gives 57000.
				bnum = vala.ToString.Length
				If bnum < 2 Then
					vala += 1
				Else
					If bnum = 2 Then
						vala += (Math.Round(numval) \ 5)
					Else
						bnum -= 2
						stdv = CInt(numval ^ bnum)
						quotient = vala \ stdv
						vala = (quotient + 1) * stdv
					End If
				End If
			End If
		Catch ex As Exception

		End Try
		If Not plus Then
			vala *= -1
		End If
		Return vala
	End Function
	Private Sub btnSetYMaxmin_Click(sender As Object, e As EventArgs) Handles btnSetYMaxmin.Click
		Dim dmin As Double
		Dim dmax As Double
		Try
			dmin = CDbl(txtDispMin.Text)
			dmax = CDbl(txtDispMax.Text)
			If dmin < dmax Then
				' Only the chart axis changes. mYMin and mYMax and the data buffer stay as they
				' were.
				MyChart.SetAxisYRangeManual(dmin, dmax)
			Else
				Call DispErrorMessage("表示範囲の設定値に誤りがあります")
			End If
		Catch ex As Exception
			DispErrorMessage("入力に誤りがあります")
		End Try
	End Sub

	Private Sub btnSetYAll_Click(sender As Object, e As EventArgs) Handles btnSetYAll.Click
		MyChart.SetAxisYRangeAuto()
	End Sub
	''' <summary>
	''' Clamps xmin up to 1 through ByRef, so the caller sees the corrected value. Returns True only
	''' if xmin is below the sample count, xmin &lt; xmax, xmax is within the count, and the width
	''' does not pass GRDATMAX. Example: 0..20000 on 50000 samples becomes 1..20000 and passes.
	''' </summary>
	Private Function CheckXRange(ByRef xmin As Integer, ByRef xmax As Integer) As Boolean
		Dim sch As Boolean = False
		If xmin < 1 Then
			xmin = 1
		Else
			If xmin >= mReadDatbuf.Count Then
				Call DispErrorMessage("最小値に取込みデータ数以上の値が入力されました")
				Return sch
			End If
		End If
		If xmax > mReadDatbuf.Count Then
			Call DispErrorMessage("最大値に取込みデータ数以上の値が入力されました")
		Else
			If xmin < xmax Then
				If (xmax - xmin) > GRDATMAX Then
					Call DispErrorMessage("最大表示データ数(100000)を超えています")
				Else
					If xmax - xmin + 1 > mReadDatbuf.Count Then

					Else
						sch = True
					End If
				End If
			Else
				Call DispErrorMessage("表示範囲の入力に誤りがあります")
			End If
		End If
		CheckXRange = sch
	End Function

	Private Sub btnSetXMaxmin_Click(sender As Object, e As EventArgs) Handles btnSetXMaxmin.Click
		Dim xmin As Integer
		Dim xmax As Integer
		Dim schok As Boolean
		Try
			xmin = CInt(txtXMin.Text)
			xmax = CInt(txtXMax.Text)
			schok = CheckXRange(xmin, xmax)
			If schok Then
				mXMin = xmin
				mXMax = xmax
				' Example: 1..20000 sets a scroll step of 10000, which is half the visible width.
				mScrollNum = (mXMax - mXMin + 1) \ 2
				ResetChartData(mXMin, mXMax, mYMin, mYMax)
				' Written back so the boxes show the clamped xmin.
				txtXMin.Text = mXMin.ToString
				txtXMax.Text = mXMax.ToString
				Call ButtonEnableXGrmove(True)
			Else
				Call ButtonEnableXGrmove(True)
			End If
		Catch ex As Exception
			Call DispErrorMessage("入力に誤りがあります")
		End Try
	End Sub
	Private Sub ButtonEnableXGrmove(flg As Boolean)
		btnGrLeft.Enabled = flg
		btnGrRight.Enabled = flg
	End Sub
	Private Sub btnSetXAll_Click(sender As Object, e As EventArgs) Handles btnSetXAll.Click
		If mDrawflg Then
			Try
				' Restores the range computed at load, which may be capped at GRDATMAX.
				mXMin = mXInitMin
				mXMax = mXInitMax
				mScrollNum = (mXMax - mXMin + 1) \ 2
				ResetChartData(mXMin, mXMax, mYMin, mYMax)
				txtXMin.Text = mXMin.ToString
				txtXMax.Text = mXMax.ToString
			Catch ex As Exception

			End Try
		End If
	End Sub
	''' <summary>
	''' Starts from the text box values, not from mXMin and mXMax. flg True scrolls right and False
	''' scrolls left, by mScrollNum each time. Example on 50000 samples: right from 1..20000 gives
	''' 10000..30000, and left from there hits the floor and gives 1..20000.
	''' </summary>
	Private Sub GraphScroll(flg As Boolean)
		Try
			Dim schok As Boolean = False
			Dim xmin As Integer = CInt(txtXMin.Text)
			Dim xmax As Integer = CInt(txtXMax.Text)
			Dim nmove As Integer = mGrDatanum \ 2
			If mScrollNum = 0 Then mScrollNum = nmove
			If flg Then
				If xmax < mReadDatbuf.Count Then
					If xmax + mScrollNum > mReadDatbuf.Count Then
						xmax = mReadDatbuf.Count
					Else
						xmax = xmax + mScrollNum
					End If
					xmin = xmax - (mScrollNum * 2)
					schok = True
				End If
			Else
				If xmin > 1 Then
					If xmin - mScrollNum <= 0 Then
						xmin = 1
						xmax = xmin + (mScrollNum * 2) - 1
					Else
						xmin = xmin - mScrollNum
						xmax = xmin + (mScrollNum * 2)
					End If
					schok = True
				End If
			End If
			If schok Then
				mXMin = xmin
				mXMax = xmax
				ResetChartData(mXMin, mXMax, mYMin, mYMax)
				txtXMin.Text = mXMin.ToString
				txtXMax.Text = mXMax.ToString
			End If
		Catch ex As Exception
			Call DispErrorMessage("入力に誤りがあります")
		End Try
	End Sub
	Private Function ResetChartData(minN As Integer, maxN As Integer, minV As Double, maxV As Double)
		Dim rdatnum As Integer

		' mGrdbuf must be rebuilt first, because SetChartData passes mGrdbuf to the chart.
		rdatnum = GetChartDataBuff(minN, maxN)
		Call SetChartData(minN, maxN, minV, maxV)
		ResetChartData = rdatnum
	End Function

	Private Sub btnGrLeft_Click(sender As Object, e As EventArgs) Handles btnGrLeft.Click
		Call GraphScroll(False)
	End Sub

	Private Sub btnGrRight_Click(sender As Object, e As EventArgs) Handles btnGrRight.Click
		Call GraphScroll(True)
	End Sub
	Public Sub OutPrinter()
		PrintSetting(PageSetupDialog1, PrintDocument1, PrintPreviewDialog1)
	End Sub
	''' <summary>
	''' Swaps the preview's first toolbar button for one with the same image that calls OutPrinter,
	''' so printing from the preview goes through the page setup. If "toolStrip1" is not found, the
	''' default toolbar stays.
	''' </summary>
	Private Sub PrintPreviewData(ByVal objDoc As System.Drawing.Printing.PrintDocument, ByVal objPreview As PrintPreviewDialog)
		Try
			objDoc.DefaultPageSettings.Landscape = True
			objPreview.Document = objDoc
			Dim Ts As ToolStrip = TryCast(objPreview.Controls("toolStrip1"), ToolStrip)

			If Ts IsNot Nothing Then
				' PaperSize is in hundredths of an inch, and 0.254 converts it to millimetres.
				' Width and height are swapped because the page is landscape.
				mPrPaperH = objDoc.DefaultPageSettings.PaperSize.Width * 0.254
				mPrPaperW = objDoc.DefaultPageSettings.PaperSize.Height * 0.254
				Dim toolStripButton As ToolStripButton = New ToolStripButton()
				toolStripButton.DisplayStyle = ToolStripItemDisplayStyle.Image
				toolStripButton.Image = Ts.Items(0).Image
				toolStripButton.ImageTransparentColor = Color.Magenta
				toolStripButton.Name = "ToolStripButton1"
				toolStripButton.Size = New Size(23, 22)
				toolStripButton.Text = "ToolStripButton1"
				Ts.Items.RemoveAt(0)
				Ts.Items.Insert(0, toolStripButton)
				AddHandler toolStripButton.Click, AddressOf OutPrinter
			End If
			objPreview.Size = New Size(1000, 900)
			objPreview.PrintPreviewControl.Zoom = 0.75

			objPreview.ShowDialog()
		Catch ex As Exception
			MessageBox.Show(ex.Message)
		End Try
	End Sub
	Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
		' Fills prDatainfo before the preview renders pages that use it.
		Call SetPrintDatainfo()
		PrintPreviewData(Me.PrintDocument1, Me.PrintPreviewDialog1)
	End Sub

	Private Sub Chart1_MouseDown(sender As Object, e As MouseEventArgs) Handles Chart1.MouseDown

	End Sub

	Private Sub Chart1_MouseMove(sender As Object, e As MouseEventArgs) Handles Chart1.MouseMove

	End Sub

	Private Sub Chart1_MouseUp(sender As Object, e As MouseEventArgs) Handles Chart1.MouseUp

	End Sub
	Private Sub PrintDocument1_EndPrint(sender As Object, e As PrintEventArgs) Handles PrintDocument1.EndPrint
		' Closes the preview after real printing, but not after rendering the preview itself.
		If e.PrintAction <> PrintAction.PrintToPreview AndAlso Not PrintPreviewDialog1.IsDisposed Then
			PrintPreviewDialog1.Close()
		End If
	End Sub
	''' <summary>
	''' Saves the chart as a BMP in memory and reads it back through the clipboard. Whatever the
	''' clipboard held before is replaced by the chart image.
	''' </summary>
	Public Function GetSamplingGraphImage() As Image
		Dim itmp As Image
		Using ms As New MemoryStream()
			Chart1.SaveImage(ms, System.Drawing.Imaging.ImageFormat.Bmp)
			'クリップボードに画像をセット
			Clipboard.SetDataObject(New Bitmap(ms))
			'クリップボードから画像を取得
			itmp = Clipboard.GetImage()
		End Using
		Return itmp
	End Function
	Public Function GetMultGrsize() As Single
		' Aspect ratio of the chart; for example, 800x400 gives 2.
		Return CSng(Chart1.Width / Chart1.Height)
	End Function
	Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles PrintDocument1.PrintPage
		' The image and the size ratio are taken fresh for each printed page, before the graph is
		' drawn.
		Dim grimg As Image = GetSamplingGraphImage()
		Dim mltsize As Single = GetMultGrsize()
		Call PrintSetGraphImage(grimg, mltsize)
		Call PrintMeasGraph(e)
	End Sub
	Public Sub SetPrintDatainfo()
		' Entries are positional, and the empty strings keep slots 4 and 7 blank. Inserting or
		' moving an entry shifts every entry after it.
		prDatainfo.Clear()
		prDatainfo.Add(mFilepathname)
		prDatainfo.Add(mSmpdateStr)
		prDatainfo.Add(mDatnum.ToString)
		prDatainfo.Add("")
		prDatainfo.Add(lblSetdat2.Text)
		prDatainfo.Add(lblSetdat3.Text)
		prDatainfo.Add("")
		prDatainfo.Add(lblSetdat5.Text)
		prDatainfo.Add(lblSetdat6.Text)
		prDatainfo.Add(lblSetdat7.Text)
		prDatainfo.Add(lblSetdat8.Text)
		prDatainfo.Add(lblYTitle.Text)
	End Sub
End Class
