'*******************************************************************************
'   スタブ: AxWMPLib.AxWindowsMediaPlayer と WMPLib (Windows Media Player) の代わり
'   Windows Media Player はこの環境にないため、MOVMoviePlayManager が呼ぶメンバーだけを
'   持つ。絵は描かず、再生位置が時計で進み、終わるとプレイリストの次の項目へ進む。
'*******************************************************************************
Namespace Global.WMPLib

    Public Enum WMPPlayState
        wmppsUndefined = 0
        wmppsStopped = 1
        wmppsPaused = 2
        wmppsPlaying = 3
        wmppsScanForward = 4
        wmppsScanReverse = 5
        wmppsBuffering = 6
        wmppsWaiting = 7
        wmppsMediaEnded = 8
        wmppsTransitioning = 9
        wmppsReady = 10
        wmppsReconnecting = 11
    End Enum

    Public Class WMPMedia
        Public ReadOnly sourceURL As String
        Friend ReadOnly Clock As ValneLin.MediaClock

        Friend Sub New(ByVal strUrl As String)
            sourceURL = strUrl
            Clock = New ValneLin.MediaClock(strUrl)
        End Sub

        Public ReadOnly Property duration As Double
            Get
                Return Clock.Duration
            End Get
        End Property
    End Class

    Public Class WMPPlaylist
        Friend ReadOnly Items As New List(Of WMPMedia)

        Public Sub clear()
            Items.Clear()
        End Sub

        Public Sub appendItem(ByVal objItem As WMPMedia)
            Items.Add(objItem)
        End Sub

        Public ReadOnly Property count As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Public ReadOnly Property Item(ByVal lIndex As Integer) As WMPMedia
            Get
                Return Items(lIndex)
            End Get
        End Property
    End Class

    Public Class WMPSettings
        Friend ReadOnly Player As AxWMPLib.AxWindowsMediaPlayer
        Private _Modes As New Dictionary(Of String, Boolean)

        Friend Sub New(ByVal objPlayer As AxWMPLib.AxWindowsMediaPlayer)
            Player = objPlayer
        End Sub

        ''' <summary>
        ''' Modes are only stored, and only "loop" has any effect (in MoveTo), so "shuffle",
        ''' "autoRewind" and the other modes the real player honours change nothing here.
        ''' </summary>
        Public Sub setMode(ByVal bstrMode As String, ByVal varfMode As Boolean)
            _Modes(bstrMode) = varfMode
        End Sub

        Friend Function getMode(ByVal bstrMode As String) As Boolean
            Return _Modes.ContainsKey(bstrMode) AndAlso _Modes(bstrMode)
        End Function

        Public Property rate As Double
            Get
                Return Player.Rate
            End Get
            Set(ByVal value As Double)
                Player.Rate = value
            End Set
        End Property
    End Class

    Public Class WMPControls
        Private ReadOnly Player As AxWMPLib.AxWindowsMediaPlayer

        Friend Sub New(ByVal objPlayer As AxWMPLib.AxWindowsMediaPlayer)
            Player = objPlayer
        End Sub

        Public Sub play()
            Player.Start()
        End Sub

        Public Sub pause()
            Player.PauseAt(WMPPlayState.wmppsPaused)
        End Sub

        Public Sub [stop]()
            Player.PauseAt(WMPPlayState.wmppsStopped)
            If Player.CurrentMedia IsNot Nothing Then Player.CurrentMedia.Clock.Position = 0
        End Sub

        Public Sub [next]()
            Player.MoveTo(1)
        End Sub

        Public Sub previous()
            Player.MoveTo(-1)
        End Sub

        Public Property currentItem As WMPMedia
            Get
                Return Player.CurrentMedia
            End Get
            Set(ByVal value As WMPMedia)
                Player.MoveTo(Player.currentPlaylist.Items.IndexOf(value) - Player.CurrentIndex)
            End Set
        End Property

        Public Property currentPosition As Double
            Get
                Player.Advance()
                If Player.CurrentMedia Is Nothing Then Return 0
                Return Player.CurrentMedia.Clock.Position
            End Get
            Set(ByVal value As Double)
                If Player.CurrentMedia IsNot Nothing Then Player.CurrentMedia.Clock.Position = value
            End Set
        End Property
    End Class
