'*******************************************************************************
'   スタブ: QuartzTypeLib (DirectShow の FilgraphManager) の代わり
'   DirectShow はこの環境にないため、ASFMoviePlayManager が呼ぶメンバーだけを持つ。
'   絵は描かず、再生位置だけが時計で進む。
'*******************************************************************************
Namespace Global.QuartzTypeLib

    Public Interface FilgraphManager
        Sub RenderFile(ByVal strFilename As String)
        Sub Run()
        Sub Pause()
        Sub [Stop]()
        Sub GetState(ByVal msTimeout As Integer, ByRef pfs As Integer)
    End Interface

    Public Interface IVideoWindow
        Property Visible As Integer
        Property WindowStyle As Integer
        Property Owner As Integer
        Sub SetWindowPosition(ByVal Left As Integer, ByVal Top As Integer, ByVal Width As Integer, ByVal Height As Integer)
    End Interface

    Public Interface IBasicVideo
        Sub GetVideoSize(ByRef pWidth As Integer, ByRef pHeight As Integer)
        Sub GetDestinationPosition(ByRef pLeft As Integer, ByRef pTop As Integer, ByRef pWidth As Integer, ByRef pHeight As Integer)
        Sub SetDestinationPosition(ByVal Left As Integer, ByVal Top As Integer, ByVal Width As Integer, ByVal Height As Integer)
    End Interface

    Public Interface IBasicAudio
        Property Volume As Integer
    End Interface

    Public Interface IMediaPosition
        Property CurrentPosition As Double
        ReadOnly Property Duration As Double
    End Interface

    Public Interface IMediaEvent
        Sub WaitForCompletion(ByVal msTimeout As Integer, ByRef pEvCode As Integer)
    End Interface

    ''' <summary>
    ''' フィルタグラフ。状態は 0 停止, 1 一時停止, 2 再生中。
    ''' </summary>
    Public Class FilgraphManagerClass
        Implements FilgraphManager, IVideoWindow, IBasicVideo, IBasicAudio, IMediaPosition, IMediaEvent

        Private Const E_ABORT As Integer = -2147467260
        Private Const EC_COMPLETE As Integer = 1

        Private _Clock As ValneLin.MediaClock
        Private _State As Integer
        Private _DestinationPosition As Rectangle

        Public Sub RenderFile(ByVal strFilename As String) Implements FilgraphManager.RenderFile
            _Clock = New ValneLin.MediaClock(strFilename)
            If _Clock.Duration <= 0 Then
                Throw New Runtime.InteropServices.COMException("The file format is invalid.", -2147220945)
            End If
        End Sub

        Public Sub Run() Implements FilgraphManager.Run
            _Clock.Start()
            _State = 2
        End Sub

        Public Sub Pause() Implements FilgraphManager.Pause
            _Clock.Pause()
            _State = 1
        End Sub

        Public Sub [Stop]() Implements FilgraphManager.Stop
            _Clock.Pause()
            _State = 0
        End Sub

        Public Sub GetState(ByVal msTimeout As Integer, ByRef pfs As Integer) Implements FilgraphManager.GetState
            pfs = _State
        End Sub

        Public Property Visible As Integer Implements IVideoWindow.Visible
        Public Property WindowStyle As Integer Implements IVideoWindow.WindowStyle
        Public Property Owner As Integer Implements IVideoWindow.Owner

        ''' <summary>
        ''' The body is empty, so no window is moved, unlike DirectShow's IVideoWindow, which
        ''' repositions the video window.
        ''' </summary>
        Public Sub SetWindowPosition(ByVal Left As Integer, ByVal Top As Integer, ByVal Width As Integer, ByVal Height As Integer) Implements IVideoWindow.SetWindowPosition
        End Sub

        ''' <summary>
        ''' Reports the size of the last destination rectangle, or 0 by 0 before any
        ''' SetDestinationPosition, where DirectShow gives the native size of the source video.
        ''' </summary>
        Public Sub GetVideoSize(ByRef pWidth As Integer, ByRef pHeight As Integer) Implements IBasicVideo.GetVideoSize
            pWidth = _DestinationPosition.Width
            pHeight = _DestinationPosition.Height
        End Sub

        Public Sub GetDestinationPosition(ByRef pLeft As Integer, ByRef pTop As Integer, ByRef pWidth As Integer, ByRef pHeight As Integer) Implements IBasicVideo.GetDestinationPosition
            pLeft = _DestinationPosition.Left
            pTop = _DestinationPosition.Top
            pWidth = _DestinationPosition.Width
            pHeight = _DestinationPosition.Height
        End Sub

        Public Sub SetDestinationPosition(ByVal Left As Integer, ByVal Top As Integer, ByVal Width As Integer, ByVal Height As Integer) Implements IBasicVideo.SetDestinationPosition
            _DestinationPosition = New Rectangle(Left, Top, Width, Height)
        End Sub

        Public Property Volume As Integer Implements IBasicAudio.Volume

        Public Property CurrentPosition As Double Implements IMediaPosition.CurrentPosition
            Get
                Return _Clock.Position
            End Get
            Set(ByVal value As Double)
                _Clock.Position = value
            End Set
        End Property

        Public ReadOnly Property Duration As Double Implements IMediaPosition.Duration
            Get
                Return _Clock.Duration
            End Get
        End Property

        ''' <summary>
        ''' 再生が最後まで進めば EC_COMPLETE (1)。待ち時間が尽きれば 0 を入れて E_ABORT を投げる。
        ''' </summary>
        Public Sub WaitForCompletion(ByVal msTimeout As Integer, ByRef pEvCode As Integer) Implements IMediaEvent.WaitForCompletion
            ' A timeout of -1 is checked once and then throws, whereas DirectShow treats INFINITE
            ' (-1) as waiting forever; completion is also seen only while running, polled every 50
            ' ms.
            Dim wkWatch As Stopwatch = Stopwatch.StartNew()
            Do
                If _State = 2 AndAlso _Clock.AtEnd Then
                    pEvCode = EC_COMPLETE
                    Return
                End If
                Threading.Thread.Sleep(50)
            Loop While wkWatch.ElapsedMilliseconds < msTimeout
            pEvCode = 0
            Throw New Runtime.InteropServices.COMException("Timeout", E_ABORT)
        End Sub
    End Class
End Namespace
