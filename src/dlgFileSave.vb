''' <summary>
''' Lets the user edit five memo lines and choose a save path. On load, SetMemobufArray fills
''' mMemotext, and gFileMemo is copied into the boxes. On OK, once a path is confirmed, the box
''' texts go back to gFileMemo and the path goes to gSmpFilename without a trailing BINARYEXT.
''' </summary>
Public Class dlgFileSave
    ''' <summary>
    ''' Indexes 0 to 4 map to txtMemo1 to txtMemo5, matching the gFileMemo indexes.
    ''' </summary>
    Dim mMemotext() As System.Windows.Forms.TextBox
    Dim mMemoTitle() As String = { _
        "メモ１", _
        "メモ２", _
        "メモ３", _
        "メモ４", _
        "メモ５" _
        }
    'OKボタン
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        '保存ファイルの設定
        With SaveFileDialog1
            .Filter = "専用ファイル  (*.tu6)|*.tu6| All files (*.*)|*.*"
            .OverwritePrompt = True
        End With


        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            'ファイル名取得
            Dim strFileName As String
            strFileName = SaveFileDialog1.FileName
            'ファイルメモの保存
            Dim i As Byte
            For i = 0 To 4
                ' Memos are copied back only after a path is confirmed, so cancelling the picker
                ' leaves gFileMemo unchanged.
                gFileMemo(i) = mMemotext(i).Text
            Next
            gSmpFilename = strFileName
            ' The match ignores case, and a name without this ending is kept whole.
            If strFileName.EndsWith(BINARYEXT, StringComparison.OrdinalIgnoreCase) Then
                gSmpFilename = strFileName.Substring(0, strFileName.Length - BINARYEXT.Length) '.tu6取り除いた
            End If

            '呼出元にNext指示
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

            Me.Close()
        Else
            ' Cancelling the picker also closes this dialog, and the empty gSmpFilename tells the
            ' caller nothing was chosen.
            gSmpFilename = ""
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        End If
        'OK_Button.Click
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' 戻る　
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub
    Private Sub SetMemobufArray()
        ' An upper bound of 4 gives five slots, one per memo box.
        ReDim mMemotext(4)
        mMemotext(0) = txtMemo1
        mMemotext(1) = txtMemo2
        mMemotext(2) = txtMemo3
        mMemotext(3) = txtMemo4
        mMemotext(4) = txtMemo5
    End Sub

    Private Sub dlgFileSave_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'コントロール配列の初期設定
        SetMemobufArray()
        'メモ文字のロード
        Dim i As Byte
        For i = 0 To 4
            mMemotext(i).Text = gFileMemo(i)
        Next
    End Sub
End Class
