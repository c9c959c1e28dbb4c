' The window's jobs, through Form1's own menu items. A modal dialog is answered by a timer
' started before the click (see ../shared/machine.md).
Public Class Form1Tests
    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so every test starts from a fresh
    ''' Form1, with Word mode checked, and its own empty folder.
    ''' </summary>
    Private ReadOnly form As New WindowsApplication1.Form1()
    ' A folder of the test's own: under Mono, a dialog answered while it still lists a large
    ' folder such as the temp folder can deadlock.
    Private ReadOnly folder As String = Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString())).FullName

    ' Clicks a menu item, answering every dialog that it opens by its OK or its Cancel button,
    ' and returns how many dialogs were answered.
    Private Function ClickAnswering(ByVal item As ToolStripItem, ByVal accept As Boolean) As Integer
        Dim answered As Integer = 0
        ' PerformClick does not return until a modal dialog closes, so the timer is started first;
        ' its ticks run every 300 ms on the UI thread, inside the dialog's message loop.
        Dim timer As New Timer() With {.Interval = 300}
        AddHandler timer.Tick, Sub()
                                   If Application.OpenForms.Count = 0 Then Return
                                   ' The last open form is taken as the topmost; while that is the
                                   ' window itself, no dialog is up and the tick does nothing.
                                   Dim top As Form = Application.OpenForms(Application.OpenForms.Count - 1)
                                   If top Is form Then Return
                                   answered += 1
                                   If accept Then top.AcceptButton.PerformClick() Else top.CancelButton.PerformClick()
                               End Sub
        timer.Start()
        item.PerformClick()
        ' Disposing stops the timer, so it cannot answer a dialog opened by a later click.
        timer.Dispose()
        Return answered
    End Function

    Private Function WriteInput(ByVal text As String) As String
        Dim path As String = IO.Path.Combine(folder, "input.txt")
        ' Written in Encoding.Default, the encoding the segmenter reads and writes.
        File.WriteAllText(path, text, Encoding.Default)
        Return path
    End Function

    Private Sub Open(ByVal path As String)
        form.OpenFileDialog1.FileName = path
        ClickAnswering(form.OpenToolStripMenuItem, True)
    End Sub

    <Fact>
    Public Sub StartRemovesLeftoverOutputAndTextBoxFollowsTheWindow()
        ' A leftover output file in the current folder must be gone once the window has shown;
        ' then the box must fill the client area exactly, before and after a resize.
        File.WriteAllText("outxxx.txt", "old")
        form.Show()
        Assert.False(File.Exists("outxxx.txt"))
        Assert.Equal(form.ClientSize, New Drawing.Size(form.TextBox1.Right, form.TextBox1.Bottom))
        form.Size = New Drawing.Size(500, 300)
        Assert.Equal(form.ClientSize, New Drawing.Size(form.TextBox1.Right, form.TextBox1.Bottom))
    End Sub

    <Fact>
    Public Sub OpenShowsTheFileText()
        Dim text As String = "Thai text" & vbCrLf & "ภาษาไทย"
        Open(WriteInput(text))
        Assert.Equal(text, form.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub SaveWritesTheBoxAndSaysSo()
        Dim path As String = IO.Path.Combine(folder, "saved.txt")
        form.TextBox1.Text = "ภาษาไทย" & vbCrLf & "saved"
        form.SaveFileDialog1.FileName = path
        ' Accepting answers the save dialog and then the one dialog that follows it.
        Assert.Equal(2, ClickAnswering(form.SaveToolStripMenuItem, True))
        Assert.Equal(form.TextBox1.Text, File.ReadAllText(path, Encoding.Default))
    End Sub

    <Fact>
    Public Sub CancelOfOpenOrSaveChangesNothing()
        Dim path As String = IO.Path.Combine(folder, "saved.txt")
        form.TextBox1.Text = "unchanged"
        form.OpenFileDialog1.FileName = WriteInput("other")
        ClickAnswering(form.OpenToolStripMenuItem, False)
        form.SaveFileDialog1.FileName = path
        ' A cancelled save opens no further dialog after the save dialog.
        Assert.Equal(1, ClickAnswering(form.SaveToolStripMenuItem, False))
        Assert.Equal("unchanged", form.TextBox1.Text)
        Assert.False(File.Exists(path))
    End Sub

    <Fact>
    Public Sub OptionKeepsExactlyOneModeChecked()
        Assert.True(form.WordSegmentToolStripMenuItem.Checked)
        form.SyllableSegmentToolStripMenuItem.PerformClick()
        Assert.True(form.SyllableSegmentToolStripMenuItem.Checked)
        Assert.False(form.WordSegmentToolStripMenuItem.Checked)
        form.WordSegmentToolStripMenuItem.PerformClick()
        Assert.True(form.WordSegmentToolStripMenuItem.Checked)
        Assert.False(form.SyllableSegmentToolStripMenuItem.Checked)
    End Sub

    <Fact>
    Public Sub RunInWordModeShowsWords()
        Open(WriteInput("ภาษาไทย" & vbCrLf & "เป็นภาษาที่สวยงาม"))
        ' The open dialog may leave the current directory at the opened file's folder.
        Dim startDir As String = Directory.GetCurrentDirectory()
        ' Run is done from the test's folder, and Finally puts the directory back even if Run
        ' throws.
        Directory.SetCurrentDirectory(folder)
        Try
            form.RunToolStripMenuItem.PerformClick()
        Finally
            Directory.SetCurrentDirectory(startDir)
        End Try
        Assert.Equal("ภาษา|ไทย" & vbCrLf & "เป็น|ภาษา|ที่|สวย|งาม", form.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub RunInSyllableModeShowsSyllables()
        form.TextBox1.Text = "unchanged"
        ' Run with no file opened answers one dialog and leaves the box as it was.
        Assert.Equal(1, ClickAnswering(form.RunToolStripMenuItem, True))
        Assert.Equal("unchanged", form.TextBox1.Text)
        Open(WriteInput("ภาษาไทย" & vbCrLf & "เป็นภาษาที่สวยงาม"))
        form.SyllableSegmentToolStripMenuItem.PerformClick()
        form.RunToolStripMenuItem.PerformClick()
        ' By the syllable rule, ษ in ภาษา is a consonant followed by the mark า, so a break comes
        ' before it; in เป็น, ป is followed by ็ but the leading vowel เ stands before it, so no
        ' break.
        Assert.Equal("ภา|ษา|ไทย" & vbCrLf & "เป็น|ภา|ษา|ที่|สวย|งาม", form.TextBox1.Text)
    End Sub
End Class
