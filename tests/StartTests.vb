Imports W7MPCL

Public Class StartTests
    ''' <summary>
    ''' xUnit builds a new instance for each test, so ResetWindows runs before every one.
    ''' </summary>
    Public Sub New()
        ResetWindows()
    End Sub

    ''' <summary>
    ''' Returns the last non-empty line xdotool prints, or Nothing when it prints none; for output
    ''' "123\n456\n" the result is "456".
    ''' </summary>
    Private Shared Function Xdotool(ByVal arguments As String) As String
        ' UseShellExecute must be False for RedirectStandardOutput to be allowed.
        Using tool = Process.Start(New ProcessStartInfo("xdotool", arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Return tool.StandardOutput.ReadToEnd().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).LastOrDefault()
        End Using
    End Function

    <Fact>
    Public Sub APlainStartShowsTheRegistrationPromptAndEndsWhenItIsClosed()
        ' Mono writes registry changes to disk a moment later; the program must find the seeded version.
        Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows NT\CurrentVersion").Flush()
        ' Runs App.exe under mono with the test output folder as working directory, which is where
        ' App.exe is looked up.
        Dim start As New ProcessStartInfo("mono", "App.exe") With {.UseShellExecute = False, .WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory}
        Using app = Process.Start(start)
            Try
                Dim prompt As String = Nothing
                ' Polls up to 100 times at 200 ms, about 20 seconds, and stops early once the
                ' prompt is found or the app has ended.
                For attempt = 1 To 100
                    ' xdotool prints one window id per match; Xdotool keeps the last.
                    prompt = Xdotool("search --onlyvisible --pid " & app.Id & " --name ""Register Repair Center""")
                    If prompt IsNot Nothing OrElse app.HasExited Then Exit For
                    Threading.Thread.Sleep(200)
                Next
                Assert.NotNull(prompt)
                ' Escape can be lost before the window takes focus, so it is sent again each
                ' second, up to ten times.
                For attempt = 1 To 10
                    Xdotool("windowfocus --sync " & prompt & " key Escape")
                    If app.WaitForExit(1000) Then Exit For
                Next
                Assert.True(app.HasExited)
            Finally
                ' Kills the app when an assertion failed before it ended, so no process outlives
                ' the test.
                If Not app.HasExited Then app.Kill()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub TheRegistrationCheckRefusesWhateverIsEntered()
        ' Starts as True so the False assertion proves the check wrote its result.
        Dim registered As Boolean = True
        Dim messages = Answer(Sub() registered = RegisterPWDOK.RegisteredAndPasswordOK(Nothing),
                              Sub(prompt)
                                  ' Fills every text box on the prompt and presses its accept
                                  ' button, so a filled-in entry is tried.
                                  For Each field In prompt.Controls.OfType(Of TextBox)()
                                      field.Text = "Repair Center user"
                                  Next
                                  prompt.AcceptButton.PerformClick()
                              End Sub)
        Assert.False(registered)
        Assert.Equal({("Repair Center", "The registration code is not valid.")}, messages)
        ' A refused code leaves no registration key behind.
        Assert.Null(Registry.CurrentUser.OpenSubKey("Software\Repair Center\Registration"))
    End Sub

    <Fact>
    Public Sub TheVersionCheckPassesOnWindows7()
        ' Defaults to False, so the True assertion proves the check ran and passed.
        Dim supported As Boolean
        Assert.Empty(Answer(Sub() supported = DetectWindowsVersion.WindowsVersionOK()))
        Assert.True(supported)
    End Sub

    <Fact>
    Public Sub TheVersionCheckRefusesWindowsXP()
        ' Replaces CurrentVersion so the check finds a version it must refuse.
        Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows NT\CurrentVersion", True).SetValue("CurrentVersion", "5.1")
        Dim supported As Boolean = True
        Assert.Equal({("Repair Center", "This program needs Windows 7 or later.")}, Answer(Sub() supported = DetectWindowsVersion.WindowsVersionOK()))
        Assert.False(supported)
    End Sub

    <Fact>
    Public Sub AnotherProcessOfThisProgramsNameIsASecondCopy()
        ' No other process with this name may be running at the start, or the first assertion
        ' fails.
        Assert.False(InstanceRunning.InstanceRunning())
        Using secondCopy = StartProcessNamed(Process.GetCurrentProcess().ProcessName)
            Assert.True(InstanceRunning.InstanceRunning())
            ' Disposing only releases the handle, so the second copy is killed explicitly.
            secondCopy.Kill()
        End Using
    End Sub
End Class
