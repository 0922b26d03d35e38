'*******************************************************************************
'   ffmpeg.exe: the converter that MOVMoviePlayManager looks for beside ValneLin.exe. It hands
'   its arguments on to Debian's ffmpeg, with the Windows path separator (\) turned into /,
'   since the program's paths reach an outside process as they are written.
'*******************************************************************************
Module Program
    Function Main(ByVal args() As String) As Integer
        Dim strArgs As String = String.Join(" ", args.Select(Function(strArg) """" & strArg.Replace("\", "/") & """"))
        Using objProcess As Process = Process.Start(New ProcessStartInfo("ffmpeg", strArgs) With {.UseShellExecute = False})
            objProcess.WaitForExit()
            Return objProcess.ExitCode
        End Using
    End Function
End Module
