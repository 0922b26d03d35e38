' Chooses a player implementation by recorder type and declares the operations each implementation
' provides. Init must run first: it builds one ASF player and one MOV player on the same parent
' control. Load later hands out one of these shared instances, enabling it and disabling the
' other, then validates and stores the drives on it.
Imports ValneLin.LogLoader.DriveLog

Public MustInherit Class MoviePlayManager
    Protected Property _Parent As Control
    Private Shared Property _ASFMoviePlayManager As ASFMoviePlayManager
    Private Shared Property _MOVMoviePlayManager As MOVMoviePlayManager
    Public Shared Sub Init(ByVal objParent As Control)
        _ASFMoviePlayManager = New ASFMoviePlayManager(objParent)
        _MOVMoviePlayManager = New MOVMoviePlayManager(objParent)
    End Sub
    Public Shared Function Load(ByVal wkDrives() As LogLoader.Drive) As MoviePlayManager
        Dim wkMPM As MoviePlayManager = Nothing

        ' Only the first log of the first drive decides which player is used, so an empty drive
        ' array, or a first drive with no logs, raises an index error. LoadDrive then checks the
        ' remaining logs.
        If wkDrives(0).DriveLogs(0).DriveRecorderType = emDriveRecorderType.IR1000 Then
            wkMPM = _ASFMoviePlayManager
            _MOVMoviePlayManager.Enabled = False
            _ASFMoviePlayManager.Enabled = True
        Else
            wkMPM = _MOVMoviePlayManager
            _MOVMoviePlayManager.Enabled = True
            _ASFMoviePlayManager.Enabled = False
        End If

        wkMPM.LoadDrive(wkDrives)
        ' _Drives is set only after LoadDrive returns. A rejected list therefore leaves the
        ' previous list in place, though the enabled player has already been switched.
        wkMPM._Drives = wkDrives

        Return wkMPM
    End Function

    Protected Property _Drives As LogLoader.Drive()
    Public MustOverride Sub LoadDrive(ByVal wkDrives() As LogLoader.Drive)

    Protected Property _Enabled As Boolean
    Public MustOverride Property Enabled() As Boolean

    Public Sub New(ByVal objParent As Control)
        _Parent = objParent
    End Sub

    Public MustOverride Sub Play(Optional ByVal wkDriveLog As LogLoader.DriveLog = Nothing, Optional ByVal StartPosition As Date = Nothing)
    Public MustOverride Sub Pause()
    Public MustOverride Sub MoveNext()
    Public MustOverride Sub MovePrevious()
    Public MustOverride Sub PlayFast()
    Public MustOverride Sub PlayRewind()
    Public MustOverride Function GetCurrentDriveLog() As LogLoader.DriveLog
    Public MustOverride Function GetCurrentPosition() As Integer
    Public MustOverride Sub SetCurrentPosition(ByVal value As Integer)
    Public MustOverride Function GetCurrentDuration() As Double
    Public MustOverride Function GetPlayRate() As Double
    Public MustOverride ReadOnly Property PlayState() As emPlayState


End Class
