' Holds the shared acquisition state for 16 channels, along with helpers for sampling-clock math,
' setting labels and the per-channel binary record format. WriteCHFileOpen writes a header built
' from gCHSampling(chno).setting, gMeasStartDate and gFileMemo, then leaves fsW/bw open for sample
' data until WriteCHFileClose. ReadBinaryfile reads the same header fields in the same order and
' then the Int16 samples, and FileConvCSV and FileConvWAV both build their output on it.
' InitSmpstatus(False) must run before InitSmpstatus(True), because only the False path creates
' each channel's datbuf.
Option Explicit On
Option Strict On
Imports System.IO

''' <summary>
''' Holds one channel's acquisition parameters. The binary file stores the fields from ClockM
''' through trglevel; unitflg and dcf are never written or read there.
''' </summary>
Public Structure CHSETTING
    Public unitflg As Byte
    Public dcf As Single        'データコンバーション(相対値)
    Public ClockM As Integer
    Public ClockN As Byte
    Public rangeflg As Byte
    Public TotalLen As Integer
    Public pretrg As Integer
    Public trgtype As Byte
    Public trglevel As Single
End Structure

''' <summary>
''' Because this is a Structure, writing gCHSampling(i).field changes the array element in place.
''' Copying an element into a local variable duplicates its value fields, but it still shares
''' datbuf, fsW and bw.
''' </summary>
Public Structure CHSAMPLING
    Public setting As CHSETTING
    Public devflg As Boolean      '0:Disable 1:Enable
    Public mflg As Boolean
    Public datbuf As ArrayList
    Public datCounter As Integer
    Public fname As String
    Public fsW As FileStream
    Public bw As BinaryWriter
End Structure

''' <summary>
''' The fields follow the canonical PCM WAV header in write order. The four byte arrays hold the
''' four-character chunk tags.
''' </summary>
Public Structure WAVHEADER
    Public riff() As Byte
    Public fSize As Integer
    Public wave() As Byte
    Public fmt() As Byte
    Public chunksize As Integer
    Public fmtID As Short
    Public chnum As Short
    Public smprate As Integer
    Public datrate As Integer
    Public blksize As Short
    Public bitsmp As Short
    Public datachunk() As Byte
    Public datsize As Integer
End Structure

Module mdlData

''' <summary>
''' CHMAX sizes gCHSampling with indices 0 to 15 and bounds every loop over the channels.
''' </summary>
Public Const CHMAX As Short = 16
Public Const TMINTERVAL As Short = 200
Public Const TOTALLENMAX As Integer = 1000000
Public Const DATBUFMAX As Integer = 100000
''' <summary>
''' Sets how many memo strings each file header holds. gFileMemo(4) and the memo(4) arrays in the
''' converters each have exactly these 5 slots.
''' </summary>
Public Const FILEMEMOMAX As Byte = 5
Public Const BINARYEXT As String = ".tu6"
Public Const MYVERSTR As String = "Ver"

Public gCHSampling(CHMAX - 1) As CHSAMPLING
Public gMeasStartDate As Date

Public gSmpFilename As String   '収録ファイルのベース名
Public gSmpflg As Boolean
Public gMyVersion As String
Public gFileMemo(4) As String
Public gGraphFormList As New ArrayList

''' <summary>
''' With flg False this is the first-time reset: it records the application version, clears gSmpflg,
''' and gives each channel a new datbuf with devflg cleared. With flg True it keeps devflg and the
''' version and only empties the existing buffers, so Clear would throw if datbuf were still
''' Nothing.
''' </summary>
Public Sub InitSmpstatus(ByVal flg As Boolean)
    Dim ii As Byte
    If flg = False Then
        gMyVersion = My.Application.Info.Version.ToString
        gSmpflg = False
    End If
    gSmpFilename = ""
    For ii = 0 To CHMAX - 1
        gCHSampling(ii).mflg = False
        gCHSampling(ii).fname = ""
        If flg = False Then
            gCHSampling(ii).datbuf = New ArrayList
            gCHSampling(ii).devflg = False
        Else
            gCHSampling(ii).datbuf.Clear()
        End If
        gCHSampling(ii).datCounter = 0
    Next ii
