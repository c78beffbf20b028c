''' <summary>
''' Drives main's menu items through their modal dialogs and checks the fields and files they leave.
''' Each test fills main and queues one button-picking function per expected dialog with Answer. It
''' then clicks a menu item. While the dialog blocks, Timer1 ticks inside its message loop and
''' clicks the picked button on the topmost new form. An empty queue afterwards shows every expected
''' dialog actually came up.
''' </summary>
Public Class DiaryTests
    Implements IDisposable

    ''' <summary>
    ''' A fresh random folder under the temp path, made with each instance; Dispose deletes it with
    ''' the files the tests wrote.
    ''' </summary>
    Private ReadOnly folder As String = System.IO.Directory.CreateDirectory(System.IO.Path.Combine(System.IO.Path.GetTempPath(), System.IO.Path.GetRandomFileName())).FullName
    ''' <summary>
    ''' Answers in the order their forms are expected; each takes the shown form and returns the
    ''' button to press.
    ''' </summary>
    Private ReadOnly pending As New Queue(Of Func(Of Form, IButtonControl))
    Private WithEvents Timer1 As New Timer With {.Interval = 100}
    ''' <summary>
    ''' The last form clicked, so a dialog still visible while its click waits is not answered
    ''' twice.
    ''' </summary>
    Private answered As Form

    ' Each modal form that comes up over main, in turn, gets the button that the next answer picks.
    Private Sub Answer(ByVal ParamArray answers() As Func(Of Form, IButtonControl))
        For Each picked In answers
            pending.Enqueue(picked)
        Next
        ' Clearing this lets the same form instance, such as newdiary shown again, be answered
        ' anew.
        answered = Nothing
        Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The newest open form is last in OpenForms, so this is the dialog on top.
        Dim shown As Form = System.Windows.Forms.Application.OpenForms(System.Windows.Forms.Application.OpenForms.Count - 1)
        ' Main itself, the form just clicked, a form not yet visible, or an empty queue all wait
        ' for a later tick.
        If shown Is Forms.main OrElse shown Is answered OrElse Not shown.Visible OrElse pending.Count = 0 Then Exit Sub
        answered = shown
        Dim button As IButtonControl = pending.Dequeue()(shown)
        ' Posting the click lets this tick return before the dialog closes and the menu handler
        ' resumes.
        shown.BeginInvoke(New MethodInvoker(AddressOf button.PerformClick))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Timer1.Stop()
        System.IO.Directory.Delete(folder, True)
    End Sub

    Private Sub Fill(ByVal diarydate As String, ByVal title As String, ByVal body As String, ByVal path As String)
        Forms.main.Show()
        Forms.main.TextBox1.Text = diarydate
        Forms.main.TextBox2.Text = title
        Forms.main.RichTextBox1.Text = body
        Forms.main.Label6.Text = path
    End Sub

    Private Sub AssertEntry(ByVal diarydate As String, ByVal title As String, ByVal body As String, ByVal path As String)
        Assert.Equal(diarydate, Forms.main.TextBox1.Text)
        Assert.Equal(title, Forms.main.TextBox2.Text)
        Assert.Equal(body, Forms.main.RichTextBox1.Text)
        Assert.Equal(path, Forms.main.Label6.Text)
    End Sub

    <Fact>
    Public Sub NewDiaryOkClearsTheEntryAndCancelKeepsIt()
        Fill("2026/12/15", "題", "一行目" & vbLf & "二行目", "old.txt")
        ' Cancel must leave all four fields untouched; OK below must clear them, path included.
        Answer(Function(f) Forms.newdiary.Cancel_Button)
        Forms.main.新規ToolStripMenuItem.PerformClick()
        AssertEntry("2026/12/15", "題", "一行目" & vbLf & "二行目", "old.txt")

        Answer(Function(f) Forms.newdiary.OK_Button)
        Forms.main.新規ToolStripMenuItem.PerformClick()
        Assert.Empty(pending)
        AssertEntry("", "", "", "")
    End Sub

    <Fact>
    Public Sub ReadOkFillsTheEntryFromTheChosenFile()
        ' Named by DateString, the same name main offers when saving an entry that has no file.
        Dim path As String = System.IO.Path.Combine(folder, DateString)
        System.IO.File.WriteAllText(path, "あっさり日記Ver.1" & vbCrLf & "2026/12/15" & vbCrLf & "題" & vbCrLf & "一行目" & vbCrLf & "二行目" & vbCrLf & "三行目")
        Fill("", "", "", "")
        Forms.main.OpenFileDialog1.InitialDirectory = folder
        ' OK on readok, then the accept button of the form that comes up after it.
        Answer(Function(f) Forms.readok.OK_Button, Function(f) f.AcceptButton)
        Forms.main.開くToolStripMenuItem.PerformClick()
        Assert.Empty(pending)
        ' Every line after the title goes into the body, rejoined with CRLF.
        AssertEntry("2026/12/15", "題", "一行目" & vbCrLf & "二行目" & vbCrLf & "三行目", path)
    End Sub

    <Fact>
    Public Sub ReadOkRefusesAForeignFileAndIgnoresAnEmptyOne()
        Dim path As String = System.IO.Path.Combine(folder, DateString)
        System.IO.File.WriteAllText(path, "ほかの日記ですVer.1" & vbCrLf & "2026/12/15" & vbCrLf & "題" & vbCrLf & "本文")
        Fill("2026/12/14", "前の題", "前の本文", "")
        Forms.main.OpenFileDialog1.InitialDirectory = folder
        ' All three forms must show for the foreign file, and the fields keep the earlier entry.
        Answer(Function(f) Forms.readok.OK_Button, Function(f) f.AcceptButton, Function(f) f.AcceptButton)
        Forms.main.開くToolStripMenuItem.PerformClick()
        Assert.Empty(pending)
        AssertEntry("2026/12/14", "前の題", "前の本文", "")

        System.IO.File.WriteAllText(path, "")
        Answer(Function(f) Forms.readok.OK_Button, Function(f) f.AcceptButton, Function(f) f.AcceptButton)
        Forms.main.開くToolStripMenuItem.PerformClick()
        ' An empty file brings up one form fewer, so one answer stays queued.
        Assert.Single(pending)
        AssertEntry("2026/12/14", "前の題", "前の本文", "")
    End Sub

    <Fact>
    Public Sub QuitCancelKeepsMainOpen()
        Fill("", "", "", "")
        ' Cancel sets e.Cancel in FormClosing, so Close leaves main showing.
        Answer(Function(f) Forms.quit.Cancel_Button)
        Forms.main.終了ToolStripMenuItem.PerformClick()
        Assert.Empty(pending)
        Assert.True(Forms.main.Visible)
    End Sub

    <Fact>
    Public Sub SaveWritesTheEntryThatReadOkReadsBack()
        Dim path As String = System.IO.Path.Combine(folder, DateString)
        Fill("2026/12/15", "題", "一行目" & vbCrLf & "二行目" & vbCrLf & "三行目", path)
        ' Label6 already holds a path, so saving writes straight to it with no dialog.
        Forms.main.保存ToolStripMenuItem.PerformClick()
        Fill("", "", "", "")
        Forms.main.OpenFileDialog1.InitialDirectory = folder
        Answer(Function(f) Forms.readok.OK_Button, Function(f) f.AcceptButton)
        Forms.main.開くToolStripMenuItem.PerformClick()
        Assert.Empty(pending)
        AssertEntry("2026/12/15", "題", "一行目" & vbCrLf & "二行目" & vbCrLf & "三行目", path)
    End Sub

    <Fact>
    Public Sub SaveAsksForAFileWhenTheEntryHasNone()
        Dim path As String = System.IO.Path.Combine(folder, DateString)
        Fill("2026/12/15", "題", "本文", "")
        Forms.main.SaveFileDialog1.InitialDirectory = folder
        ' Cancelling exits before the write: Label6 stays empty and no file appears.
        Answer(Function(f) f.CancelButton)
        Forms.main.保存ToolStripMenuItem.PerformClick()
        Assert.Empty(pending)
        Assert.Equal("", Forms.main.Label6.Text)
        Assert.False(System.IO.File.Exists(path))

        ' Accepting the offered DateString name in folder saves there and records that path.
        Answer(Function(f) f.AcceptButton)
        Forms.main.保存ToolStripMenuItem.PerformClick()
        Assert.Empty(pending)
        Assert.Equal(path, Forms.main.Label6.Text)
        Assert.True(System.IO.File.Exists(path))
    End Sub

End Class
