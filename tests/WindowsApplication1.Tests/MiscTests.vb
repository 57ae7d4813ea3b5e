Imports System.IO

''' <summary>Setup → Misc and Company, with the Notepad and Windows folder stand-ins.</summary>
Public Class MiscTests

    ''' <summary>
    ''' Reads a process's command line from /proc, where arguments are separated by NUL characters.
    ''' Replacing them with spaces gives one string that StartsWith and Contains can test. An
    ''' IOException, such as one for a process gone before its file is read, returns an empty
    ''' string, so the search skips that process instead of failing.
    ''' </summary>
    Private Shared Function CommandLine(ByVal Running As Process) As String
        Try
            Return File.ReadAllText("/proc/" & Running.Id & "/cmdline").Replace(vbNullChar, " ")
        Catch ex As IOException
            Return ""
        End Try
    End Function

    <Fact>
    Public Sub OpenConfigFileShowsTheSettingsFileInNotepad()
        OnUiThread(Sub()
                       Dim Form As Form1 = OpenForm1()
                       ClickOn(Form.OpenCofigFileButton)
                       Dim Shown As Process = Nothing
                       ' Polls up to 50 times at 100 ms, about five seconds, because the viewer
                       ' runs as a separate process and may not be listed at the moment the click
                       ' returns.
                       For Wait As Integer = 1 To 50
                           ' A match must both start with xmessage and contain IniPath, so an
                           ' xmessage window showing some other file does not satisfy the test.
                           Shown = Process.GetProcesses().FirstOrDefault(Function(p) CommandLine(p).StartsWith("xmessage") And CommandLine(p).Contains(IniPath))
                           If Shown IsNot Nothing Then Exit For
                           Threading.Thread.Sleep(100)
                       Next
                       ' Killing the found process ends the viewer it opened so the window does
                       ' not outlive the test.
                       Assert.NotNull(Shown)
                       Shown.Kill()
                       Form.Close()
                   End Sub)
    End Sub

    <Fact>
    Public Sub FontStatusFollowsTheWindowsFontsFolder()
        OnUiThread(Sub()
                       Dim Fonts As String = Path.Combine(Environment.GetEnvironmentVariable("windir"), "Fonts")
                       Dim Form As Form1 = OpenForm1()
                       ' At opening, before any font file is copied, the form must report missing
                       ' fonts three ways: the startup message, the status label and an enabled
                       ' install button.
                       Assert.Contains(Messages, Function(m) m.StartsWith("FastCode: Not all Barcode Fonts are Installed."))
                       Assert.Equal("Not All Fonts Installed", Form.FontStatusLabel.Text)
                       Assert.True(Form.InstallFontsButton.Enabled)
                       Try
                           For Each FontFile As String In {"ean-sh.ttf", "Code128bWin.ttf"}
                               ' The Fonts folder under windir is the copy the status check looks
                               ' at; the second copy below is the one the button installs from.
                               File.Copy(FontFile, Path.Combine(Fonts, FontFile), True)
                               ' The button loads them from the program's folder, where they ship.
                               File.Copy(FontFile, Path.Combine(Application.StartupPath, FontFile), True)
                           Next
                           ' After the click the status must read installed and the button must be
                           ' disabled, so it cannot be pressed again.
                           ClickOn(Form.InstallFontsButton)
                           Assert.Equal("All Fonts Installed OK", Form.FontStatusLabel.Text)
                           Assert.False(Form.InstallFontsButton.Enabled)
                           Form.Close()
                           ' Reopening checks that the startup check now finds the fonts, so no
                           ' message mentioning Barcode Fonts may appear.
                           Form = OpenForm1()
                           Assert.DoesNotContain(Messages, Function(m) m.Contains("Barcode Fonts"))
                           Form.Close()
                       Finally
                           For Each FontFile As String In Directory.GetFiles(Fonts)
                               File.Delete(FontFile)
                           Next
                       End Try
                   End Sub)
    End Sub

End Class
