Public Class MainControlTests
    Inherits MainTestBase

    ' Play/pause, fast forward, rewind, next and previous clip and the track bar, for both
    ' players. A quick resume replaces the IR1000 clip watcher; holding the track bar keeps
    ' playback paused until release.
    <Theory>
    <InlineData(".asf")>
    <InlineData(".mov")>
    Public Sub PlayControlsDriveThePlayer(ByVal strExt As String)
        frm = OpenTrip(Folder, strExt)
        Dim objWatcher As Threading.Thread = If(strExt = ".asf", GetPrivate(Player(frm), "PlayStateCheckHandle"), Nothing)
        frm.btnStart.PerformClick()
        Assert.Equal(emPlayState.Paused, Player(frm).PlayState)
        Assert.Equal(0, frm.btnStart.ImageIndex)
        frm.btnStart.PerformClick()
        Assert.Equal(emPlayState.Playing, Player(frm).PlayState)
        If objWatcher IsNot Nothing Then Assert.True(objWatcher.Join(5000))
        frm.btnPlayFast.PerformClick()
        Assert.Equal(5.0, Player(frm).GetPlayRate())
        frm.btnPlayFast.PerformClick()
        Assert.Equal(10.0, Player(frm).GetPlayRate())
        frm.btnPlayPrev.PerformClick()
        Assert.Equal(-5.0, Player(frm).GetPlayRate())
        frm.btnNextPlay.PerformClick()
        Assert.EndsWith("20240102.txt", Player(frm).GetCurrentDriveLog().DriveLogFilePath)
        Assert.Equal(1.0, Player(frm).GetPlayRate())
        frm.btnPrevPlay.PerformClick()
        Assert.EndsWith("20240101.txt", Player(frm).GetCurrentDriveLog().DriveLogFilePath)
        frm.trkBarPlayProgress.Value = 4
        CallPrivate(frm, "trkBarPlayProgress_Scroll", frm.trkBarPlayProgress, EventArgs.Empty)
        Assert.Equal(4, Player(frm).GetCurrentPosition())
        Dim wkMouse As New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)
        CallPrivate(frm, "trkBarPlayProgress_MouseDown", frm.trkBarPlayProgress, wkMouse)
        Assert.False(frm.PlayTimer.Enabled)
        Assert.Equal(emPlayState.Paused, Player(frm).PlayState)
        CallPrivate(frm, "trkBarPlayProgress_MouseUp", frm.trkBarPlayProgress, wkMouse)
        Assert.True(frm.PlayTimer.Enabled)
        Assert.Equal(emPlayState.Playing, Player(frm).PlayState)
    End Sub

    ' A file row plays its clip; an event row plays from the event time (.mov: less
    ' AlertBackwardSecond).
    <Theory>
    <InlineData(".asf", 7)>
    <InlineData(".mov", 2)>
    Public Sub GridRowsJumpToClipAndEvent(ByVal strExt As String, ByVal intPosition As Integer)
        frm = OpenTrip(Folder, strExt)
        Dim e As New DataGridViewCellMouseEventArgs(0, 1, 0, 0, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        CallPrivate(frm, "gridFileList_CellMouseClick", frm.gridFileList, e)
        Assert.EndsWith("20240102.txt", Player(frm).GetCurrentDriveLog().DriveLogFilePath)
        ' Row 1 of the speed gap grid: the slow-down at 10:00:07.
        CallPrivate(frm, "gridSpeedGapEventList_CellMouseClick", frm.gridSpeedGapEventList, e)
        Assert.EndsWith("20240101.txt", Player(frm).GetCurrentDriveLog().DriveLogFilePath)
        Assert.Equal(intPosition, Player(frm).GetCurrentPosition())
    End Sub

    ' A folder mixing IR1000 and IR2000 logs is refused with its message.
    <Fact>
    Public Sub MixedRecorderTypesAreRefused()
        Folder.AddLog("20240101", #1/1/2024 10:00:00 AM#, LogFolder.Speeds(3, 30), ".asf")
        Folder.AddLog("20240102", #1/1/2024 11:00:00 AM#, LogFolder.Speeds(3, 30), ".mov")
        Settings.DirectoryHistory1 = Folder.Path
        frm = StartMain()
        Run(Sub() frm.cmbOpenFileName.SelectedIndex = 0)
        Assert.Contains(Messages, Function(m) m.Contains("機種の異なるドライブログ"))
        Assert.Equal(0, frm.gridFileList.Rows.Count)
    End Sub
End Class
