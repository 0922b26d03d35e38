'*******************************************************************************
'   スタブ用の部品: 二つの動画プレーヤーの代替 (QuartzTypeLib, AxWMPLib) が共有する
'   再生位置の時計。映像は描かず、長さは Debian の ffprobe でファイルから読む。
'*******************************************************************************
Imports System.Globalization

''' <summary>
''' 再生中は時計とともに Rate 倍で進み、0 と Duration の間で止まる再生位置。
''' </summary>
Friend Class MediaClock
    Private _BasePosition As Double
    Private _Watch As New Stopwatch
    Private _Rate As Double = 1

    Public Duration As Double

    Public Sub New(ByVal strFilePath As String)
        Duration = ReadDuration(strFilePath)
    End Sub

    Public Property Position As Double
        Get
            ' Nothing is decoded: the position is elapsed wall-clock time times Rate past the last
            ' set point, so 2 s plus 3 s at rate 2 gives 8, held within 0 and Duration.
            Dim wkPosition As Double = _BasePosition + _Watch.Elapsed.TotalSeconds * _Rate
            Return Math.Max(0, Math.Min(Duration, wkPosition))
        End Get
        Set(ByVal value As Double)
            _BasePosition = value
            If _Watch.IsRunning Then _Watch.Restart() Else _Watch.Reset()
        End Set
    End Property

    Public Property Rate As Double
        Get
            Return _Rate
        End Get
        Set(ByVal value As Double)
            Position = Position
            _Rate = value
        End Set
    End Property

    Public ReadOnly Property AtEnd As Boolean
        Get
            Return Position >= Duration
        End Get
    End Property

    Public Sub Start()
        _Watch.Start()
    End Sub

    Public Sub Pause()
        Position = Position
        _Watch.Reset()
    End Sub

    ''' <summary>
    ''' コンテナヘッダーの長さ(秒)。読めないファイルは 0。
    ''' </summary>
    Private Shared Function ReadDuration(ByVal strFilePath As String) As Double
        Try
            Using wkProcess As New Process()
                wkProcess.StartInfo.FileName = "ffprobe"
                wkProcess.StartInfo.Arguments = "-v error -show_entries format=duration -of default=nw=1:nk=1 """ & strFilePath.Replace("\", "/") & """"
                wkProcess.StartInfo.UseShellExecute = False
                wkProcess.StartInfo.RedirectStandardOutput = True
                wkProcess.Start()
                Dim strOutput As String = wkProcess.StandardOutput.ReadToEnd()
                wkProcess.WaitForExit()
                Return Double.Parse(strOutput.Trim(), CultureInfo.InvariantCulture)
            End Using
        Catch ex As Exception
            Return 0
        End Try
    End Function
End Class