End Namespace

Namespace Global.AxWMPLib

    Public Class AxWindowsMediaPlayer
        Inherits Control

        Public ReadOnly currentPlaylist As New WMPLib.WMPPlaylist
        Public ReadOnly settings As WMPLib.WMPSettings
        Public ReadOnly Ctlcontrols As WMPLib.WMPControls
        Public Property uiMode As String

        Private _Rate As Double = 1
        Friend CurrentIndex As Integer
        Private _State As WMPLib.WMPPlayState = WMPLib.WMPPlayState.wmppsStopped

        Public Sub New()
            settings = New WMPLib.WMPSettings(Me)
            Ctlcontrols = New WMPLib.WMPControls(Me)
            ' Nothing but this black background is ever drawn, and uiMode is only stored; the real
            ' control shows the video and, unless uiMode is "none", its own buttons.
            BackColor = Color.Black
        End Sub

        Public Function newMedia(ByVal bstrURL As String) As WMPLib.WMPMedia
            Return New WMPLib.WMPMedia(bstrURL)
        End Function

        Public ReadOnly Property playState As WMPLib.WMPPlayState
            Get
                ' There is no timer in this stub: an ended item moves on only when playState or
                ' currentPosition is read, and no PlayStateChange event is raised, unlike the real
                ' control.
                Advance()
                Return _State
            End Get
        End Property

        Friend Property Rate As Double
            Get
                Return _Rate
            End Get
            Set(ByVal value As Double)
                _Rate = value
                If CurrentMedia IsNot Nothing Then CurrentMedia.Clock.Rate = value
            End Set
        End Property

        Friend ReadOnly Property CurrentMedia As WMPLib.WMPMedia
            Get
                If CurrentIndex < 0 OrElse CurrentIndex >= currentPlaylist.count Then Return Nothing
                Return currentPlaylist.Item(CurrentIndex)
            End Get
        End Property

        Friend Sub Start()
            If CurrentMedia Is Nothing Then Return
            CurrentMedia.Clock.Rate = _Rate
            CurrentMedia.Clock.Start()
            _State = WMPLib.WMPPlayState.wmppsPlaying
        End Sub

        Friend Sub PauseAt(ByVal enmState As WMPLib.WMPPlayState)
            If CurrentMedia IsNot Nothing Then CurrentMedia.Clock.Pause()
            _State = enmState
        End Sub

        ''' <summary>
        ''' 項目を移る。ループ設定なら両端でつながり、再生中なら次の項目を先頭から続けて再生する。
        ''' </summary>
        Friend Sub MoveTo(ByVal wkStep As Integer)
            If currentPlaylist.count = 0 Then Return
            Dim IsPlaying As Boolean = (_State = WMPLib.WMPPlayState.wmppsPlaying)
            PauseAt(_State)
            Dim wkIndex As Integer = CurrentIndex + wkStep
            If settings.getMode("loop") Then
                wkIndex = (wkIndex Mod currentPlaylist.count + currentPlaylist.count) Mod currentPlaylist.count
            End If
            If wkIndex < 0 OrElse wkIndex >= currentPlaylist.count Then
                ' Running past the last item without loop sets wmppsStopped directly, whereas the
                ' real player passes through wmppsMediaEnded when the last item finishes.
                PauseAt(WMPLib.WMPPlayState.wmppsStopped)
                Return
            End If
            CurrentIndex = wkIndex
            CurrentMedia.Clock.Position = 0
            If IsPlaying Then Start()
        End Sub

        ''' <summary>
        ''' 再生中の項目が終わっていれば次の項目へ進む。
        ''' </summary>
        Friend Sub Advance()
            If _State = WMPLib.WMPPlayState.wmppsPlaying AndAlso _Rate > 0 AndAlso CurrentMedia IsNot Nothing AndAlso CurrentMedia.Clock.AtEnd Then
                MoveTo(1)
            End If
        End Sub

    End Class
End Namespace
