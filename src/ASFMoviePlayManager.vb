' Plays the movie files of IR1000 drive logs through a DirectShow filter graph whose video window
' is owned by the parent control, and steps through every log of the loaded drives in order. Play
' builds a new graph for each log, seeks to a start time, and starts a background thread. That
' thread waits on the graph's completion events; on EC_COMPLETE it marshals MoveNext onto the UI
' thread through the panel, so the next log plays. Fast forward and rewind never change the
' graph's own rate: a UI timer mutes the audio and moves the position by elapsed time times _rate
' on each tick. Grp, _rate and the timer are shared by all of these paths, and each path that
' drops the graph aborts the watcher thread.
Imports QuartzTypeLib
Imports ValneLin.LogLoader.DriveLog
Imports System.Threading

Public Class ASFMoviePlayManager
    Inherits MoviePlayManager
    ''' <summary>
    ''' Graph for the current log. Nothing means no movie is loaded; Play, Pause, the speed commands
    ''' and the getters all check this before touching it.
    ''' </summary>
    Private Grp As FilgraphManager
    ''' <summary>
    ''' Watcher thread started by the latest Play. It is aborted before each new run and whenever
    ''' the graph is dropped.
    ''' </summary>
    Private PlayStateCheckHandle As System.Threading.Thread
    ''' <summary>
    ''' Log whose movie is in Grp. MoveNext and MovePrevious find its neighbours by reference
    ''' comparison against it.
    ''' </summary>
    Private _CurrentDriveLog As LogLoader.DriveLog
    ''' <summary>
    ''' Fills the parent and is shown only while this player is enabled. It also gives the watcher
    ''' thread a control to Invoke on, and ties graph cleanup to its disposal.
    ''' </summary>
    Private objPanel As Panel = New Panel
    ''' <summary>
    ''' Speed step: 1 is normal play, 5 and 10 fast forward, -5 and -10 rewind. PlayTimerStop puts
    ''' it back to 1.
    ''' </summary>
    Private _rate As Integer = 1

    ''' <summary>
    ''' A WinForms timer, so its ticks run on the UI thread alongside the player commands.
    ''' </summary>
    Private timer As System.Windows.Forms.Timer = New System.Windows.Forms.Timer
    ''' <summary>
    ''' Moment of the timer start or the last tick, from which each tick measures how much time it
    ''' must make up.
    ''' </summary>
    Private timerTime As DateTime = New DateTime


    ''' <summary>
    ''' The panel is docked to fill the parent but stays hidden until Enabled is set to True. The
    ''' Disposed hook stops playback when the panel goes away, and each timer tick drives PlayTimer.
    ''' </summary>
    Public Sub New(ByVal objParent As Control)
        MyBase.New(objParent)
        objParent.Controls.Add(objPanel)
        objPanel.Enabled = True
        objPanel.Location = New System.Drawing.Point(0, 0)
        objPanel.Size = objParent.Size
        objPanel.Dock = DockStyle.Fill
        objPanel.Visible = False

        AddHandler objPanel.Disposed, AddressOf objPanel_Disposed
        AddHandler timer.Tick, AddressOf PlayTimer
    End Sub

    ''' <summary>
    ''' Only validates the logs. Each log of each drive must come from an IR1000 recorder, or
    ''' InvalidLoadException is thrown. An empty array passes, and the base Load stores the drives
    ''' afterwards.
    ''' </summary>
    Public Overrides Sub LoadDrive(ByVal wkDrives() As LogLoader.Drive)
        For Each objDrive As LogLoader.Drive In wkDrives
            For Each objDriveLog As LogLoader.DriveLog In objDrive.DriveLogs
                If objDriveLog.DriveRecorderType <> LogLoader.DriveLog.emDriveRecorderType.IR1000 Then
                    Throw New InvalidLoadException
                End If
            Next
        Next

    End Sub

    Public Overrides Property Enabled() As Boolean
        Get
            Return _Enabled
        End Get
        Set(ByVal value As Boolean)
            _Enabled = value

            objPanel.Visible = value

            ' The getter returns the _Enabled just set. So this block runs only when switching off
            ' with a graph loaded: it stops the graph, hides its window, aborts the watcher and
            ' releases the graph, leaving PlayState as Unloaded.
            If Enabled = False AndAlso Grp IsNot Nothing Then
                ' Fast forward or rewind ends too, so the next clip does not start at that rate.
                If timer.Enabled = True Then
                    PlayTimerStop()
                End If
                Grp.Stop()
                Dim wkVideoWindow As IVideoWindow = CType(Grp, IVideoWindow)
                wkVideoWindow.Visible = 0
                PlayStateCheckStop(PlayStateCheckHandle)
                Grp = Nothing
            End If

        End Set
    End Property

    ''' <summary>
    ''' With a log, this replaces the graph and optionally seeks. Without one, it runs the current
    ''' graph again, which resumes from a pause.
    ''' </summary>
    Public Overrides Sub Play(Optional ByVal wkDriveLog As LogLoader.DriveLog = Nothing, Optional ByVal StartPosition As Date = Nothing)
        ' Without a log there is nothing to resume until a graph has been loaded.
        If wkDriveLog Is Nothing AndAlso Grp Is Nothing Then Return
        If wkDriveLog IsNot Nothing Then
            ' The old graph is stopped, its watcher aborted and its window hidden before it is
            ' released, so its picture does not stay on the parent under the new one.
            If Grp IsNot Nothing Then
                If timer.Enabled = True Then
                    PlayTimerStop()
                End If

                Grp.Stop()
                PlayStateCheckStop(PlayStateCheckHandle)

                Dim wkVideoWindow As IVideoWindow = CType(Grp, IVideoWindow)
                wkVideoWindow.Visible = 0

                Grp = Nothing
            End If

            ' A fresh graph is built for each log; RenderFile chooses the filters for the movie
            ' file.
            Grp = New FilgraphManagerClass()
            Grp.RenderFile(wkDriveLog.DriveMovieFilePath)

            Dim wkBasicVideo As IBasicVideo = CType(Grp, IBasicVideo)

            Dim W As Integer, H As Integer
            Dim wkX As Integer, wkY As Integer, wkW As Integer, wkH As Integer

            wkBasicVideo.GetVideoSize(W, H)
            wkBasicVideo.GetDestinationPosition(wkX, wkY, wkW, wkH)

            ' Keeps the current destination origin but stretches the picture to the parent's size.
            ' For example, a 320x240 movie in an 800x600 parent is drawn at 800x600.
            wkBasicVideo.SetDestinationPosition( _
                wkX, _
                wkY, _
                _Parent.Width, _
                _Parent.Height _
            )

            Dim wkVideoWindow2 As IVideoWindow = CType(Grp, IVideoWindow)
            wkVideoWindow2.WindowStyle = &H40000000
            ' The video window covers the whole parent, and the Owner assignment attaches it to
            ' the parent's window handle so it is shown inside that control.
            wkVideoWindow2.SetWindowPosition(0, 0, _Parent.Width, _Parent.Height)

            wkVideoWindow2.Owner = _Parent.Handle.ToInt32

            _CurrentDriveLog = wkDriveLog

            ' 開始位置のセット: one record a second, so the records before StartPosition give the
            ' second to start from.
            If StartPosition >= wkDriveLog.LogStartTime And StartPosition <= wkDriveLog.LogEndTime Then
                ' For example, with a log starting at 10:00:00 and StartPosition 10:00:05, five
                ' records (10:00:00 to 10:00:04) are earlier, so play starts at 5 s. A
                ' StartPosition outside the log's span leaves the new graph at its start.
                CType(Grp, IMediaPosition).CurrentPosition = wkDriveLog.DriveLogRecords.Count(Function(wkRecord) wkRecord.DriveTime < StartPosition)
            End If
        End If

        ' The watcher thread ends on its own once the graph is no longer playing (see
        ' PlayStateCheck), but only at the end of its 2 s wait. So every run, a resume included,
        ' stops the old watcher and starts a new one.
        Grp.Run()


        PlayStateCheckStop(PlayStateCheckHandle)
        PlayStateCheckHandle = PlayStateCheckStart(Grp)

    End Sub

    ''' <summary>
    ''' Ends any fast forward or rewind first, which restores the volume and rate 1, then pauses the
    ''' graph. Play without a log resumes it.
    ''' </summary>
    Public Overrides Sub Pause()
        If Grp IsNot Nothing Then
            If timer.Enabled = True Then
                PlayTimerStop()
            End If
            Grp.Pause()
        End If

    End Sub

    ''' <summary>
    ''' Finds the log that follows _CurrentDriveLog across all drives in order. With drives A[a1,
    ''' a2] and B[b1], current a2 sets GetNext in A's loop, and the first log of B, b1, is chosen.
    ''' </summary>
    Public Overrides Sub MoveNext()
        If timer.Enabled = True Then
            PlayTimerStop()
        End If

        Dim GetNext As Boolean
        Dim wkNext As LogLoader.DriveLog

        wkNext = Nothing
        GetNext = False
        For Each objDrive As LogLoader.Drive In _Drives
            For Each objDriveLog As LogLoader.DriveLog In objDrive.DriveLogs
                If GetNext Then
                    wkNext = objDriveLog
                    Exit For
                End If
                If objDriveLog Is _CurrentDriveLog Then
                    GetNext = True
                End If
            Next
            If wkNext IsNot Nothing Then
                Exit For
            End If
        Next

        ' After the last log, or when the current log is not found (for example Nothing before any
        ' play), playback wraps to the first log of the first drive.
        If wkNext Is Nothing Then
            wkNext = _Drives(0).DriveLogs(0)
        End If
        Play(wkNext)
    End Sub

    ''' <summary>
    ''' Remembers the log seen just before _CurrentDriveLog. With A[a1, a2] and B[b1], current b1
    ''' gives a2. Play stops any timer, so this method does not stop it itself.
    ''' </summary>
    Public Overrides Sub MovePrevious()

        Dim GetBack As Boolean
        Dim wkBack As LogLoader.DriveLog

        wkBack = Nothing
        GetBack = False
        For Each objDrive As LogLoader.Drive In _Drives
            For Each objDriveLog As LogLoader.DriveLog In objDrive.DriveLogs
                If objDriveLog Is _CurrentDriveLog Then
                    GetBack = True
                    Exit For
                End If
                wkBack = objDriveLog
            Next

            If GetBack Then
                Exit For
            End If
        Next

        ' Current is the very first log, so playback wraps to the last log of the last drive. If
        ' the current log is not found, wkBack already ends as that last log.
        If wkBack Is Nothing Then
            wkBack = _Drives(_Drives.Length - 1).DriveLogs(_Drives(_Drives.Length - 1).DriveLogs.Length - 1)
        End If
        Play(wkBack)

    End Sub

    ''' <summary>
    ''' Cycles 1 → 5 → 10 → 1. Any rewind step also counts as at most 1, so pressing fast forward
    ''' while rewinding jumps to 5.
    ''' </summary>
    Public Overrides Sub PlayFast()
        If Grp IsNot Nothing Then
            If _rate <= 1 Then
                _rate = 5
            ElseIf _rate = 5 Then
                _rate = 10
            Else
                _rate = 1
            End If

            If _rate = 1 Then
                PlayTimerStop()
            Else
                PlayTimerStart()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Cycles 1 → -5 → -10 → 1. Pressing rewind while at 5 or 10 jumps to -5.
    ''' </summary>
    Public Overrides Sub PlayRewind()
        If Grp IsNot Nothing Then
            If _rate <= -10 Then
                _rate = 1
            ElseIf _rate = -5 Then
                _rate = -10
            Else
                _rate = -5
            End If

            If _rate = 1 Then
                PlayTimerStop()
            Else
                PlayTimerStart()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Silences the audio (-10000 is the lowest IBasicAudio volume) while the timer seeks in jumps.
    ''' It then starts ticking at a pace set by the speed.
    ''' </summary>
    Private Sub PlayTimerStart()
        Dim wkBasicAudio As IBasicAudio = TryCast(Grp, IBasicAudio)

        If wkBasicAudio IsNot Nothing Then
            wkBasicAudio.Volume = -10000
        End If

        timerTime = Now
        ' The interval is 1000/|rate| ms: 200 ms at 5 or -5, 100 ms at 10 or -10.
        timer.Interval = CInt(Math.Abs((1000) / _rate))
        timer.Enabled = True
    End Sub

    ''' <summary>
    ''' Restores full volume and normal speed. Every path that ends fast play goes through here, so
    ''' GetPlayRate reads 1 afterwards.
    ''' </summary>
    Private Sub PlayTimerStop()
        Dim wkBasicAudio As IBasicAudio = TryCast(Grp, IBasicAudio)

        If wkBasicAudio IsNot Nothing Then
            wkBasicAudio.Volume = 0
        End If

        _rate = 1
        timer.Enabled = False
    End Sub

    ''' <summary>
    ''' Moves the position by the time since the last tick, multiplied by the rate. At rate 5 with
    ''' 0.2 s elapsed it jumps 1.0 s ahead; at -10 with 0.1 s elapsed it jumps 1.0 s back. The graph
    ''' itself keeps running at its normal rate.
    ''' </summary>
    Private Sub PlayTimer(ByVal sender As Object, ByVal e As EventArgs)
        'タイマー実行分の再生位置を手動で制御
        Dim wkTime As Double = (Now - timerTime).TotalSeconds * _rate

        If Grp IsNot Nothing Then
            Dim wkBasicPos As IMediaPosition = TryCast(Grp, IMediaPosition)
            If wkBasicPos IsNot Nothing Then
                Dim wkNowTime As Double = wkBasicPos.CurrentPosition + wkTime
                ' Rewinding past the start clamps the position to 0 and ends rewind mode, which
                ' also restores the volume.
                If wkNowTime > 0 Then
                    wkBasicPos.CurrentPosition = wkNowTime
                Else
                    wkBasicPos.CurrentPosition = 0
                    PlayTimerStop()
                End If
            End If
        End If

        ' Measuring from the previous tick, not from the start, lets late ticks make up exactly
        ' the time they missed.
        timerTime = Now
    End Sub

    Public Overrides Function GetCurrentDriveLog() As LogLoader.DriveLog
        Return _CurrentDriveLog
    End Function

    ''' <summary>
    ''' The position is in seconds as a Double; CInt rounds it to the nearest second, so 12.6 gives
    ''' 13. Returns 0 when no graph is loaded.
    ''' </summary>
    Public Overrides Function GetCurrentPosition() As Integer
        If Grp IsNot Nothing Then
            Dim objMediaPosition As IMediaPosition = TryCast(Grp, IMediaPosition)
            If objMediaPosition IsNot Nothing Then
                Return CInt(objMediaPosition.CurrentPosition)
            End If
        End If
        Return 0
    End Function

    ''' <summary>
    ''' value is in seconds from the start of the movie; nothing happens when no graph is loaded.
    ''' </summary>
    Public Overrides Sub SetCurrentPosition(ByVal value As Integer)
        If Grp IsNot Nothing Then
            Dim objMediaPosition As IMediaPosition = TryCast(Grp, IMediaPosition)
            If objMediaPosition IsNot Nothing Then
                objMediaPosition.CurrentPosition = value
            End If
        End If
    End Sub

    ''' <summary>
    ''' Length of the loaded movie in seconds, or 0 when no graph is loaded.
    ''' </summary>
    Public Overrides Function GetCurrentDuration() As Double
        If Grp IsNot Nothing Then
            Dim objMediaPosition As IMediaPosition = TryCast(Grp, IMediaPosition)
            If objMediaPosition IsNot Nothing Then
                Return objMediaPosition.Duration
            End If
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Reports the timer-driven speed step, not the graph's own rate. Returns 0 when nothing is
    ''' loaded.
    ''' </summary>
    Public Overrides Function GetPlayRate() As Double
        If Grp IsNot Nothing Then
            Return _rate
        End If
        Return 0
    End Function

    Public Overrides ReadOnly Property PlayState() As emPlayState
        Get
            If Grp Is Nothing Then
                Return emPlayState.Unloaded
            Else
                Dim objState_Grp As FILTER_STATE
                ' Waits at most 10 ms for the graph's state. Only Running and BusyToRunning count
                ' as playing; stopped, paused and other intermediate states are all reported as
                ' Paused.
                Grp.GetState(10, objState_Grp)
                If objState_Grp = FILTER_STATE.Running Or objState_Grp = FILTER_STATE.BusyToRunning Then
                    Return emPlayState.Playing
                Else
                    Return emPlayState.Paused
                End If
            End If
        End Get
    End Property

    ''' <summary>
    ''' DirectShow event codes; PlayStateCheck compares the code returned by WaitForCompletion
    ''' against this list.
    ''' </summary>
    <System.Runtime.InteropServices.ComVisible(False)> _
    Public Enum DirectShowEventCode
        EC_COMPLETE = 1
        EC_USERABORT = 2
        EC_ERRORABORT = 3
        EC_TIME = 4
        EC_REPAINT = 5
        EC_STREAM_ERROR_STOPPED = 6
        EC_STREAM_ERROR_STILLPLAYING = 7
        EC_ERROR_STILLPLAYING = 8
        EC_PALETTE_CHANGED = 9
        EC_VIDEO_SIZE_CHANGED = 10
        EC_QUALITY_CHANGE = 11
        EC_SHUTTING_DOWN = 12
        EC_CLOCK_CHANGED = 13
        EC_PAUSED = 14
        EC_OPENING_FILE = 16
        EC_BUFFERING_DATA = 17
        EC_FULLSCREEN_LOST = 18
        EC_ACTIVATE = 19
        EC_NEED_RESTART = 20
        EC_WINDOW_DESTROYED = 21
        EC_DISPLAY_CHANGED = 22
        EC_STARVATION = 23
        EC_OLE_EVENT = 24
        EC_NOTIFY_WINDOW = 25
        EC_DVD_DOMAIN_CHANGE = 257
        EC_DVD_TITLE_CHANGE = 258
        EC_DVD_CHAPTER_START = 259
        EC_DVD_AUDIO_STREAM_CHANGE = 260
        EC_DVD_SUBPICTURE_STREAM_CHANGE = 261
        EC_DVD_ANGLE_CHANGE = 262
        EC_DVD_BUTTON_CHANGE = 263
        EC_DVD_VALID_UOPS_CHANGE = 264
        EC_DVD_STILL_ON = 265
        EC_DVD_STILL_OFF = 266
        EC_DVD_CURRENT_TIME = 267
        EC_DVD_ERROR = 268
        EC_DVD_WARNING = 269
        EC_DVD_CHAPTER_AUTOSTOP = 270
        EC_DVD_NO_FP_PGC = 271
        EC_DVD_PLAYBACK_RATE_CHANGE = 272
        EC_DVD_PARENTAL_LEVEL_CHANGE = 273
        EC_DVD_PLAYBACK_STOPPED = 274
        EC_DVD_ANGLES_AVAILABLE = 275
        EC_DVD_PLAYPERIOD_AUTOSTOP = 276
        EC_DVD_BUTTON_AUTO_ACTIVATED = 277
        EC_DVD_CMD_START = 278
        EC_DVD_CMD_END = 279
        EC_DVD_DISC_EJECTED = 280
        EC_DVD_DISC_INSERTED = 281
        EC_DVD_CURRENT_HMSF_TIME = 282
        EC_DVD_KARAOKE_MODE = 283
    End Enum

    ''' <summary>
    ''' DirectShow and COM result codes; PlayStateCheck uses E_ABORT to tell a timed-out wait from a
    ''' real failure.
    ''' </summary>
    <System.Runtime.InteropServices.ComVisible(False)> _
    Public Enum DirectShowHRESULT
        VFW_E_INVALIDMEDIATYPE = -2147220992
        VFW_E_INVALIDSUBTYPE = -2147220991
        VFW_E_NEED_OWNER = -2147220990
        VFW_E_ENUM_OUT_OF_SYNC = -2147220989
        VFW_E_ALREADY_CONNECTED = -2147220988
        VFW_E_FILTER_ACTIVE = -2147220987
        VFW_E_NO_TYPES = -2147220986
        VFW_E_NO_ACCEPTABLE_TYPES = -2147220985
        VFW_E_INVALID_DIRECTION = -2147220984
        VFW_E_NOT_CONNECTED = -2147220983
        VFW_E_NO_ALLOCATOR = -2147220982
        VFW_E_RUNTIME_ERROR = -2147220981
        VFW_E_BUFFER_NOTSET = -2147220980
        VFW_E_BUFFER_OVERFLOW = -2147220979
        VFW_E_BADALIGN = -2147220978
        VFW_E_ALREADY_COMMITTED = -2147220977
        VFW_E_BUFFERS_OUTSTANDING = -2147220976
        VFW_E_NOT_COMMITTED = -2147220975
        VFW_E_SIZENOTSET = -2147220974
        VFW_E_NO_CLOCK = -2147220973
        VFW_E_NO_SINK = -2147220972
        VFW_E_NO_INTERFACE = -2147220971
        VFW_E_NOT_FOUND = -2147220970
        VFW_E_CANNOT_CONNECT = -2147220969
        VFW_E_CANNOT_RENDER = -2147220968
        VFW_E_CHANGING_FORMAT = -2147220967
        VFW_E_NO_COLOR_KEY_SET = -2147220966
        VFW_E_NOT_OVERLAY_CONNECTION = -2147220965
        VFW_E_NOT_SAMPLE_CONNECTION = -2147220964
        VFW_E_PALETTE_SET = -2147220963
        VFW_E_COLOR_KEY_SET = -2147220962
        VFW_E_NO_COLOR_KEY_FOUND = -2147220961
        VFW_E_NO_PALETTE_AVAILABLE = -2147220960
        VFW_E_NO_DISPLAY_PALETTE = -2147220959
        VFW_E_TOO_MANY_COLORS = -2147220958
        VFW_E_STATE_CHANGED = -2147220957
        VFW_E_NOT_STOPPED = -2147220956
        VFW_E_NOT_PAUSED = -2147220955
        VFW_E_NOT_RUNNING = -2147220954
        VFW_E_WRONG_STATE = -2147220953
        VFW_E_START_TIME_AFTER_END = -2147220952
        VFW_E_INVALID_RECT = -2147220951
        VFW_E_TYPE_NOT_ACCEPTED = -2147220950
        VFW_E_SAMPLE_REJECTED = -2147220949
        VFW_E_SAMPLE_REJECTED_EOS = -2147220948
        VFW_E_DUPLICATE_NAME = -2147220947
        VFW_S_DUPLICATE_NAME = 262701
        VFW_E_TIMEOUT = -2147220946
        VFW_E_INVALID_FILE_FORMAT = -2147220945
        VFW_E_ENUM_OUT_OF_RANGE = -2147220944
        VFW_E_CIRCULAR_GRAPH = -2147220943
        VFW_E_NOT_ALLOWED_TO_SAVE = -2147220942
        VFW_E_TIME_ALREADY_PASSED = -2147220941
        VFW_E_ALREADY_CANCELLED = -2147220940
        VFW_E_CORRUPT_GRAPH_FILE = -2147220939
        VFW_E_ADVISE_ALREADY_SET = -2147220938
        VFW_S_STATE_INTERMEDIATE = 262711
        VFW_E_NO_MODEX_AVAILABLE = -2147220936
        VFW_E_NO_ADVISE_SET = -2147220935
        VFW_E_NO_FULLSCREEN = -2147220934
        VFW_E_IN_FULLSCREEN_MODE = -2147220933
        VFW_E_UNKNOWN_FILE_TYPE = -2147220928
        VFW_E_CANNOT_LOAD_SOURCE_FILTER = -2147220927
        VFW_S_PARTIAL_RENDER = 262722
        VFW_E_FILE_TOO_SHORT = -2147220925
        VFW_E_INVALID_FILE_VERSION = -2147220924
        VFW_S_SOME_DATA_IGNORED = 262725
        VFW_S_CONNECTIONS_DEFERRED = 262726
        VFW_E_INVALID_CLSID = -2147220921
        VFW_E_INVALID_MEDIA_TYPE = -2147220920
        VFW_E_SAMPLE_TIME_NOT_SET = -2147220919
        VFW_S_RESOURCE_NOT_NEEDED = 262736
        VFW_E_MEDIA_TIME_NOT_SET = -2147220911
        VFW_E_NO_TIME_FORMAT_SET = -2147220910
        VFW_E_MONO_AUDIO_HW = -2147220909
        VFW_S_MEDIA_TYPE_IGNORED = 262740
        VFW_E_NO_DECOMPRESSOR = -2147220907
        VFW_E_NO_AUDIO_HARDWARE = -2147220906
        VFW_S_VIDEO_NOT_RENDERED = 262743
        VFW_S_AUDIO_NOT_RENDERED = 262744
        VFW_E_RPZA = -2147220903
        VFW_S_RPZA = 262746
        VFW_E_PROCESSOR_NOT_SUITABLE = -2147220901
        VFW_E_UNSUPPORTED_AUDIO = -2147220900
        VFW_E_UNSUPPORTED_VIDEO = -2147220899
        VFW_E_MPEG_NOT_CONSTRAINED = -2147220898
        VFW_E_NOT_IN_GRAPH = -2147220897
        VFW_S_ESTIMATED = 262752
        VFW_E_NO_TIME_FORMAT = -2147220895
        VFW_E_READ_ONLY = -2147220894
        VFW_S_RESERVED = 262755
        VFW_E_BUFFER_UNDERFLOW = -2147220892
        VFW_E_UNSUPPORTED_STREAM = -2147220891
        VFW_E_NO_TRANSPORT = -2147220890
        VFW_S_STREAM_OFF = 262759
        VFW_S_CANT_CUE = 262760
        VFW_E_BAD_VIDEOCD = -2147220887
        VFW_S_NO_STOP_TIME = -2147220880
        VFW_E_OUT_OF_VIDEO_MEMORY = -2147220879
        VFW_E_VP_NEGOTIATION_FAILED = -2147220878
        VFW_E_DDRAW_CAPS_NOT_SUITABLE = -2147220877
        VFW_E_NO_VP_HARDWARE = -2147220876
        VFW_E_NO_CAPTURE_HARDWARE = -2147220875
        VFW_E_DVD_OPERATION_INHIBITED = -2147220874
        VFW_E_DVD_INVALIDDOMAIN = -2147220873
        VFW_E_DVD_NO_BUTTON = -2147220872
        VFW_E_DVD_GRAPHNOTREADY = -2147220871
        VFW_E_DVD_RENDERFAIL = -2147220870
        VFW_E_DVD_DECNOTENOUGH = -2147220869
        VFW_E_DDRAW_VERSION_NOT_SUITABLE = -2147220868
        VFW_E_COPYPROT_FAILED = -2147220867
        VFW_S_NOPREVIEWPIN = 262782
        VFW_E_TIME_EXPIRED = -2147220865
        VFW_S_DVD_NON_ONE_SEQUENTIAL = 262784
        VFW_E_DVD_WRONG_SPEED = -2147220863
        VFW_E_DVD_MENU_DOES_NOT_EXIST = -2147220862
        VFW_E_DVD_CMD_CANCELLED = -2147220861
        VFW_E_DVD_STATE_WRONG_VERSION = -2147220860
        VFW_E_DVD_STATE_CORRUPT = -2147220859
        VFW_E_DVD_STATE_WRONG_DISC = -2147220858
        VFW_E_DVD_INCOMPATIBLE_REGION = -2147220857
        VFW_E_DVD_NO_ATTRIBUTES = -2147220856
        VFW_E_DVD_NO_GOUP_PGC = -2147220855
        VFW_E_DVD_LOW_PARENTAL_LEVEL = -2147220854
        VFW_E_DVD_NOT_IN_KARAOKE_MODE = -2147220853
        VFW_S_DVD_CHANNEL_CONTENTS_NOT_AVAILABLE = 262796
        VFW_S_DVD_NOT_ACCURATE = 262797
        VFW_E_FRAME_STEP_UNSUPPORTED = -2147220850
        VFW_E_DVD_STREAM_DISABLED = -2147220849
        VFW_E_DVD_TITLE_UNKNOWN = -2147220848
        VFW_E_DVD_INVALID_DISC = -2147220847
        VFW_E_DVD_NO_RESUME_INFORMATION = -2147220846
        VFW_E_PIN_ALREADY_BLOCKED_ON_THIS_THREAD = -2147220845
        VFW_E_PIN_ALREADY_BLOCKED = -2147220844
        VFW_E_CERTIFICATION_FAILURE = -2147220843
        VFW_E_VMR_NOT_IN_MIXER_MODE = -2147220842
        VFW_E_VMR_NO_AP_SUPPLIED = -2147220841
        VFW_E_VMR_NO_DEINTERLACE_HW = -2147220840
        VFW_E_VMR_NO_PROCAMP_HW = -2147220839
        VFW_E_DVD_VMR9_INCOMPATIBLEDEC = -2147220838
        VFW_E_BAD_KEY = -2147220494
        E_PROP_SET_UNSUPPORTED = -2147023726
        E_PROP_ID_UNSUPPORTED = -2147023728
        S_OK = &H0
        S_FALSE = &H1
        E_NOTIMPL = -2147467263
        E_OUTOFMEMORY = -2147024882
        E_INVALIDARG = -2147024809
        E_NOINTERFACE = -2147467262
        E_POINTER = -2147467261
        E_HANDLE = -2147024890
        E_ABORT = -2147467260
        E_FAIL = -2147467259
        E_ACCESSDENIED = -2147024891
    End Enum

    ''' <summary>
    ''' Graph states as GetState reports them. Busy and BusyToStop hold the same value.
    ''' </summary>
    <System.Runtime.InteropServices.ComVisible(False)> _
    Public Enum FILTER_STATE
        Stopped = 0
        Paused = 1
        Running = 2
        Busy = &H10000000
        BusyToStop = &H10000000
        BusyToPause = &H10000001
        BusyToRunning = &H10000002
        Unknown = -1
    End Enum

    ''' <summary>
    ''' Carries the graph into the watcher thread, since a parameterized thread start takes a single
    ''' Object argument.
    ''' </summary>
    Private Class PlayLoopData
        Public Graph As FilgraphManager
    End Class
    ''' <summary>
    ''' Starts a watcher on the given graph. The thread keeps that graph reference even after Grp is
    ''' replaced.
    ''' </summary>
    Public Function PlayStateCheckStart(ByVal Grp As FilgraphManager) As Thread
        Dim PlayHandle As New Thread(AddressOf PlayStateCheck)
        Dim PLData As New PlayLoopData
        PLData.Graph = Grp
        PlayHandle.Start(PLData)
        Return PlayHandle
    End Function

    ''' <summary>
    ''' Thread.Abort raises ThreadAbortException inside the watcher. PlayStateCheck's outer Catch
    ''' receives it, and the runtime rethrows it at the end of the Catch, so the thread ends.
    ''' </summary>
    Public Sub PlayStateCheckStop(ByVal PlayLoopThread As Thread)
        If PlayLoopThread IsNot Nothing Then
            PlayLoopThread.Abort()
        End If
    End Sub

    ''' <summary>
    ''' Matches MoveNext's signature so that Control.Invoke can run it.
    ''' </summary>
    Public Delegate Sub MoveNextDelegate()
    ''' <summary>
    ''' Loops in 2 s waits while the watched graph plays. On completion it moves to the next log; on
    ''' any other event, a stop, or an error, the thread simply ends.
    ''' </summary>
    Private Sub PlayStateCheck(ByVal PLData As Object)
        Try
            Dim wkPLData As PlayLoopData = TryCast(PLData, PlayLoopData)
            If wkPLData IsNot Nothing Then
                Dim wkGraph As FilgraphManager = wkPLData.Graph
                Dim wkEvent As IMediaEvent = TryCast(wkPLData.Graph, IMediaEvent)

                Dim wkLongParam1 As Integer
                Do While wkGraph IsNot Nothing AndAlso wkEvent IsNot Nothing

                    Try
                        ' On timeout, WaitForCompletion fails with E_ABORT, which interop raises
                        ' as a COMException, and the event code comes back as 0. Any other COM
                        ' failure leaves the loop through the outer Catch.
                        wkEvent.WaitForCompletion(2000, wkLongParam1)
                    Catch ex As System.Runtime.InteropServices.COMException
                        If ex.ErrorCode <> DirectShowHRESULT.E_ABORT Then
                            Throw New Exception("ループ再生に失敗しました。")
                        End If
                    End Try

                    Select Case wkLongParam1
                        ' A timeout: keep waiting only while playing. PlayState reads the shared
                        ' Grp field, so once Grp is cleared it reports Unloaded and the loop ends.
                        Case 0
                            If PlayState = emPlayState.Playing Then
                            Else
                                Exit Do
                            End If
                        Case DirectShowEventCode.EC_COMPLETE
                            ' Invoke runs MoveNext on the panel's UI thread, because it rebuilds
                            ' the video window and touches the timer. Invoke blocks this thread
                            ' until MoveNext returns.
                            objPanel.Invoke(New MoveNextDelegate(AddressOf MoveNext))
                            Exit Do
                        Case Else
                            Exit Do
                    End Select
                Loop
            End If
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Disposal of the panel, normally together with its parent, stops the graph and aborts the
    ''' watcher so nothing keeps playing.
    ''' </summary>
    Private Sub objPanel_Disposed(ByVal sender As Object, ByVal e As EventArgs)
        If Grp IsNot Nothing Then
            Grp.Stop()
            PlayStateCheckStop(PlayStateCheckHandle)
            Grp = Nothing
        End If
    End Sub

End Class
