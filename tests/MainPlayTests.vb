Public Class MainPlayTests
    Inherits MainTestBase

    ' A folder picked from the history combo is grouped into one trip, listed, its events
    ' detected, the pulse base estimated, the history kept and the first clip started.
    <Fact>
    Public Sub OpenFolderListsFilesEventsAndStartsFirstClip()
        Settings.DirectoryHistory2 = "C:\old"
        frm = OpenTrip(Folder)
        Assert.Empty(Messages)
        Assert.Equal(2, frm.gridFileList.Rows.Count)
        Assert.Equal("20240101.asf", frm.gridFileList.Rows(0).Cells(2).Value)
        Assert.Equal(2, frm.gridSpeedGapEventList.Rows.Count)
        Assert.Equal(1, frm.gridSpeedOverEventList.Rows.Count)
        Assert.Equal(1, CType(GetPrivate(frm, "Drives"), Drive()).Length)
        Assert.Equal(Folder.Path, Settings.DirectoryHistory1)
        Assert.Equal("C:\old", Settings.DirectoryHistory2)
        Assert.True(CInt(frm.lblSpeedPulsBase.Text) > 0)
        Assert.Equal(emPlayState.Playing, Player(frm).PlayState)
    End Sub

    ' A folder with no log and movie pair is refused with a message.
    <Fact>
    Public Sub FolderWithoutPairIsRefused()
        File.WriteAllText(Path.Combine(Folder.Path, "20240101.txt"), LogFolder.Line(#1/1/2024#, 30))
        frm = StartMain()
        frm.FolderBrowserDialog.SelectedPath = Folder.Path
        Run(Sub() frm.OpenFolder.PerformClick(), Sub(dlg) dlg.DialogResult = DialogResult.OK)
        Assert.Contains(Messages, Function(m) m.Contains("正しいログフォルダを選択してください"))
        Assert.Equal(0, frm.cmbOpenFileName.Items.Count)
    End Sub

    ' Each tick shows the record at the play position: time, speed, G values, lamps,
    ' speed-over colour, graphs, play time and the selected file row.
    <Fact>
    Public Sub PlayingShowsTheCurrentRecord()
        frm = OpenTrip(Folder)
        ' The position is put inside second 2 as the track bar does, and one tick shows it at once:
        ' how far the clip got while the folder loaded depends on the machine.
        Player(frm).SetCurrentPosition(2)
        CallPrivate(frm, "PlayTimer_Tick", frm.PlayTimer, EventArgs.Empty)
        Assert.Equal("2024-01-01 10:00:02", frm.lblDateTime.Text)
        Assert.Equal("50", frm.lblSpeed.Text)
        Assert.Equal(Drawing.Color.Red, frm.lblSpeed.ForeColor)
        Assert.Equal("0.99", frm.lblGSensorX.Text)
        Assert.Equal("00:02", frm.lblPlayTime.Text)
        Assert.Equal(1, frm.lblGps.ImageIndex)
        Assert.Equal(1, frm.lblEvent.ImageIndex)
        Assert.True(frm.gridFileList.Rows(0).Selected)
        Dim speedLines = frm.ShapeContainer1.Shapes
        Assert.Equal(frm.pnlSpeedGrid.Height - 50 - 1, speedLines(15).Y1)
        Assert.Equal(-1, speedLines(0).Y1)
    End Sub
End Class