End Sub


''' <summary>
''' For example, ("run", 3) gives "run_ID3.tu6".
''' </summary>
Public Function GetChannelFilename(ByVal fname As String, ByVal chno As Short) As String
    GetChannelFilename = fname & "_ID" & chno.ToString & BINARYEXT
End Function

''' <summary>
''' Divides a 48 MHz base clock by m times 10 to the power n. For example, m=48 and n=3 give
''' 48000000/48000 = 1000 Hz. Because 10^n is a Double, m=0 yields Infinity instead of raising an
''' exception.
''' </summary>
Public Function CalcSmpclock(ByVal m As Integer, ByVal n As Short) As Double
    CalcSmpclock = (48000000 / (m * 10 ^ n))
End Function

''' <summary>
''' Values of 1000 and above are shown in kHz with up to three decimals, so 1500 gives "1.5KHz" and
''' 250 gives "250.0Hz".
''' </summary>
Public Function GetSmpclockString(ByVal smpV As Double) As String
    Dim retStr As String
    retStr = ""
    If (smpV >= 1000) Then
        retStr = Format(smpV / 1000, "##0.0##") & "KHz"
    Else
        retStr = Format(smpV, "##0.0##") & "Hz"
    End If
    GetSmpclockString = retStr
End Function
''' <summary>
''' 0 is voltage and 1 is acceleration in G. Any other value falls through to acceleration in m/s^2.
''' </summary>
Public Function GetStrDattype(ByVal flg As Byte) As String
    Dim retStr As String
    retStr = ""
    Select Case flg
        Case 0
            retStr = "電圧[V]"
        Case 1
            retStr = "加速度[G]"
        Case Else
            retStr = "加速度[m/s^2]"
    End Select
    GetStrDattype = retStr
End Function

''' <summary>
''' Any flag above 1 falls through to ×100.
''' </summary>
Public Function GetStrRange(ByVal flg As Byte) As String
    Dim retStr As String
    retStr = ""
    Select Case flg
        Case 0
            retStr = "×1"
        Case 1
            retStr = "×10"
        Case Else
            retStr = "×100"
    End Select
    GetStrRange = retStr
End Function

