Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's windows as a user does: clicks, answers the modal windows that a click
''' opens, in order, and lets the timers run. Message boxes are answered with MessageAnswer and
''' their texts kept in Messages. Each test starts with no saved settings and no unit open.
''' </summary>
Public MustInherit Class ProgramTest
    Implements IDisposable

    Protected Const AppName As String = "UnitACCVIN"
    Protected ReadOnly Messages As New List(Of String)
    Protected MessageAnswer As DialogResult = DialogResult.Yes
    Protected ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    Private ReadOnly mAnswers As New Queue(Of Action(Of Form))
    Private ReadOnly mAnswered As New HashSet(Of Form)
    Private WithEvents mTimer As New Timer With {.Interval = 50}

    Protected Sub New()
        ' The settings cleared here must be the test run's own (tests.runsettings sets HOME).
        If Not Environment.GetFolderPath(Environment.SpecialFolder.Personal).EndsWith("UnitVIN1.Tests.home") Then
            Throw New InvalidOperationException("HOME is not the tests' own: run dotnet test with tests.runsettings")
        End If
        Try
            DeleteSetting(AppName)
        Catch ex As ArgumentException
        End Try
        For i As Short = 0 To 15
            Tusbs01vin1_Device_Close(i)
        Next
        gGraphFormList.Clear()
        Directory.CreateDirectory(Folder)
        mTimer.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        mTimer.Stop()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        Directory.Delete(Folder, True)
    End Sub

    ''' <summary>The next modal window that opens is handed to answer.</summary>
    Protected Sub Answer(answer As Action(Of Form))
        mAnswers.Enqueue(answer)
    End Sub

    Private Sub mTimer_Tick(sender As Object, e As EventArgs) Handles mTimer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            ' Mono's message box keeps its text in this field.
            Dim text As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            If f.Visible AndAlso f.Modal AndAlso Not mAnswered.Contains(f) AndAlso (text IsNot Nothing OrElse mAnswers.Count > 0) Then
                ' The same form may show a dialog again: it is answered anew once hidden.
                mAnswered.Add(f)
                AddHandler f.VisibleChanged, AddressOf Forget
                If text IsNot Nothing Then
                    Messages.Add(CStr(text.GetValue(f)))
                    f.DialogResult = MessageAnswer
                Else
                    ' Run after this tick, so that the answer may open modal windows of its own.
                    f.BeginInvoke(mAnswers.Dequeue(), f)
                End If
            End If
        Next
    End Sub

    Private Sub Forget(sender As Object, e As EventArgs)
        Dim f As Form = DirectCast(sender, Form)
        If Not f.Visible Then
            RemoveHandler f.VisibleChanged, AddressOf Forget
            mAnswered.Remove(f)
        End If
    End Sub

    ''' <summary>Types name into a file dialog and accepts it.</summary>
    Protected Shared Function ChooseFile(name As String) As Action(Of Form)
        Return Sub(f)
                   For Each c As Control In f.Controls
                       If TypeOf c Is ComboBox AndAlso DirectCast(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown Then c.Text = name
                   Next
                   DirectCast(f.AcceptButton, Button).PerformClick()
               End Sub
    End Function

    Protected Shared Sub ClickOn(c As Control)
        If TypeOf c Is Button Then
            DirectCast(c, Button).PerformClick()
        Else
            ' A check box's own click handling toggles it, then raises Click.
            GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
        End If
    End Sub

    ''' <summary>Lets the windows and timers run until done holds; False after ms.</summary>
    Protected Shared Function WaitFor(done As Func(Of Boolean), Optional ms As Integer = 10000) As Boolean
        Dim sw As Stopwatch = Stopwatch.StartNew()
        Do Until done()
            If sw.ElapsedMilliseconds > ms Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return True
    End Function

    Protected Shared Function StartMain() As frmMain
        Dim frm As New frmMain
        frm.Show()
        Return frm
    End Function

    Protected Shared Sub SaveChannel(chno As Integer, key As String, value As String)
        SaveSetting(AppName, "SettingId" & chno, key, value)
    End Sub

    ''' <summary>Writes a .tu6 as a recording does: WriteCHFileOpen's header, then the samples.</summary>
    Protected Shared Sub WriteTu6(name As String, setting As CHSETTING, samples As IEnumerable(Of Short))
        gCHSampling(15).setting = setting
        gCHSampling(15).fname = name
        gFileMemo = {"m1", "m2", "m3", "m4", "m5"}
        gMeasStartDate = New Date(2026, 12, 1, 9, 5, 7)
        Assert.True(WriteCHFileOpen(15))
        For Each s As Short In samples
            gCHSampling(15).bw.Write(s)
        Next
        WriteCHFileClose(15)
    End Sub
End Class
