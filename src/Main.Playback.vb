' Keeps the playback screen in step with the movie. On each PlayTimer tick, the current movie
' position picks the one-second drive log record to show. That record fills the labels, the
' trackbar, the map and four rolling line graphs of 30 segments each, which InitGraphLine must
' build before the first tick. The grid click handlers find the clicked log or event by counting
' through Drives in order, then pass it to StartPlayLog. PlayStart, PlayPause and the trackbar
' drag handlers start and stop PlayTimer together with the play manager, so that the tick's
' resume-on-pause branch does not undo a deliberate pause. The other handlers change the map zoom,
' the speed source and the pulse base, copy a log and its movie into a dated folder, and switch
' camera views.
Imports System.Threading
Imports ValneLin.MoviePlayManager

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds 30 segments for each of four series. Segment i runs from x = i*8 to (i+1)*8, so the
    ''' 30 segments span 240 pixels. Y = -1 on both ends keeps a segment out of view until a tick
    ''' gives it real values. Speed goes to ShapeContainer1. The X (blue), Y (red) and Z (black)
    ''' G-sensor series share ShapeContainer2 and are told apart only by colour.
    ''' </summary>
    Private Sub InitGraphLine()
        For i = 0 To 29
            Dim LineObj As New Microsoft.VisualBasic.PowerPacks.LineShape

            LineObj.BorderColor = Color.Red
            LineObj.X1 = i * 8
            LineObj.X2 = (i + 1) * 8
            LineObj.Y1 = -1
            LineObj.Y2 = -1
            speedGridLines.Add(LineObj)
        Next
        ShapeContainer1.Shapes.AddRange(speedGridLines.ToArray)

        For i = 0 To 29
            Dim LineObj As New Microsoft.VisualBasic.PowerPacks.LineShape

            LineObj.BorderColor = Color.Blue
            LineObj.X1 = i * 8
            LineObj.X2 = (i + 1) * 8
            LineObj.Y1 = -1
            LineObj.Y2 = -1
            GSensorXGridLines.Add(LineObj)
        Next
        ShapeContainer2.Shapes.AddRange(GSensorXGridLines.ToArray)

        For i = 0 To 29
            Dim LineObj As New Microsoft.VisualBasic.PowerPacks.LineShape

            LineObj.BorderColor = Color.Red
            LineObj.X1 = i * 8
            LineObj.X2 = (i + 1) * 8
            LineObj.Y1 = -1
            LineObj.Y2 = -1
            GSensorYGridLines.Add(LineObj)
        Next
        ShapeContainer2.Shapes.AddRange(GSensorYGridLines.ToArray)

        For i = 0 To 29
            Dim LineObj As New Microsoft.VisualBasic.PowerPacks.LineShape

            LineObj.BorderColor = Color.Black
            LineObj.X1 = i * 8
            LineObj.X2 = (i + 1) * 8
            LineObj.Y1 = -1
            LineObj.Y2 = -1
            GSensorZGridLines.Add(LineObj)
        Next
        ShapeContainer2.Shapes.AddRange(GSensorZGridLines.ToArray)
    End Sub

    ''' <summary>
    ''' Only the Playing state updates the display, and only when the play manager reports a drive
    ''' log for the current movie.
    ''' </summary>
    Private Sub PlayTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlayTimer.Tick

        If objMoviePlayManager.PlayState = emPlayState.Playing Then
            '動画再生中

            '現在の再生中の動画が経路情報管理に登録されているか？
            Dim CurrentDriveLog As LogLoader.DriveLog = objMoviePlayManager.GetCurrentDriveLog

            If CurrentDriveLog IsNot Nothing Then
                ' Only Minutes and Seconds are shown, so a position of 3725 seconds reads 02:05
                ' and the hours are dropped.
                Dim PlayTime As New TimeSpan(0, 0, objMoviePlayManager.GetCurrentPosition)
                lblPlayTime.Text = PlayTime.Minutes.ToString("00") & ":" & PlayTime.Seconds.ToString("00")

                '現在の再生秒数

                Dim CurrentSecond As Integer = Math.Ceiling(objMoviePlayManager.GetCurrentPosition() + 0.1) - 1

                ' CurrentSecond is Ceiling(position + 0.1) - 1. Position 0 gives index 0, 4.9
                ' gives 4 and 4.95 gives 5, so the index moves to the next record 0.1 s before the
                ' whole second. If the index is past the last record, nothing on screen is
                ' updated.
                If CurrentSecond < CurrentDriveLog.DriveLogRecords.Length Then

                    Dim TmpDriveLogRecord As LogLoader.DriveLogRecord = CurrentDriveLog.DriveLogRecords(CurrentSecond)

                    lblDateTime.Text = TmpDriveLogRecord.DriveTime.ToString("yyyy-MM-dd HH:mm:ss")

                    ' Assigning a TrackBar Value outside Minimum..Maximum throws, so the position
                    ' is written only when it lies within that range.
                    If trkBarPlayProgress.Minimum <= Math.Floor(objMoviePlayManager.GetCurrentPosition) And _
                        trkBarPlayProgress.Maximum >= Math.Floor(objMoviePlayManager.GetCurrentPosition) Then
                        trkBarPlayProgress.Value = Math.Floor(objMoviePlayManager.GetCurrentPosition)
                    End If

                    lblGSensorX.Text = TmpDriveLogRecord.GSensorX.ToString("0.00")
                    lblGSensorY.Text = TmpDriveLogRecord.GSensorY.ToString("0.00")
                    lblGSensorZ.Text = TmpDriveLogRecord.GSensorZ.ToString("0.00")

                    lblPlayRate.Text = objMoviePlayManager.GetPlayRate.ToString("0.0")

                    ' Truncate drops the fraction, so 42.9 shows as 42, and zero or negative
                    ' speeds show as 0.
                    Dim CurrentSpeed As Integer = Math.Truncate(TmpDriveLogRecord.Speed)

                    If CurrentSpeed > 0 Then
                        lblSpeed.Text = CStr(CurrentSpeed)
                    Else
                        lblSpeed.Text = CStr(0)
                    End If

                    '   DriveのGPS信号と速度パルスが安定しているかでグラフデータのソースを切り替える

                    '以下、再生秒の前後15秒の内容をグラフに反映するために30回ループ
                    For LoopCount = 0 To 29
                        ' Offset runs from -15 to 14, so segment 15 starts at the current record
                        ' and the window ends at record CurrentSecond+15. With CurrentSecond = 3,
                        ' segments 0 to 11 would need negative indexes and stay hidden, and
                        ' segment 12 starts at record 0.
                        Dim Offset As Integer = LoopCount - 15

                        Dim RecFlag As Boolean, GSensorRecFlag As Boolean

                        RecFlag = False
                        GSensorRecFlag = False
                        ' A segment joins a record to the next one, so both must exist, hence the
                        ' +1. Speed is drawn when the parent uses pulse speed, otherwise only
                        ' where both records have GPS status. G-sensor data is drawn whenever both
                        ' records exist.
                        If (CurrentSecond + Offset >= 0) And (CurrentSecond + Offset + 1) < CurrentDriveLog.DriveLogRecords.Length Then
                            '再生している秒数の前後15秒の範囲で、Driveにデータが存在する場合
                            If CurrentDriveLog.Parent IsNot Nothing AndAlso CurrentDriveLog.Parent.IsPulseSpeedUse = True Then
                                RecFlag = True
                            ElseIf CurrentDriveLog.DriveLogRecords(CurrentSecond + Offset).GPSStatus And CurrentDriveLog.DriveLogRecords(CurrentSecond + Offset + 1).GPSStatus Then
                                RecFlag = True
                            End If
                            GSensorRecFlag = True
                        End If

                        If RecFlag = True Then
                            ' One pixel per speed unit, with zero speed on the bottom row: with a
                            ' height of 100, speed 40 gives Y = 59. Speeds above Height - 1 give a
                            ' negative Y, above the panel.
                            speedGridLines(LoopCount).Y1 = pnlSpeedGrid.Height - CurrentDriveLog.DriveLogRecords(CurrentSecond + Offset).Speed - 1
                            speedGridLines(LoopCount).Y2 = pnlSpeedGrid.Height - CurrentDriveLog.DriveLogRecords(CurrentSecond + Offset + 1).Speed - 1
                        Else
                            ' -1 hides the segment, the same value InitGraphLine starts with.
                            speedGridLines(LoopCount).Y1 = -1
                            speedGridLines(LoopCount).Y2 = -1
                        End If
                        If GSensorRecFlag = True Then
                            ' Values from -2 to +2 are scaled over the full height of
                            ' pnlSpeedGrid. With a height of 100, g = 0 gives 51, g = +2 gives 1
                            ' and g = -2 gives 101, one pixel below the bottom.
                            GSensorXGridLines(LoopCount).Y1 = pnlSpeedGrid.Height - CInt((CurrentDriveLog.DriveLogRecords(CurrentSecond + Offset).GSensorX + 2) * (pnlSpeedGrid.Height / 4)) + 1
                            GSensorXGridLines(LoopCount).Y2 = pnlSpeedGrid.Height - CInt((CurrentDriveLog.DriveLogRecords(CurrentSecond + Offset + 1).GSensorX + 2) * (pnlSpeedGrid.Height / 4)) + 1

                            GSensorYGridLines(LoopCount).Y1 = pnlSpeedGrid.Height - CInt((CurrentDriveLog.DriveLogRecords(CurrentSecond + Offset).GSensorY + 2) * (pnlSpeedGrid.Height / 4)) + 1
                            GSensorYGridLines(LoopCount).Y2 = pnlSpeedGrid.Height - CInt((CurrentDriveLog.DriveLogRecords(CurrentSecond + Offset + 1).GSensorY + 2) * (pnlSpeedGrid.Height / 4)) + 1

                            GSensorZGridLines(LoopCount).Y1 = pnlSpeedGrid.Height - CInt((CurrentDriveLog.DriveLogRecords(CurrentSecond + Offset).GSensorZ + 2) * (pnlSpeedGrid.Height / 4)) + 1
                            GSensorZGridLines(LoopCount).Y2 = pnlSpeedGrid.Height - CInt((CurrentDriveLog.DriveLogRecords(CurrentSecond + Offset + 1).GSensorZ + 2) * (pnlSpeedGrid.Height / 4)) + 1
                        Else
                            GSensorXGridLines(LoopCount).Y1 = -1
                            GSensorXGridLines(LoopCount).Y2 = -1
                            GSensorYGridLines(LoopCount).Y1 = -1
                            GSensorYGridLines(LoopCount).Y2 = -1
                            GSensorZGridLines(LoopCount).Y1 = -1
                            GSensorZGridLines(LoopCount).Y2 = -1
                        End If
                    Next

                    ' Not binds more loosely than =, so this reads Not (GPSStatus = 0): any
                    ' non-zero status counts as true.
                    GPSStatus = Not TmpDriveLogRecord.GPSStatus = 0

                    setGLatLng(TmpDriveLogRecord)

                    ' Each indicator's ImageIndex is 1 when its flag is set and 0 otherwise.
                    lblLeftWinkers.ImageIndex = IIf(TmpDriveLogRecord.LeftWinkers, 1, 0)
                    lblRightWinkers.ImageIndex = IIf(TmpDriveLogRecord.RightWinkers, 1, 0)
                    lblBrake.ImageIndex = IIf(TmpDriveLogRecord.Brake, 1, 0)

                    lblPulse.Text = TmpDriveLogRecord.Pulse
                    ' Both event icons are reset on every tick, so an icon stays lit only while
                    ' the loop below finds an event in range.
                    lblEvent.ImageIndex = 0
                    lblGSensor.ImageIndex = 0

                    Dim SpeedOverEventFlag As Boolean = False

                    ' Every event of the parent drive is checked on every tick.
                    For Each objDriveEvent In CurrentDriveLog.Parent.DriveEvents
                        ' A SpeedGap or GSensor event lights its own icon while the time from the
                        ' event to this record lies strictly between tmEventSecond(0) and
                        ' tmEventSecond(1).
                        If objDriveEvent.DriveEventType = LogLoader.DriveEvent.emEventType.SpeedGap Or objDriveEvent.DriveEventType = LogLoader.DriveEvent.emEventType.GSensor Then
                            '所定の時間内に急加速・急減速などのイベントがあれば表示を切り替える
                            If TmpDriveLogRecord.DriveTime - objDriveEvent.DriveLogRecord.DriveTime > tmEventSecond(0) And TmpDriveLogRecord.DriveTime - objDriveEvent.DriveLogRecord.DriveTime < tmEventSecond(1) Then
                                If objDriveEvent.DriveEventType = LogLoader.DriveEvent.emEventType.SpeedGap Then
                                    lblEvent.ImageIndex = 1
                                Else
                                    lblGSensor.ImageIndex = 1
                                End If
                            End If
                        ElseIf objDriveEvent.DriveEventType = LogLoader.DriveEvent.emEventType.SpeedOver Then
                            ' The window is inclusive at both ends: an event at second 100 with an
                            ' OverCount of 5 turns the speed red from second 100 through second
                            ' 105.
                            If TmpDriveLogRecord.DriveTime >= objDriveEvent.DriveLogRecord.DriveTime And TmpDriveLogRecord.DriveTime <= objDriveEvent.DriveLogRecord.DriveTime + New TimeSpan(0, 0, objDriveEvent.OverCount) Then
                                SpeedOverEventFlag = True
                            End If
                        End If
                    Next
                    ' One speed-over event in range is enough to turn the speed red.
                    If SpeedOverEventFlag = True Then
                        lblSpeed.ForeColor = Color.Red
                    Else
                        lblSpeed.ForeColor = Color.DarkOliveGreen
                    End If

                    ' Column 2 of the grid is compared with the file name only, without its
                    ' folder, and the first matching row is selected.
                    Dim CurrentMovieFile As New IO.FileInfo(CurrentDriveLog.DriveMovieFilePath)

                    '再生中の動画に該当する一覧の位置へ選択カーソルを移動する
                    For i = 0 To gridFileList.Rows.Count - 1
                        If gridFileList.Rows(i).Cells(2).Value = CurrentMovieFile.Name Then
                            gridFileList.Rows(i).Selected = True

                            trkBarPlayProgress.Maximum = objMoviePlayManager.GetCurrentDuration
                            ' The duration is re-read on every tick; a 95-second movie gives a
                            ' LargeChange of 9.
                            trkBarPlayProgress.LargeChange = Math.Floor(objMoviePlayManager.GetCurrentDuration / 10)

                            Dim drv As LogLoader.Drive
                            Dim drvLog As LogLoader.DriveLog

                            ' Exit For leaves only the inner loop, so the remaining drives are
                            ' still scanned, and a later log with the same path sets the button
                            ' last.
                            For Each drv In Drives
                                For Each drvLog In drv.DriveLogs
                                    If CurrentMovieFile.FullName = drvLog.DriveMovieFilePath Then
                                        If drvLog.DriveRecorderType = LogLoader.DriveLog.emDriveRecorderType.IR2000 Then
                                            btnMovieChange.Enabled = True
                                        Else
                                            btnMovieChange.Enabled = False
                                        End If
                                        Exit For
                                    End If
                                Next
                            Next
                            Exit For
                        End If
                    Next
                End If
            End If
        ElseIf objMoviePlayManager.PlayState = emPlayState.Paused Then
            ' A tick that finds the player paused resumes it. PlayPause and the trackbar MouseDown
            ' handler stop the timer before pausing to avoid this.
            objMoviePlayManager.Play(Nothing, DateTime.MinValue)
        End If
    End Sub

    ''' <summary>
    ''' Resumes the player only from Paused; this method does not start a player in any other state.
    ''' </summary>
    Private Sub PlayStart()
        If PlayTimer.Enabled = False Then
            PlayTimer.Start()
        End If
        If objMoviePlayManager.PlayState = emPlayState.Paused Then
            objMoviePlayManager.Play(Nothing, DateTime.MinValue)
        End If
        btnStart.ImageIndex = 1
        btnPlayFast.Enabled = True
        btnPlayPrev.Enabled = True
    End Sub

    ''' <summary>
    ''' The timer is stopped before the pause so that a pending tick cannot see Paused and resume
    ''' playback.
    ''' </summary>
    Private Sub PlayPause()
        btnStart.ImageIndex = 0
        PlayTimer.Stop()

        objMoviePlayManager.Pause()

        btnPlayFast.Enabled = False
        btnPlayPrev.Enabled = False
    End Sub

    ''' <summary>
    ''' Row indexes follow all DriveLogs of all Drives in order. With drives holding 3 and 2 logs,
    ''' row 4 is the second log of the second drive. Header clicks (row -1), rows past the total and
    ''' buttons other than the left one do nothing.
    ''' </summary>
    Private Sub gridFileList_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles gridFileList.CellMouseClick
        If e.RowIndex < 0 Then
            Return
        End If

        Dim gIdx As Integer

        Dim DriveLogObj As LogLoader.DriveLog = Nothing

        '選択に見合うrecord数まで尋ねる。
        gIdx = 0
        For Each DriveObj In Drives
            For Each DriveLogItem In DriveObj.DriveLogs
                If gIdx = e.RowIndex Then
                    DriveLogObj = DriveLogItem
                    Exit For
                End If
                gIdx += 1
            Next
            If DriveLogObj IsNot Nothing Then
                Exit For
            End If
        Next

        If DriveLogObj IsNot Nothing AndAlso e.Button = Windows.Forms.MouseButtons.Left Then
            StartPlayLog(DriveLogObj, DateTime.MinValue)
        End If

    End Sub
    ''' <summary>
    ''' One handler serves three grids; sender picks the event type. Rows count only the events of
    ''' that type across all Drives. Playback starts in the log that owns the event's record, at
    ''' that record's time.
    ''' </summary>
    Private Sub gridSpeedGapEventList_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles gridSpeedGapEventList.CellMouseClick, gridGSensorEventList.CellMouseClick, gridSpeedOverEventList.CellMouseClick
        Dim targetEventType As LogLoader.DriveEvent.emEventType

        If e.RowIndex < 0 Then
            Return
        End If

        If sender Is gridSpeedGapEventList Then
            targetEventType = LogLoader.DriveEvent.emEventType.SpeedGap
        ElseIf sender Is gridGSensorEventList Then
            targetEventType = LogLoader.DriveEvent.emEventType.GSensor
        ElseIf sender Is gridSpeedOverEventList Then
            targetEventType = LogLoader.DriveEvent.emEventType.SpeedOver
        End If

        '選択に見合うrecord数まで尋ねる。
        Dim gIdx As Integer = 0
        Dim objDriveEvent As LogLoader.DriveEvent = Nothing

        For Each DriveObj In Drives
            For Each DriveEventItem In DriveObj.DriveEvents
                If DriveEventItem.DriveEventType = targetEventType Then
                    If gIdx = e.RowIndex Then
                        objDriveEvent = DriveEventItem
                        Exit For
                    End If
                    gIdx += 1
                End If
            Next
            If objDriveEvent IsNot Nothing Then
                Exit For
            End If
        Next

        If objDriveEvent IsNot Nothing AndAlso e.Button = Windows.Forms.MouseButtons.Left Then
            StartPlayLog(objDriveEvent.DriveLogRecord.Parent, objDriveEvent.DriveLogRecord.DriveTime)
        End If
    End Sub

    ''' <summary>
    ''' The MouseUp handler is added only when the drag paused playback, so release resumes only
    ''' then. The handler removes itself, so it is never attached twice. The timer stops with the
    ''' pause, as in PlayPause, and starts again on release.
    ''' </summary>
    Private Sub trkBarPlayProgress_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles trkBarPlayProgress.MouseDown
        If objMoviePlayManager IsNot Nothing AndAlso objMoviePlayManager.PlayState = emPlayState.Playing Then
            PlayTimer.Stop()
            objMoviePlayManager.Pause()
            AddHandler trkBarPlayProgress.MouseUp, AddressOf trkBarPlayProgress_MouseUp
        End If
    End Sub

    Private Sub trkBarPlayProgress_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        objMoviePlayManager.Play(Nothing, DateTime.MinValue)
        PlayTimer.Start()
        RemoveHandler trkBarPlayProgress.MouseUp, AddressOf trkBarPlayProgress_MouseUp
    End Sub

    ''' <summary>
    ''' The trackbar value is in seconds, the same unit as the Maximum set from the duration in
    ''' PlayTimer_Tick.
    ''' </summary>
    Private Sub trkBarPlayProgress_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles trkBarPlayProgress.Scroll
        If objMoviePlayManager IsNot Nothing Then
            objMoviePlayManager.SetCurrentPosition(trkBarPlayProgress.Value)
        End If
    End Sub

    ''' <summary>
    ''' Plus adds 1 and minus subtracts 1. A result outside 1..MaxMapSize is ignored and leaves the
    ''' setting unchanged.
    ''' </summary>
    Private Sub btnPlusScale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMinusScale.Click, btnPlusScale.Click
        Dim MapSize As Integer

        MapSize = My.Settings.MapSize + IIf(sender Is btnPlusScale, 1, -1)

        If MapSize <= MaxMapSize And MapSize >= 1 Then
            My.Settings.MapSize = MapSize

            ' As in setGLatLng, the page is told only once it is loaded.
            If wbMaps.Document IsNot Nothing Then
                wbMaps.Document.InvokeScript("setMapSize", New Object() {My.Settings.MapSize})
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only stores the choice in SpeedType.
    ''' </summary>
    Private Sub PulsSpeed_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PulsSpeed.Click
        SpeedType = 1
    End Sub

    Private Sub GPSSpeed_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GPSSpeed.Click
        SpeedType = 2
    End Sub

    ''' <summary>
    ''' Three controls open the same dialog. Nothing happens unless SpeedPulseBase is positive, and
    ''' a result other than OK keeps the old value.
    ''' </summary>
    Private Sub EditPulseCycle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSpeedPulsBase.Click, lblPulsTitle.Click, EditPulseCycle.Click
        If SpeedPulseBase > 0 Then
            EditPulseBaseDialog.SpeedPulsBase = SpeedPulseBase

            If EditPulseBaseDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                SpeedPulseBase = EditPulseBaseDialog.SpeedPulsBase
            End If
        End If
    End Sub

    ''' <summary>
    ''' Finds the log for the current cell's row, counting the same way as
    ''' gridFileList_CellMouseClick, then copies its movie and log files into a folder under
    ''' DefaultDataDirectory.
    ''' </summary>
    Private Sub menuGrid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuGrid.Click
        If gridFileList.CurrentCell Is Nothing Then
            Exit Sub
        End If

        Dim gIdx As Integer

        Dim DriveLogObj As LogLoader.DriveLog = Nothing

        '選択に見合うrecord数まで尋ねる。
        gIdx = 0
        For Each DriveObj In Drives
            For Each DriveLogItem In DriveObj.DriveLogs
                If gIdx = gridFileList.CurrentCell.RowIndex Then
                    DriveLogObj = DriveLogItem
                    Exit For
                End If
                gIdx += 1
            Next
            If DriveLogObj IsNot Nothing Then
                Exit For
            End If
        Next

        If DriveLogObj Is Nothing Then
            Exit Sub
        End If

        Try
            ' The folder is named after the eight-digit yyyyMMdd form of LogStartTime and is
            ' created if missing.
            Dim strLogBackupDirectory As String = My.Settings.DefaultDataDirectory & "\" & DriveLogObj.LogStartTime.ToString("yyyyMMdd")

            If IO.Directory.Exists(strLogBackupDirectory) = False Then
                IO.Directory.CreateDirectory(strLogBackupDirectory)
            End If

            Dim strMovieFilename As String = strLogBackupDirectory & "\" & IO.Path.GetFileName(DriveLogObj.DriveMovieFilePath)
            Dim strCSVFilename As String = strLogBackupDirectory & "\" & IO.Path.GetFileName(DriveLogObj.DriveLogFilePath)

            ' The copy is skipped only when both files are already there. If just one exists, both
            ' are copied again and overwritten.
            If IO.File.Exists(strMovieFilename) And IO.File.Exists(strCSVFilename) Then
                MessageBox.Show("既に保存されています", "動画ファイルのコピー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            IO.File.Copy(DriveLogObj.DriveMovieFilePath, strMovieFilename, True)
            IO.File.Copy(DriveLogObj.DriveLogFilePath, strCSVFilename, True)

            MessageBox.Show(strLogBackupDirectory & "にファイルをコピーしました。", "動画ファイルのコピー", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

        Catch ex As Exception
            ' Any failure in creating the folder or copying the files is shown here instead of
            ' being thrown.
            MessageBox.Show("ファイルのコピーに失敗しました。" & vbCrLf & ex.Message, "動画ファイルのコピー", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnMovieChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMovieChange.Click
        ' The type must be exactly MOVMoviePlayManager; a subclass would not pass this test.
        If objMoviePlayManager.GetType Is GetType(MOVMoviePlayManager) Then
            Dim PlayManager As MOVMoviePlayManager

            PlayManager = objMoviePlayManager

            PlayManager.MovieChange(-1)

            Dim MovieNo As Integer

            MovieNo = PlayManager.GetCurrentMovieNumber

            ' Movie number 0 shows all four overlays, the first one labelled 1. Any other number
            ' shows only the first overlay, labelled with that number, which must be 1 to 4 for
            ' MovieNumber.
            If MovieNo = 0 Then
                MovieNumbers(0).Number = 1
                For LoopCount = 0 To 3
                    MovieNumbers(LoopCount).Visible = True

                    Me.Main_Move(Me, New EventArgs)
                Next
            Else
                MovieNumbers(0).Number = MovieNo
                For LoopCount = 1 To 3
                    MovieNumbers(LoopCount).Visible = False
                Next
            End If
        End If
    End Sub

End Class