''' <summary>
''' Any flag above 1 falls through to 10Hz.
''' </summary>
Public Function GetStrHPFilter(ByVal flg As Byte) As String
    Dim retStr As String
    retStr = ""
    Select Case flg

        Case 0
            retStr = "0.1Hz"
        Case 1
            retStr = "1Hz"

        Case Else
            retStr = "10Hz"

    End Select
    GetStrHPFilter = retStr
End Function

''' <summary>
''' Only values 0 to 5 have labels. Since there is no Case Else, any other value returns an empty
''' string.
''' </summary>
Public Function GetStrTrgtype(ByVal flgNo As Byte) As String
    Dim retStr As String
    retStr = ""
    Select Case flgNo
        Case 0
            retStr = "ソフト"
        Case 1
            retStr = "プラス"
        Case 2
            retStr = "マイナス"
        Case 3
            retStr = "絶対値"
        Case 4
            retStr = "立上り"
        Case 5
            retStr = "立下り"

    End Select
    GetStrTrgtype = retStr
End Function

''' <summary>
''' FileMode.Create overwrites an existing file. The header order here must match ReadBinaryfile
''' field by field: BinaryWriter writes strings with a length prefix and numbers little-endian
''' (Int32 and Single 4 bytes, Byte 1). On success the stream stays open so samples can follow; on
''' failure the partial stream is closed and False is returned.
''' </summary>
Public Function WriteCHFileOpen(ByVal chno As Short) As Boolean
    Dim retcode As Boolean
    Dim fname1 As String
    Dim Wstr As String
    Dim ii As Integer

    retcode = False
    fname1 = gCHSampling(chno).fname
    Try
        gCHSampling(chno).fsW = New FileStream(fname1, FileMode.Create)
        gCHSampling(chno).bw = New BinaryWriter(gCHSampling(chno).fsW)
        Wstr = MYVERSTR & gMyVersion
        gCHSampling(chno).bw.Write(Wstr)    'バージョンナンバー
        With gCHSampling(chno)
            .bw.Write(.setting.ClockM)
            .bw.Write(.setting.ClockN)
            .bw.Write(.setting.rangeflg)
            .bw.Write(.setting.TotalLen)
            .bw.Write(.setting.pretrg)
            .bw.Write(.setting.trgtype)
            .bw.Write(.setting.trglevel)
        End With
        ' The start time is stored as text, so ReadBinaryfile returns it as a string rather than a
        ' Date.
        Wstr = gMeasStartDate.ToString("yyyy/M/d H:m:s")
        gCHSampling(chno).bw.Write(Wstr)    'gMeasStartDate時間情報を文字列で格納
        ' BinaryWriter.Write(String) throws on Nothing, so each of the five gFileMemo entries must
        ' be set. Otherwise the catch below closes the stream and the function returns False.
        For ii = 0 To FILEMEMOMAX - 1
            gCHSampling(chno).bw.Write(gFileMemo(ii))
        Next
        retcode = True
    Catch ex As Exception
        If gCHSampling(chno).fsW IsNot Nothing Then gCHSampling(chno).fsW.Close()
    End Try
    WriteCHFileOpen = retcode
End Function
''' <summary>
''' fsW is Nothing until WriteCHFileOpen succeeds, so this may only be called after a successful
''' open.
''' </summary>
Public Sub WriteCHFileClose(ByVal chno As Short)

    gCHSampling(chno).fsW.Close()

End Sub
''' <summary>
''' Fills setdata, datestr and memo from the header and appends the samples to datalist as boxed
''' Shorts. memo needs at least 5 slots, and unitflg and dcf in setdata are left unchanged.
''' </summary>
Public Function ReadBinaryfile(ByVal fname As String, _
                               ByRef setdata As CHSETTING, _
                               ByRef datestr As String, _
                               ByRef memo() As String, _
                               ByRef datalist As ArrayList) As Boolean
    Dim retcode As Boolean
    Dim line As String
    Dim rlen As Integer
    Dim ii As Integer


    retcode = False
    rlen = 0

    Try
        Using fs As FileStream = New FileStream(fname, FileMode.Open, FileAccess.Read)
            Dim br As BinaryReader = New BinaryReader(fs)
            ' The version string is read only to move past it; its value is not checked.
            line = br.ReadString()
            setdata.ClockM = br.ReadInt32
            setdata.ClockN = br.ReadByte
            setdata.rangeflg = br.ReadByte
            setdata.TotalLen = br.ReadInt32
            setdata.pretrg = br.ReadInt32
            setdata.trgtype = br.ReadByte
            setdata.trglevel = br.ReadSingle
            datestr = br.ReadString()
            For ii = 0 To FILEMEMOMAX - 1
                memo(ii) = br.ReadString()
            Next
            datalist.Clear()
            ' Reading stops after TotalLen samples or at end of stream. For example, if the header
            ' says 1000 and the file holds 600 samples, the function returns True with TotalLen
            ' rewritten to 600; if the file holds 1200, only the first 1000 are read.
            Do
                Try
                    Dim rd As Short = br.ReadInt16()
                    datalist.Add(rd)
                    rlen = rlen + 1
                    If rlen >= setdata.TotalLen Then
                        retcode = True
                        Exit Do
                    End If
                Catch ex As Exception
                    ' Any other read exception ends the loop with retcode still False, although
                    ' the samples read so far stay in datalist.
                    If TypeOf ex Is EndOfStreamException Then
                        retcode = True
                        '下記データがないという場合終端にきたと判断する
                        setdata.TotalLen = rlen
                    End If
                    Exit Do
                End Try
            Loop

            br.Close()
            fs.Close()
        End Using
    Catch ex As Exception
        retcode = False
    End Try
    ReadBinaryfile = retcode
End Function

Public Sub DispErrorMessage(ByVal errmsg As String)

    MessageBox.Show(errmsg, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
End Sub

Public Sub DispOKMessage(ByVal okmsg As String)

    MessageBox.Show(okmsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.None)
End Sub

''' <summary>
''' Fills buf(0) to buf(dlen-1) with random values whose spread grows by 10 per channel number. For
''' example, chno 2 calls Random.Next(-120, 120), which gives -120 to 119 because the upper bound is
''' exclusive. buf must hold at least dlen elements, and the result is always 0.
''' </summary>
Public Function GetDummyData(ByVal chno As Short, ByRef buf() As Short, ByVal dlen As Integer) As Short
    Dim retcode As Short
    Dim i As Integer
    Dim minv As Integer
    Dim maxv As Integer

    retcode = 0
    minv = chno * 10
    maxv = chno * 10
    minv = -100 - minv
    maxv = 100 + maxv
    Dim r As New Random
    For i = 0 To dlen - 1
        buf(i) = CShort(r.Next(minv, maxv))
    Next

    GetDummyData = retcode
