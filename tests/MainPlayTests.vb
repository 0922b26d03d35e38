Public Class MainPlayTests
    Implements IDisposable

    Private Folder As New LogFolder

    ' Two IR1000 clips of one trip (one starts right after the other ends), with a speed gap,
    ' a G jump and a speed-over run.
    Private Sub MakeTrip(Optional ByVal strExt As String = ".asf")
        Dim intSpeeds() As Integer = {30, 30, 50, 50, 50, 50, 50, 30}
        Folder.AddLog("20240101", #1/1/2024 10:00:00 AM#, intSpeeds, strExt, True, "0 _ 40")
        Folder.AddLog("20240102", #1/1/2024 10:00:09 AM#, LogFolder.Speeds(6, 20), strExt, True, "0 _ 40")
    End Sub

    Private Function OpenFromHistory() As Main
        Settings.DirectoryHistory1 = Folder.Path
        Dim frm As Main = StartMain()
        Run(Sub() frm.cmbOpenFileName.SelectedIndex = 0)
        Return frm
    End Function

    ' Job 2: a folder picked from the history combo is grouped into one trip, listed, its events
    ' detected, the pulse base estimated, the history kept and the first clip started.
    <Fact>
    Public Sub OpenFolderListsFilesEventsAndStartsFirstClip()
        MakeTrip()
        Settings.DirectoryHistory2 = "C:\old"
        Dim frm As Main = OpenFromHistory()
        Try
            Assert.Empty(Messages)
            Assert.Equal(2, frm.gridFileList.Rows.Count)
            Assert.Equal("20240101.asf", frm.gridFileList.Rows(0).Cells(2).Value)
            Assert.Equal(2, frm.gridSpeedGapEventList.Rows.Count)
            Assert.Equal(1, frm.gridSpeedOverEventList.Rows.Count)
            Assert.Equal(1, CType(GetPrivate(frm, "Drives"), Drive()).Length)
            Assert.Equal(Folder.Path, Settings.DirectoryHistory1)
            Assert.Equal("C:\old", Settings.DirectoryHistory2)
            Assert.Equal(emPlayState.Playing, CType(GetPrivate(frm, "objMoviePlayManager"), MoviePlayManager).PlayState)
        Finally
            frm.Close()
        End Try
    End Sub

    ' Job 3: each tick shows the record at the play position: time, speed, G values, lamps,
    ' speed-over colour, graphs, play time and the selected file row.
    <Fact>
    Public Sub PlayingShowsTheCurrentRecord()
        MakeTrip()
        Dim frm As Main = OpenFromHistory()
        Try
            Pump(2600)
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
        Finally
            frm.Close()
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Settings.Reset()
    End Sub
End Class
