''' <summary>
''' Loads a text file into a text box, runs ThaiSeg.exe from the startup folder on that file for
''' word or syllable segmentation, and shows what the tool writes. The open dialog's FileName is the
''' shared state that Run uses as input, so a file must be opened first. The two segment menu items
''' act as exclusive checks that pick the /w or /s switch, and Save writes whatever the box
''' currently holds.
''' </summary>
Public Class Form1
    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        If (OpenFileDialog1.ShowDialog() <> DialogResult.OK) Then
            Exit Sub
        End If
        Dim thePath As String
        thePath = OpenFileDialog1.FileName
        ' Encoding.Default is the system ANSI code page, also used for saving and for reading the
        ' tool's output.
        TextBox1.Text = My.Computer.FileSystem.ReadAllText(thePath, System.Text.Encoding.Default)
        TextBox1.Refresh()
    End Sub

    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click
        If (SaveFileDialog1.ShowDialog() <> DialogResult.OK) Then
            Exit Sub
        End If
        Dim thePath As String
        thePath = SaveFileDialog1.FileName
        My.Computer.FileSystem.WriteAllText(thePath, TextBox1.Text, False, System.Text.Encoding.Default)
        MsgBox("File " & thePath & " is saved")
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Subtracting the location makes the box reach the client area's bottom-right corner; a
        ' client of 800x600 with the box at (0,24) gives 800x576.
        TextBox1.Size = ClientSize - New System.Drawing.Size(TextBox1.Location)
        ' The relative name is looked up in the current directory.
        If (My.Computer.FileSystem.FileExists("outxxx.txt")) Then
            My.Computer.FileSystem.DeleteFile("outxxx.txt")
        End If
    End Sub

    Private Sub Form1_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        TextBox1.Size = ClientSize - New System.Drawing.Size(TextBox1.Location)
    End Sub

    Private Sub SyllableSegmentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SyllableSegmentToolStripMenuItem.Click
        SyllableSegmentToolStripMenuItem.Checked = True
        WordSegmentToolStripMenuItem.Checked = False

    End Sub

    Private Sub WordSegmentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WordSegmentToolStripMenuItem.Click
        WordSegmentToolStripMenuItem.Checked = True
        SyllableSegmentToolStripMenuItem.Checked = False

    End Sub

    Private Sub RunToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RunToolStripMenuItem.Click
        Dim startupDir As String = Application.StartupPath
        Dim proc As Process
        ' Until the open dialog has returned a file, its FileName names no existing file, so Run
        ' stops here.
        If (Not My.Computer.FileSystem.FileExists(OpenFileDialog1.FileName)) Then
            MsgBox("Open a file first")
            Exit Sub
        End If
        ' When Word is unchecked, syllable mode runs.
        If (WordSegmentToolStripMenuItem.Checked) Then
            ' Both paths are wrapped in quotes so paths with spaces stay single arguments.
            proc = Process.Start(startupDir & "\ThaiSeg.exe", """" & OpenFileDialog1.FileName & """" & " """ & startupDir & "\outxxx.txt"" /w /vb")

            ' Blocking here ensures the output file is complete before it is read.
            proc.WaitForExit()
        Else
            proc = Process.Start(startupDir & "\ThaiSeg.exe", """" & OpenFileDialog1.FileName & """" & " """ & startupDir & "\outxxx.txt"" /s /vb")
            proc.WaitForExit()
        End If
        proc.Dispose()

        ' ThaiSeg.exe and its output are in the startup folder, whatever the current directory.
        TextBox1.Text = My.Computer.FileSystem.ReadAllText(startupDir & "\outxxx.txt", System.Text.Encoding.Default)
        TextBox1.Refresh()
    End Sub

    ''' <summary>
    ''' End stops the program at once, without raising the form's closing events.
    ''' </summary>
    Private Sub ExitToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem1.Click
        End
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        End
    End Sub
End Class