End Function

''' <summary>
''' Returns 0 on success, 2 when the file was written but holds more than 65500 samples, 10 when the
''' source could not be read, and 20 when writing failed. Code 20 replaces code 2.
''' </summary>
Public Function FileConvCSV(ByVal fname1 As String, ByVal fname2 As String) As Byte
    Dim iRet As Boolean
    Dim RetCode As Byte
    Dim tsetting As CHSETTING
    Dim datecstr As String
    Dim memo(4) As String
    Dim datalist As New ArrayList
    Dim ii As Integer

    iRet = False
    RetCode = 0
    tsetting = New CHSETTING
    datecstr = ""
    iRet = ReadBinaryfile(fname1, tsetting, datecstr, memo, datalist)
    If iRet = True Then
        iRet = False
        RetCode = 0
        Dim datNum As Integer = datalist.Count
        ' Code 2 is only a flag: every sample is still written.
        If datNum > 65500 Then RetCode = 2

        Try
            Dim FileNo As Short
            FileNo = CShort(FreeFile())
            ' The VB WriteLine function separates fields with commas and quotes strings. Each
            ' header row therefore becomes a label and a value, and each sample row a single
            ' number.
            FileOpen(FileNo, fname2, OpenMode.Output)
            WriteLine(FileNo, "TUSB-S01VINデータ収集ユニット")
            WriteLine(FileNo, "測定日", datecstr)
            WriteLine(FileNo, "メモ１", memo(0))
            WriteLine(FileNo, "メモ２", memo(1))
            WriteLine(FileNo, "メモ３", memo(2))
            WriteLine(FileNo, "メモ４", memo(3))
            WriteLine(FileNo, "メモ５", memo(4))
            WriteLine(FileNo, "サンプリングクロック", GetSmpclockString(CalcSmpclock(tsetting.ClockM, tsetting.ClockN)))
            WriteLine(FileNo, "レンジ", GetStrRange(tsetting.rangeflg))
            WriteLine(FileNo, "全取込み長", CStr(tsetting.TotalLen))
            WriteLine(FileNo, "プレトリガ長", CStr(tsetting.pretrg))
            WriteLine(FileNo, "トリガタイプ", GetStrTrgtype(tsetting.trgtype))
            WriteLine(FileNo, "トリガレベル", CStr(tsetting.trglevel))
            WriteLine(FileNo, "取込みデータ数", datNum.ToString())

            If datNum > 0 Then
                For ii = 0 To datNum - 1
                    WriteLine(FileNo, datalist.Item(ii))
                Next
            End If
            FileClose(FileNo)
            iRet = True
        Catch ex As Exception

        End Try

        If iRet = False Then
            RetCode = 20
        End If
    Else
        RetCode = 10
    End If

    FileConvCSV = RetCode
