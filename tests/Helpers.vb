Imports System.Reflection
Imports System.Diagnostics

''' <summary>
''' Writes drive-recorder logs and movies into a fresh temp folder.
''' </summary>
Public Class LogFolder
    Public ReadOnly Path As String

    Public Sub New()
        Path = IO.Path.Combine(IO.Path.GetTempPath(), "valnelin-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path)
    End Sub

    ''' <summary>
    ''' One log line: date, time, position, G values, GPS speed, winkers, brake, then extra fields.
    ''' </summary>
    Public Shared Function Line(ByVal wkTime As Date, ByVal intSpeed As Integer, Optional ByVal strLat As String = "N3541.2000", Optional ByVal strLng As String = "E13945.6000", Optional ByVal strG As String = "55 0 -55", Optional ByVal strSignals As String = "_ _ _", Optional ByVal strExtra As String = "") As String
        Dim strLine As String = wkTime.ToString("yyyy\/MM\/dd HH:mm:ss") & " " & strLat & " " & strLng & " " & strG & " " & intSpeed & " " & strSignals
        If strExtra <> "" Then strLine &= " " & strExtra
        Return strLine
    End Function

    ''' <summary>
    ''' A log with one line a second from wkStart at the given speeds, and its movie beside it.
    ''' A real movie (made with ffmpeg) is written only when the test plays it.
    ''' </summary>
    Public Function AddLog(ByVal strName As String, ByVal wkStart As Date, ByVal intSpeeds() As Integer, Optional ByVal strMovieExt As String = ".asf", Optional ByVal IsRealMovie As Boolean = False, Optional ByVal strExtra As String = "", Optional ByVal strSubDir As String = "") As String
        Dim strDir As String = IO.Path.Combine(Path, strSubDir)
        Directory.CreateDirectory(strDir)
        Dim lstLines As New List(Of String)
        For i As Integer = 0 To intSpeeds.Length - 1
            lstLines.Add(Line(wkStart.AddSeconds(i), intSpeeds(i), strExtra:=strExtra))
        Next
        Dim strLog As String = IO.Path.Combine(strDir, strName & ".txt")
        File.WriteAllLines(strLog, lstLines)
        Dim strMovie As String = IO.Path.Combine(strDir, strName.TrimEnd("_"c) & strMovieExt)
        If IsRealMovie Then
            MakeMovie(strMovie, intSpeeds.Length)
        Else
            File.WriteAllText(strMovie, "x")
        End If
        Return strLog
    End Function

    Public Shared Sub MakeMovie(ByVal strPath As String, ByVal intSeconds As Integer)
        Dim strFormat As String = If(strPath.EndsWith(".asf"), "asf", "mov")
        Using p As Process = Process.Start(New ProcessStartInfo("ffmpeg", "-v error -y -f lavfi -i color=c=gray:s=64x48:r=5:d=" & intSeconds & " -f lavfi -i anullsrc=r=8000:cl=mono -t " & intSeconds & " -f " & strFormat & " """ & strPath & """") With {.UseShellExecute = False})
            p.WaitForExit()
        End Using
    End Sub

    Public Shared Function Speeds(ByVal intCount As Integer, ByVal intSpeed As Integer) As Integer()
        Return Enumerable.Repeat(intSpeed, intCount).ToArray()
    End Function
End Class

''' <summary>
''' Drives the real Main form and its dialogs: private members by reflection, the command line,
''' and message boxes closed as they open.
''' </summary>
Public Module UI
    Public Messages As New List(Of String)
    ''' <summary>The answer given to the message boxes; None just closes them.</summary>
    Public MessageAnswer As DialogResult = DialogResult.None

    Friend ReadOnly Property Settings As ValneLin.My.MySettings
        Get
            Return ValneLin.My.MySettings.Default
        End Get
    End Property

    Public Function CallPrivate(ByVal obj As Object, ByVal strName As String, ParamArray args() As Object) As Object
        Return obj.GetType().GetMethod(strName, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(obj, args)
    End Function

    Public Function GetPrivate(ByVal obj As Object, ByVal strName As String) As Object
        Dim t As Type = obj.GetType()
        Dim prop As PropertyInfo = t.GetProperty(strName, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
        If prop IsNot Nothing Then Return prop.GetValue(obj)
        Return t.GetField(strName, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(obj)
    End Function

    ''' <summary>
    ''' What My.Application.CommandLineArgs gives the program.
    ''' </summary>
    Public Sub SetCommandLine(ParamArray args() As String)
        Dim tMy As Type = GetType(Main).Assembly.GetType("ValneLin.My.MyProject")
        Dim app As Object = tMy.GetProperty("Application", BindingFlags.Static Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(Nothing)
        GetType(Microsoft.VisualBasic.ApplicationServices.ConsoleApplicationBase).GetProperty("InternalCommandLine", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(app, New ObjectModel.ReadOnlyCollection(Of String)(args))
    End Sub

    Private WithEvents CloseTimer As New Timer With {.Interval = 100}

    ''' <summary>
    ''' Runs an action while every message box and the named dialogs that open are closed, their
    ''' texts kept in Messages. A dialog's own handler may run first through wkOnDialog.
    ''' </summary>
    Public Sub Run(ByVal wkAction As Action, Optional ByVal wkOnDialog As Action(Of Form) = Nothing)
        Messages.Clear()
        OnDialog = wkOnDialog
        CloseTimer.Start()
        Try
            wkAction()
        Finally
            CloseTimer.Stop()
        End Try
    End Sub

    Private OnDialog As Action(Of Form)

    Private Sub CloseTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles CloseTimer.Tick
        For Each frm As Form In Application.OpenForms.Cast(Of Form).ToArray()
            If frm.GetType().Name = "MessageBoxForm" Then
                Messages.Add(frm.Text & ": " & GetPrivate(frm, "msgbox_text"))
                If MessageAnswer = DialogResult.None Then frm.Close() Else frm.DialogResult = MessageAnswer
            ElseIf frm.Modal AndAlso OnDialog IsNot Nothing Then
                Dim wkOnDialog As Action(Of Form) = OnDialog
                OnDialog = Nothing
                ' Run from the dialog's own message loop, so the timer keeps closing message boxes.
                frm.BeginInvoke(Sub() wkOnDialog(frm))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Lets the form's timers and events run for a while.
    ''' </summary>
    Public Sub Pump(ByVal intMilliseconds As Integer)
        Dim wkWatch As Stopwatch = Stopwatch.StartNew()
        While wkWatch.ElapsedMilliseconds < intMilliseconds
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    ''' <summary>
    ''' Two clips of one trip (the second starts right after the first ends) with a speed-up, a
    ''' slow-down and a speed-over run, opened from the history combo.
    ''' </summary>
    Public Function OpenTrip(ByVal Folder As LogFolder, Optional ByVal strExt As String = ".asf", Optional ByVal wkBeforeOpen As Action = Nothing) As Main
        Dim intSpeeds() As Integer = {30, 30, 50, 50, 50, 50, 50, 30}
        ' Pulse counts: field 11 for IR1000, field 12 after the gear for IR2000.
        Dim strPulse As String = If(strExt = ".asf", "40", "_ 40")
        Folder.AddLog("20240101", #1/1/2024 10:00:00 AM#, intSpeeds, strExt, True, strPulse)
        Folder.AddLog("20240102", #1/1/2024 10:00:09 AM#, LogFolder.Speeds(6, 20), strExt, True, strPulse)
        Settings.DirectoryHistory1 = Folder.Path
        Dim frm As Main = StartMain()
        If wkBeforeOpen IsNot Nothing Then wkBeforeOpen()
        Run(Sub() frm.cmbOpenFileName.SelectedIndex = 0)
        Return frm
    End Function

    Public Function Player(ByVal frm As Main) As MoviePlayManager
        Return GetPrivate(frm, "objMoviePlayManager")
    End Function

    ''' <summary>
    ''' Every Main form stays referenced for the whole run: libgdiplus is not safe against the
    ''' finalizer thread freeing a form's fonts while the next form draws.
    ''' </summary>
    Private KeptForms As New List(Of Main)

    ''' <summary>
    ''' A shown Main form started with the given trip numbers.
    ''' </summary>
    Public Function StartMain(ParamArray args() As String) As Main
        SetCommandLine(args)
        Dim frm As New Main
        KeptForms.Add(frm)
        Run(Sub() frm.Show())
        Pump(100)
        Return frm
    End Function
End Module

''' <summary>
''' The EventParam thresholds as declared, for LoadFromObject; and a registry without them.
''' </summary>
Public Class DefaultThresholds
    Public AccelSpeedGapS As Integer = 15, AccelSpeedGapM As Integer = 20, AccelSpeedGapL As Integer = 25
    Public BrakeSpeedGapS As Integer = 10, BrakeSpeedGapM As Integer = 15, BrakeSpeedGapL As Integer = 20
    Public SpeedGapScoreWeight As Double = 1
    Public GSensorXGapS As Double = 0.6, GSensorXGapM As Double = 0.75, GSensorXGapL As Double = 0.9
    Public IsGSensorSameValues As Boolean = False
    Public GSensorYGapS As Double = 0.6, GSensorYGapM As Double = 0.75, GSensorYGapL As Double = 0.9
    Public GSensorZGapS As Double = 0.7, GSensorZGapM As Double = 0.85, GSensorZGapL As Double = 1
    Public GSensorGapScoreWeight As Double = 1
    Public LimitSpeed As Integer = 40, SpeedOverJudgeCount As Integer = 3
    Public SpeedOrverLevelS As Integer = 0, SpeedOrverLevelM As Integer = 50, SpeedOrverLevelL As Integer = 100
    Public SpeedOrverScoreWeight As Double = 1
    Public ScoreSettingS As Integer = 1, ScoreSettingM As Integer = 2, ScoreSettingL As Integer = 3

    Public Shared Sub Restore()
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\IRecoManager", False)
        EventParam.LoadFromObject(New DefaultThresholds)
    End Sub
End Class

''' <summary>
''' Shared by the tests of the Main form: a fresh log folder; afterwards the form is closed and
''' the settings, the message answer and the thresholds are back to their defaults.
''' </summary>
Public MustInherit Class MainTestBase
    Implements IDisposable

    Protected Folder As New LogFolder
    Protected frm As Main

    Public Sub Dispose() Implements IDisposable.Dispose
        If frm IsNot Nothing AndAlso Not frm.IsDisposed Then frm.Close()
        MessageAnswer = DialogResult.None
        Settings.Reset()
        DefaultThresholds.Restore()
    End Sub
End Class
