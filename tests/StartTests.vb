''' <summary>The start.</summary>
Public Class StartTests

    <Fact>
    Public Sub Program_StartedPastItsTrialWindow_EndsAtOnceAndCreatesNoFolder()
        ' A new folder name under temp, used as the program's config home, lets the test check
        ' afterwards that nothing was created there.
        Dim home As String = Path.Combine(Path.GetTempPath(), "rsv123-start-" & Guid.NewGuid().ToString("N"))
        Dim info As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "RSV123.exe") & """") With {.UseShellExecute = False, .RedirectStandardError = True}
        info.EnvironmentVariables("XDG_CONFIG_HOME") = home
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        Using p As Process = Process.Start(info)
            ' Reading standard error to the end before waiting keeps a full pipe from blocking the
            ' child process.
            Dim errors As String = p.StandardError.ReadToEnd()
            Assert.True(p.WaitForExit(60000), "the program did not end")
            ' On a nonzero exit code, the captured error text becomes the failure message.
            Assert.True(p.ExitCode = 0, errors)
        End Using
        Assert.False(Directory.Exists(home))
    End Sub

End Class