End Function

''' <summary>
''' Copies the character code of each character in dstr into byteary, starting at index 0. byteary
''' must be at least Len(dstr) long; every call here passes a four-character tag and a 4-byte array.
''' </summary>
Private Sub GetAscArray(ByVal dstr As String, ByRef byteary() As Byte)
    Dim ii As Short
    For ii = 1 To CShort(Len(dstr))
        byteary(ii - 1) = CByte(Asc(Mid(dstr, ii, 1)))
    Next
End Sub


''' <summary>
''' Writes the samples as a mono 16-bit PCM WAV file. The result is True only if the source was
''' read, it held at least one sample and the write finished; an empty source gives False and
''' creates no file.
''' </summary>
Public Function FileConvWAV(ByVal fname1 As String, ByVal fname2 As String) As Boolean
    Dim retcode As Boolean
    Dim tsetting As CHSETTING
    Dim datecstr As String
    Dim memo(4) As String
    Dim datalist As New ArrayList
    Dim wavhead As New WAVHEADER

    retcode = False
    tsetting = New CHSETTING
    datecstr = ""
    retcode = ReadBinaryfile(fname1, tsetting, datecstr, memo, datalist)
    If retcode = True Then
        retcode = False
        Dim ii As Integer
        Dim smpV As Integer
        Dim datNum As Integer = datalist.Count
        Try
            wavhead.riff = New Byte(3) {}
            wavhead.wave = New Byte(3) {}
            wavhead.fmt = New Byte(3) {}
            wavhead.datachunk = New Byte(3) {}
            GetAscArray("RIFF", wavhead.riff)
            ' The RIFF size field excludes 8 bytes: the "RIFF" tag and the size field itself.
            wavhead.fSize = Len(wavhead) + datNum * 2 - 8
            GetAscArray("WAVE", wavhead.wave)
            GetAscArray("fmt ", wavhead.fmt)
            wavhead.chunksize = 16
            wavhead.fmtID = 1
            wavhead.chnum = 1
            ' The sample rate is CalcSmpclock rounded to an integer, so m=7 and n=1 give
            ' 685714.28, which becomes 685714. The byte rate is twice that because each mono
            ' sample takes 2 bytes, which is also the block size.
            smpV = CInt(CalcSmpclock(tsetting.ClockM, tsetting.ClockN))
            wavhead.smprate = smpV
            wavhead.datrate = smpV * 2
            wavhead.blksize = 2
            wavhead.bitsmp = 16
            GetAscArray("data", wavhead.datachunk)
            wavhead.datsize = datNum * 2

            If datNum > 0 Then
                Try
                    Using fs As FileStream = New FileStream(fname2, FileMode.Create)
                        Dim bw As BinaryWriter = New BinaryWriter(fs)
                        ' The fields must be written in WAV header order. BinaryWriter writes byte
                        ' arrays raw and integers little-endian, which is the byte order WAV uses.
                        bw.Write(wavhead.riff)
                        bw.Write(wavhead.fSize)
                        bw.Write(wavhead.wave)
                        bw.Write(wavhead.fmt)
                        bw.Write(wavhead.chunksize)
                        bw.Write(wavhead.fmtID)
                        bw.Write(wavhead.chnum)
                        bw.Write(wavhead.smprate)
                        bw.Write(wavhead.datrate)
                        bw.Write(wavhead.blksize)
                        bw.Write(wavhead.bitsmp)
                        bw.Write(wavhead.datachunk)
                        bw.Write(wavhead.datsize)
                        For ii = 0 To datNum - 1
                            ' Each item is a boxed Short from ReadBinaryfile, so CShort returns
                            ' the same value.
                            bw.Write(CShort(datalist(ii)))
                        Next
                        bw.Close()
                        fs.Close()
                    End Using

                    retcode = True
                Catch ex As Exception

                End Try
            End If
        Catch ex As Exception

        End Try
    End If

    FileConvWAV = retcode
End Function
End Module
