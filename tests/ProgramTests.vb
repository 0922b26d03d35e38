Public Class ProgramTests

    Private Function Xdotool(ByVal strArgs As String) As String
        Using p As Process = Process.Start(New ProcessStartInfo("xdotool", strArgs) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim strOutput As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return strOutput.Trim()
        End Using
    End Function

    ' As a user runs it: ValneLin.exe opens its main window, and "終了" in the
    ' menu ends the program with its settings saved.
    <Fact>
    Public Sub StartAndCloseFromMenuSavesSettings()
        Dim strHome As String = (New LogFolder).Path
        Dim info As New ProcessStartInfo("mono", """" & GetType(Main).Assembly.Location & """") With {.UseShellExecute = False}
        info.EnvironmentVariables("HOME") = strHome
        ' The window title reaches X mangled, so the new menu strip is found by its name.
        Dim strOld() As String = Xdotool("search --onlyvisible --name ^MenuStrip1$").Split(CChar(vbLf))
        Using p As Process = Process.Start(info)
            Dim strWindow As String = Nothing
            While strWindow Is Nothing AndAlso Not p.HasExited
                Threading.Thread.Sleep(500)
                strWindow = Xdotool("search --onlyvisible --name ^MenuStrip1$").Split(CChar(vbLf)).Except(strOld).FirstOrDefault()
            End While
            Threading.Thread.Sleep(1500)
            Xdotool("mousemove --window " & strWindow & " 41 15 click 1")
            Threading.Thread.Sleep(1000)
            Xdotool("mousemove --window " & strWindow & " 59 196 click 1")
            Assert.True(p.WaitForExit(20000))
        End Using
        Assert.NotEmpty(Directory.GetFiles(Path.Combine(strHome, ".local", "share", "ValneLin"), "user.config", SearchOption.AllDirectories))
    End Sub
End Class
