' Plays a sequence of drive-recorder movie clips in one embedded Windows Media Player control,
' while a second, hidden player plays each clip's audio from a temporary wav file extracted by
' ffmpeg. LoadDrive queues every clip's movie and converts the first clip's sound on the calling
' thread. It then starts a background thread that converts the remaining clips and appends each
' wav to the sound playlist through Invoke. The two players are stepped, seeked and rate-changed
' together, and reading PlayState re-aligns them: it pulls the sound back when it drifts more than
' 0.3 seconds and joins a clip's sound once its conversion has finished. Sound extraction is
' skipped entirely when ffmpeg.exe is not in the application folder.
Imports System.Threading
Imports AxWMPLib
Imports WMPLib
Imports System.IO

Public Class MOVMoviePlayManager
    Inherits MoviePlayManager
    ''' <summary>
    ''' Video player filling the parent; its playlist holds one item per clip in load order, and
    ''' items are matched back to clips by comparing sourceURL with DriveMovieFilePath.
    ''' </summary>
    Private MoviePlayer As New AxWindowsMediaPlayer
    ''' <summary>
    ''' Zero-sized audio player; its playlist gets one wav per clip, appended as each conversion
    ''' finishes.
    ''' </summary>
    Private SoundPlayer As New AxWindowsMediaPlayer
    ''' <summary>
    ''' Full path of ffmpeg.exe, or Nothing when the file is absent, which turns off all sound
    ''' extraction in LoadDrive.
    ''' </summary>
    Private FFMpegPath As String = Nothing
    Public Sub New(ByVal objParent As Control)
        MyBase.New(objParent)

        '画面コントロールの設定
        '●MoviePlayer
        objParent.Controls.Add(MoviePlayer)
        MoviePlayer.Enabled = True
        MoviePlayer.Location = New Point(0, 0)
        MoviePlayer.settings.setMode("loop", True)
        MoviePlayer.Size = objParent.Size
        MoviePlayer.Dock = DockStyle.Fill
        MoviePlayer.uiMode = "none"
        MoviePlayer.Visible = False

        '●SoundPlayer
        objParent.Controls.Add(SoundPlayer)
        SoundPlayer.Enabled = True
        SoundPlayer.Location = New Point(0, 0)
        SoundPlayer.settings.setMode("loop", True)
        SoundPlayer.Size = New Size(0, 0)
        SoundPlayer.uiMode = "invisible"
        SoundPlayer.Visible = False
        ' Aborts the conversion thread when the sound player is disposed, so the thread stops
        ' trying to append to it.
        AddHandler SoundPlayer.Disposed, AddressOf SoundPlayer_Disposed


        'FFMpegの存在チェック
        FFMpegPath = My.Application.Info.DirectoryPath + "\ffmpeg.exe"
        If File.Exists(FFMpegPath) = False Then FFMpegPath = Nothing
    End Sub

    ''' <summary>
    ''' Clears both playlists and resets the zoom view before queuing. A log whose type is not
    ''' IR2000 throws InvalidLoadException after earlier clips were already queued. With ffmpeg
    ''' present, wkDrives(0) must contain at least one DriveLog.
    ''' </summary>
    Public Overrides Sub LoadDrive(ByVal wkDrives() As LogLoader.Drive)
        MoviePlayer.currentPlaylist.clear()
        SoundPlayer.currentPlaylist.clear()
        MovieChange(0)

        For Each wkDrive As LogLoader.Drive In wkDrives
            For Each wkDriveLog As LogLoader.DriveLog In wkDrive.DriveLogs
                If wkDriveLog.DriveRecorderType <> LogLoader.DriveLog.emDriveRecorderType.IR2000 Then  'MOV形式でない場合エラー
                    Throw (New InvalidLoadException)
                End If
                MoviePlayer.currentPlaylist.appendItem(MoviePlayer.newMedia(wkDriveLog.DriveMovieFilePath))
            Next
        Next

        ' VB compares a string with Nothing as with the empty string, so this is true only for a
        ' non-empty path.
        If FFMpegPath <> Nothing Then
            ' Converting the first clip here puts its wav first in the sound playlist; the
            ' background thread then skips it because its state is already Loaded.
            AppendSoundFile(wkDrives(0).DriveLogs(0), True)
            SoundLoaderHandle = SoundLoadStart(wkDrives)
        End If
    End Sub

    Public Overrides Property Enabled() As Boolean
        Get
            Return _Enabled
        End Get
        Set(ByVal value As Boolean)
            ' Enabling only shows the video; disabling also stops both players, empties their
            ' playlists and aborts conversion, so LoadDrive must run again before playing.
            _Enabled = value
            MoviePlayer.Visible = value
            If _Enabled = False Then
                MoviePlayer.Ctlcontrols.stop()
                SoundPlayer.Ctlcontrols.stop()
                MoviePlayer.currentPlaylist.clear()
                SoundPlayer.currentPlaylist.clear()
                SoundLoadStop(SoundLoaderHandle)
            End If
        End Set
    End Property

    ''' <summary>
    ''' With a clip, selects it in both players and seeks before playing; without one, resumes the
    ''' current items. An omitted StartPosition is DateTime.MinValue, which lies before any log
    ''' start, so no seek is made.
    ''' </summary>
    Public Overrides Sub Play(Optional ByVal wkDriveLog As LogLoader.DriveLog = Nothing, Optional ByVal StartPosition As DateTime = Nothing)
        If wkDriveLog IsNot Nothing Then
            '停止中と仮定する
            MoviePlayer.Ctlcontrols.stop()
            SoundPlayer.Ctlcontrols.stop()
            '開始位置のセット
            For i As Integer = 0 To MoviePlayer.currentPlaylist.count - 1
                If wkDriveLog.DriveMovieFilePath = MoviePlayer.currentPlaylist.Item(i).sourceURL Then
                    MoviePlayer.Ctlcontrols.currentItem = MoviePlayer.currentPlaylist.Item(i)
                    Exit For
                End If
            Next
            ' Sound starts only if this clip's wav is already converted; otherwise PlayState joins
            ' it later.
            IsSoundLoaded = (wkDriveLog.SoundLoadState = LogLoader.DriveLog.emSoundLoadState.Loaded)
            If IsSoundLoaded = True Then
                For i As Integer = 0 To SoundPlayer.currentPlaylist.count - 1
                    If wkDriveLog.SoundLoadState <> LogLoader.DriveLog.emSoundLoadState.Loaded Then
                        Thread.Sleep(300)
                        '残り待ち
                        Do While _Drives(0).DriveLogs(0).SoundLoadState <> LogLoader.DriveLog.emSoundLoadState.Loaded
                            Thread.Sleep(300)
                        Loop
                    End If
                    If wkDriveLog.SoundTempFilePath = SoundPlayer.currentPlaylist.Item(i).sourceURL Then
                        SoundPlayer.Ctlcontrols.currentItem = SoundPlayer.currentPlaylist.Item(i)
                        Exit For
                    End If
                Next
            End If

            ' TimeDiff counts the clip's records before StartPosition and is used directly as
            ' seconds into the movie. With AlertBackwardSecond 3 and five earlier records,
            ' playback starts at 5 - 3 = 2 seconds; with two, no seek is made.
            Dim TimeDiff As Integer = 0
            If StartPosition >= wkDriveLog.LogStartTime And StartPosition <= wkDriveLog.LogEndTime Then     'ログの中の停止位置から再生する
                For Each wkRecord As LogLoader.DriveLogRecord In wkDriveLog.DriveLogRecords
                    If wkRecord.DriveTime >= StartPosition Then Exit For
                    TimeDiff += 1
                Next
            End If
            '検知警報時バックで設定秒数分表示位置を戻す
            If TimeDiff >= My.Settings.AlertBackwardSecond Then      '設定秒数以上前から再生する
                MoviePlayer.Ctlcontrols.currentPosition = TimeDiff - My.Settings.AlertBackwardSecond
                SoundPlayer.Ctlcontrols.currentPosition = TimeDiff - My.Settings.AlertBackwardSecond
            End If
        End If

        'スピードを1倍に戻す
        MoviePlayer.settings.rate = 1
        SoundPlayer.settings.rate = 1

        '再生
        MoviePlayer.Ctlcontrols.play()
        '音だし
        If IsSoundLoaded = True Then
            SoundPlayer.Ctlcontrols.play()
        End If
    End Sub

    ''' <summary>
    ''' Reading this property also resynchronises or starts the sound. Any player state other than
    ''' playing, scanning or transitioning, including stopped, is reported as Paused.
    ''' </summary>
    Public Overrides ReadOnly Property PlayState() As emPlayState
        Get
            If MoviePlayer.currentPlaylist.count = 0 Then Return emPlayState.Unloaded
            If MoviePlayer.playState = WMPPlayState.wmppsPlaying Or _
                MoviePlayer.playState = WMPPlayState.wmppsScanForward Or _
                MoviePlayer.playState = WMPPlayState.wmppsScanReverse Or _
                MoviePlayer.playState = WMPPlayState.wmppsTransitioning Then

                If IsSoundLoaded = True Then
                    ' Example: movie at 12.5 and sound at 12.1 differ by 0.4, so the sound jumps
                    ' to 12.5; a 0.2 difference is left alone.
                    If Math.Abs(MoviePlayer.Ctlcontrols.currentPosition - SoundPlayer.Ctlcontrols.currentPosition) > 0.3 Then
                        SoundPlayer.Ctlcontrols.currentPosition = MoviePlayer.Ctlcontrols.currentPosition
                    End If
                Else
                    ' If this clip's audio finished converting after playback started, sound joins
                    ' here on this clip's wav, at the movie's current position.
                    If GetCurrentDriveLog.SoundLoadState = LogLoader.DriveLog.emSoundLoadState.Loaded Then
                        For i As Integer = 0 To SoundPlayer.currentPlaylist.count - 1
                            If GetCurrentDriveLog.SoundTempFilePath = SoundPlayer.currentPlaylist.Item(i).sourceURL Then SoundPlayer.Ctlcontrols.currentItem = SoundPlayer.currentPlaylist.Item(i)
                        Next
                        SoundPlayer.Ctlcontrols.currentPosition = MoviePlayer.Ctlcontrols.currentPosition
                        SoundPlayer.Ctlcontrols.play()
                        IsSoundLoaded = True
                    End If
                End If
                Return emPlayState.Playing
            Else
                Return emPlayState.Paused
            End If
        End Get
    End Property

    ''' <summary>
    ''' Resetting the rate here makes a later resume play at normal speed after fast-forward or
    ''' rewind.
    ''' </summary>
    Public Overrides Sub Pause()
        'スピードを1倍に戻す
        MoviePlayer.settings.rate = 1
        SoundPlayer.settings.rate = 1
        MoviePlayer.Ctlcontrols.pause()
        SoundPlayer.Ctlcontrols.pause()
    End Sub

    Public Overrides Sub MoveNext()
        ' Both players step together. This relies on the sound playlist listing the same clips in
        ' the same order, as far as their sound is queued: until this clip's is, the sound pauses
        ' and PlayState joins it later.
        MoviePlayer.Ctlcontrols.next()
        SoundPlayer.Ctlcontrols.next()
        If GetCurrentDriveLog.SoundLoadState <> LogLoader.DriveLog.emSoundLoadState.Loaded Then
            IsSoundLoaded = False
            SoundPlayer.Ctlcontrols.pause()
        End If
        'スピードを1倍に戻す
        MoviePlayer.settings.rate = 1
        SoundPlayer.settings.rate = 1
        ' Stepping while paused resumes through Play with no clip, keeping the items that next or
        ' previous selected.
        If PlayState = emPlayState.Paused Then Play()
    End Sub

    Public Overrides Sub MovePrevious()
        ' GetCurrentPosition rounds, so 2.5 seconds gives 2 and goes to the previous clip, while
        ' 3.0 gives 3 and restarts the current clip.
        If GetCurrentPosition() < 3 Then     '3秒未満なら前の項目へ
            MoviePlayer.Ctlcontrols.previous()
            SoundPlayer.Ctlcontrols.previous()
            ' As in MoveNext, a clip whose sound is not queued yet pauses the sound.
            If GetCurrentDriveLog.SoundLoadState <> LogLoader.DriveLog.emSoundLoadState.Loaded Then
                IsSoundLoaded = False
                SoundPlayer.Ctlcontrols.pause()
            End If
        Else                                 '3秒以上なら先頭から再生
            MoviePlayer.Ctlcontrols.currentPosition = 0
            SoundPlayer.Ctlcontrols.currentPosition = 0
        End If
        'スピードを1倍に戻す
        MoviePlayer.settings.rate = 1
        SoundPlayer.settings.rate = 1
        If PlayState = emPlayState.Paused Then Play()
    End Sub

    ''' <summary>
    ''' Cycles 1 → 5 → 10 → 1. Any rate at or below 1, rewind rates included, becomes 5; exactly 5
    ''' becomes 10; every other rate returns to 1.
    ''' </summary>
    Public Overrides Sub PlayFast()
        Dim Rate As Integer
        If MoviePlayer.settings.rate <= 1 Then
            Rate = 5
        ElseIf MoviePlayer.settings.rate = 5 Then
            Rate = 10
        Else
            Rate = 1
        End If
        MoviePlayer.settings.rate = Rate
        SoundPlayer.settings.rate = Rate
        If PlayState = emPlayState.Paused Then Play()
    End Sub

    ''' <summary>
    ''' Cycles -5 → -10 → 1. Any rate above -5 becomes -5, a rate from -5 down to above -10 becomes
    ''' -10, and -10 or lower returns to 1.
    ''' </summary>
    Public Overrides Sub PlayRewind()
        Dim Rate As Integer
        If MoviePlayer.settings.rate <= -10 Then
            Rate = 1
        ElseIf MoviePlayer.settings.rate <= -5 Then
            Rate = -10
        Else
            Rate = -5
        End If
        MoviePlayer.settings.rate = Rate
        SoundPlayer.settings.rate = Rate
        If PlayState = emPlayState.Paused Then Play()
    End Sub

    ''' <summary>
    ''' Linear search over every loaded clip for the one whose movie path equals the current item's
    ''' sourceURL; returns Nothing when none matches.
    ''' </summary>
    Public Overrides Function GetCurrentDriveLog() As LogLoader.DriveLog
        For Each wkDrive As LogLoader.Drive In _Drives
            For Each wkDriveLog As LogLoader.DriveLog In wkDrive.DriveLogs
                If wkDriveLog.DriveMovieFilePath = MoviePlayer.Ctlcontrols.currentItem.sourceURL Then
                    Return wkDriveLog
                End If
            Next
        Next
        Return Nothing
    End Function

    Public Overrides Function GetCurrentPosition() As Integer
        ' Positions round down except within 0.1 seconds below a whole second: 4.85 gives
        ' Ceiling(4.95) - 1 = 4, 4.95 gives Ceiling(5.05) - 1 = 5, and 5.0 gives 5.
        Return CType(Math.Ceiling(MoviePlayer.Ctlcontrols.currentPosition + 0.1) - 1, Integer)
    End Function
    Public Overrides Sub SetCurrentPosition(value As Integer)
        MoviePlayer.Ctlcontrols.currentPosition = value
        SoundPlayer.Ctlcontrols.currentPosition = value
    End Sub

    Public Overrides Function GetCurrentDuration() As Double
        Return MoviePlayer.Ctlcontrols.currentItem.duration
    End Function

    Public Overrides Function GetPlayRate() As Double
        Return MoviePlayer.settings.rate
    End Function

    ''' <summary>
    ''' Zoom view: 0 fills the parent; 1 doubles the player's size and shows its top-left quarter;
    ''' 2, 3 and 4 shift to the top-right, bottom-left and bottom-right quarters, keeping the
    ''' doubled size that step 1 set.
    ''' </summary>
    Private _MovieNumber As Integer = 0
    Public Sub MovieChange(Optional ByVal MovieNumber As Integer = -1)
        ' Negative or omitted advances cyclically, so 4 becomes 0; other values wrap by Mod 5, so
        ' 7 becomes 2.
        If MovieNumber < 0 Then
            _MovieNumber = (_MovieNumber + 1) Mod 5
        Else
            _MovieNumber = MovieNumber Mod 5
        End If

        If _MovieNumber = 0 Then
            MoviePlayer.Dock = DockStyle.Fill
        ElseIf _MovieNumber = 1 Then
            MoviePlayer.Dock = DockStyle.None
            MoviePlayer.Location = New Point(0, 0)
            MoviePlayer.Size = New Size(_Parent.Width * 2, _Parent.Height * 2)
        ElseIf _MovieNumber = 2 Then
            MoviePlayer.Location = New Point(-1 * _Parent.Width, 0)
        ElseIf _MovieNumber = 3 Then
            MoviePlayer.Location = New Point(0, -1 * _Parent.Height)
        ElseIf _MovieNumber = 4 Then
            MoviePlayer.Location = New Point(-1 * _Parent.Width, -1 * _Parent.Height)
        End If
    End Sub

    Public Function GetCurrentMovieNumber() As Integer
        Return _MovieNumber
    End Function

    ''' <summary>
    ''' True while the sound player is meant to play the current clip's wav; set by Play and
    ''' PlayState, cleared by MoveNext and MovePrevious.
    ''' </summary>
    Private IsSoundLoaded As Boolean = False
    ''' <summary>
    ''' Current conversion thread, aborted on reload, on disable and when the sound player is
    ''' disposed.
    ''' </summary>
    Private SoundLoaderHandle As Thread

    Public Function SoundLoadStart(ByVal wkDrives() As LogLoader.Drive) As Thread
        Dim SoundLoadThread As Thread
        Dim i As Integer

        ' Aborting the earlier thread first keeps two threads from appending to the same sound
        ' playlist.
        SoundLoadStop(SoundLoaderHandle)

        SoundLoadThread = New Thread(AddressOf SoundLoad)
        SoundLoadThread.Start(wkDrives)
        'ほんの少し待つ
        i = 0
        My.Application.DoEvents()
        Thread.Sleep(300)
        'Sound読み込み中の場合、少しのあいだ止まる。
        Do While wkDrives(0).DriveLogs(0).SoundLoadState <> LogLoader.DriveLog.emSoundLoadState.Loaded
            Thread.Sleep(300)
            i += 1
            If i > 100 Then Exit Do     '30秒経っても読み込めない場合は続行(Soundを無効化)
        Loop

        Return SoundLoadThread
    End Function
    Public Sub SoundLoadStop(ByVal SoundLoadThread As Thread)
        If SoundLoadThread IsNot Nothing Then
            SoundLoadThread.Abort()
        End If
    End Sub
    ''' <summary>
    ''' Takes Object because it is started as a parameterized thread; clips already Loaded are
    ''' skipped inside AppendSoundFile.
    ''' </summary>
    Private Sub SoundLoad(ByVal wkDrives As Object)
        For Each wkDrive As LogLoader.Drive In wkDrives
            For Each wkDriveLog As LogLoader.DriveLog In wkDrive.DriveLogs
                AppendSoundFile(wkDriveLog)
            Next
        Next
    End Sub

    ''' <summary>
    ''' The wav is named after the movie's base name in the temp folder, so an older file of that
    ''' name is deleted first. The state stays Loading while ffmpeg runs and becomes Loaded only
    ''' after the wav has been appended.
    ''' </summary>
    Public Sub AppendSoundFile(ByVal wkDriveLog As LogLoader.DriveLog, Optional ByVal IsMainThread As Boolean = False)
        If wkDriveLog.SoundLoadState <> LogLoader.DriveLog.emSoundLoadState.Loaded Then
            wkDriveLog.SoundTempFilePath = Path.GetTempPath() + Path.GetFileNameWithoutExtension(wkDriveLog.DriveMovieFilePath) + ".wav"
            If File.Exists(wkDriveLog.SoundTempFilePath) Then File.Delete(wkDriveLog.SoundTempFilePath)

            wkDriveLog.SoundLoadState = LogLoader.DriveLog.emSoundLoadState.Loading
            Using ExportProcess As New Process()
                ExportProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
                ExportProcess.StartInfo.FileName = FFMpegPath
                ' -vn drops the video stream, -y allows overwriting, and the .wav extension
                ' selects the output format; both paths are quoted to allow spaces.
                ExportProcess.StartInfo.Arguments = "-i """ + wkDriveLog.DriveMovieFilePath + """ -y -vn """ + wkDriveLog.SoundTempFilePath + """"
                ExportProcess.Start()
                ' Blocks the calling thread, the UI thread for the first clip, until ffmpeg exits.
                ExportProcess.WaitForExit()
            End Using
            If IsMainThread = True Then
                SoundPlayer.currentPlaylist.appendItem(SoundPlayer.newMedia(wkDriveLog.SoundTempFilePath))
            Else
                Try
                    ' A background thread may not touch the control directly, so the append is
                    ' marshalled to its UI thread through the string overload below.
                    SoundPlayer.Invoke(New AppendSoundFileDelegate(AddressOf AppendSoundFile), wkDriveLog.SoundTempFilePath)
                Catch ex As Exception     'SoundPlayer破棄後に呼ばれた場合の考慮
                End Try
            End If
            wkDriveLog.SoundLoadState = LogLoader.DriveLog.emSoundLoadState.Loaded
        End If
    End Sub
    Public Delegate Sub AppendSoundFileDelegate(ByVal strSoundFilePath As String)
    ''' <summary>
    ''' Invoke target for background conversions; it runs on the sound player's UI thread.
    ''' </summary>
    Public Sub AppendSoundFile(ByVal strSoundFilePath As String)
        SoundPlayer.currentPlaylist.appendItem(SoundPlayer.newMedia(strSoundFilePath))
    End Sub
    Private Sub SoundPlayer_Disposed(sender As Object, e As EventArgs)
        SoundLoadStop(SoundLoaderHandle)
    End Sub
End Class
