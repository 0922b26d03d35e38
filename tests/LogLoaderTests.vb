Public Class LogLoaderTests
    Implements IDisposable

    Private Folder As New LogFolder

    ' The records of one log with the given lines and a movie of the given type.
    Private Function Records(ByVal strExt As String, ParamArray strLines() As String) As DriveLogRecord()
        Dim wkFolder As New LogFolder
        File.WriteAllLines(Path.Combine(wkFolder.Path, "20240101.txt"), strLines)
        File.WriteAllText(Path.Combine(wkFolder.Path, "20240101" & strExt), "x")
        Return Drive.LoadDriveLog(wkFolder.Path)(0).DriveLogs(0).DriveLogRecords
    End Function

    Private Function Events(ByVal wkDrive As Drive) As String()
        Return wkDrive.DriveEvents.Select(Function(e) e.DriveEventType & " " & e.DriveLogRecord.DriveTime.ToString("ss") & " " & e.Direction & " " & e.WarnValue & " " & e.RiskLevel).ToArray()
    End Function

    Private Function TripOf(ParamArray strLines() As String) As Drive
        Dim wkDrive As Drive = Records(".mov", strLines)(0).Parent.Parent
        wkDrive.DriveEvents = DriveEvent.CreateDriveEvents(wkDrive)
        Return wkDrive
    End Function

    Private Function Speeds(ParamArray intSpeeds() As Integer) As String()
        Return intSpeeds.Select(Function(s, i) LogFolder.Line(#1/1/2024 10:00:00 AM#.AddSeconds(i), s)).ToArray()
    End Function

    ' The calls a calling program makes: load a trip by number, detect, save and read back
    ' its info (a later save replaces an earlier one) and events; a saved level stays fixed when
    ' the thresholds change.
    <Fact>
    Public Sub LibraryCallsRoundTrip()
        Folder.AddLog("20240101", #1/1/2024 10:00:00 AM#, {30, 30, 50, 50, 50, 50, 20}, strExtra:="40", strSubDir:="3")
        Dim strTrip As String = Path.Combine(Folder.Path, "3")
        Assert.True(Drive.IsCorrectLogFolder(strTrip))
        Dim wkDrive As Drive = Drive.LoadDriveLog(Folder.Path, {3})(0)
        wkDrive.SaveInfo(strTrip)
        wkDrive.DriverID = "12"
        wkDrive.SpeedPulseBase = 8
        wkDrive.IsBrakeTurnOver = True
        wkDrive.DriveEvents = DriveEvent.CreateDriveEvents(wkDrive)
        wkDrive.SaveInfo(strTrip)
        For Each wkEvent As DriveEvent In wkDrive.DriveEvents
            wkEvent.Save(strTrip)
        Next

        Dim wkRead As Drive = Drive.LoadDriveLog(Folder.Path, {3})(0)
        wkRead.ReadInfo(strTrip)
        wkRead.DriveEvents = DriveEvent.LoadDriveEvents(wkRead, strTrip)
        Assert.Equal({"12", "8", "True"}, {wkRead.DriverID, CStr(wkRead.SpeedPulseBase), CStr(wkRead.IsBrakeTurnOver)})
        Assert.Equal({"1 02 1 20 2", "3 02 0 40 1", "1 06 2 -30 3"}, Events(wkRead))
        Assert.Equal(6.0, wkRead.Score)
        EventParam.AccelSpeedGaps(1) = 25
        Assert.Equal(1, wkDrive.DriveEvents(0).RiskLevel)
        Assert.Equal(2, wkRead.DriveEvents(0).RiskLevel)
    End Sub

    ' Trips: a log joins the last one when it starts on the same date less than 3 s from its end;
    ' a log without movie is skipped; deleted-marked logs only when asked for.
    <Fact>
    Public Sub TripsGroupByThreeSecondsAndDate()
        Folder.AddLog("20240101", #1/1/2024 11:59:50 PM#, LogFolder.Speeds(5, 30))
        Folder.AddLog("20240102", #1/1/2024 11:59:56 PM#, LogFolder.Speeds(3, 30))
        File.WriteAllText(Path.Combine(Folder.Path, "20240103.txt"), LogFolder.Line(#1/1/2024 11:59:59 PM#, 30))
        Folder.AddLog("20240104", #1/2/2024#, LogFolder.Speeds(3, 30))
        Folder.AddLog("20240105_", #1/2/2024 12:00:04 AM#, LogFolder.Speeds(3, 30))
        Folder.AddLog("20240106", #1/2/2024 12:00:09 AM#, LogFolder.Speeds(3, 30))
        Assert.Equal({2, 2, 1}, Drive.LoadDriveLog(Folder.Path, True).Select(Function(d) d.DriveLogs.Length).ToArray())
        Assert.Equal({2, 1, 1}, Drive.LoadDriveLog(Folder.Path).Select(Function(d) d.DriveLogs.Length).ToArray())
        Assert.Null(Drive.LoadDriveLog(Folder.Path & "-gone"))
    End Sub

    ' A folder is a log folder when a log has its movie; a deleted-marked log counts only when
    ' asked for. A log without its movie has no records and so no times.
    <Fact>
    Public Sub LogFolderNeedsLogAndMovie()
        File.WriteAllText(Path.Combine(Folder.Path, "20240101_.txt"), LogFolder.Line(#1/1/2024#, 30))
        Assert.False(Drive.IsCorrectLogFolder(Folder.Path, True))
        Dim wkLog As New DriveLog(Path.Combine(Folder.Path, "20240101_.txt"))
        Assert.Equal({Date.MinValue, Date.MaxValue}, {wkLog.LogStartTime, wkLog.LogEndTime})
        File.WriteAllText(Path.Combine(Folder.Path, "20240101.mov"), "x")
        Assert.True(Drive.IsCorrectLogFolder(Folder.Path, True))
        Assert.False(Drive.IsCorrectLogFolder(Folder.Path))
        Assert.False(Drive.IsCorrectLogFolder(Folder.Path & "-gone"))
    End Sub

    ' Log lines: coordinates and G values by recorder type, 10 to 13 fields, pulses and gear.
    <Fact>
    Public Sub LogLinesParseByRecorderType()
        Dim wkTime As Date = #1/1/2024 10:00:00 AM#
        Dim ir1000 As DriveLogRecord = Records(".asf", LogFolder.Line(wkTime, 30, strG:="55 -55 10", strSignals:="L R S", strExtra:="12"))(0)
        Assert.Equal({35.68667, 139.76, 0.99, -0.99, 0.18, 12}, {ir1000.Lat, ir1000.Lng, ir1000.GSensorX, ir1000.GSensorY, ir1000.GSensorZ, ir1000.Pulse}.Select(Function(v) Math.Round(v, 5)))
        Assert.True(ir1000.LeftWinkers And ir1000.RightWinkers And ir1000.Brake)

        Dim ir2000() As DriveLogRecord = Records(".mov", LogFolder.Line(wkTime, 30, strG:="0.55 -0.55 0.1", strSignals:="L _ S", strExtra:="B 12"),
                                                 LogFolder.Line(wkTime, 30, strSignals:="R S"),
                                                 LogFolder.Line(wkTime, 30, strLat:="N0000.0000", strSignals:="S"))
        Assert.Equal(2, ir2000.Length)
        Assert.Equal({35.412, 139.456, 0.55, -0.55, 0.1, 12}, {ir2000(0).Lat, ir2000(0).Lng, ir2000(0).GSensorX, ir2000(0).GSensorY, ir2000(0).GSensorZ, ir2000(0).Pulse}.Select(Function(v) Math.Round(v, 5)))
        Assert.True(ir2000(0).Back And ir2000(0).LeftWinkers And Not ir2000(0).RightWinkers)
        Assert.True(ir2000(1).RightWinkers And ir2000(1).Brake And Not ir2000(1).LeftWinkers)
        Assert.Equal(-1.0, ir2000(0).GPSStatus)
    End Sub

    ' The trip's settings shape what its records report: inverted brake and winkers, pulse speed
    ' and the distance at it.
    <Fact>
    Public Sub DriveSettingsShapeRecordValues()
        Dim wkRecord As DriveLogRecord = Records(".asf", LogFolder.Line(#1/1/2024#, 30, strSignals:="L _ S", strExtra:="10"))(0)
        Dim wkDrive As Drive = wkRecord.Parent.Parent
        Assert.Equal(-1.0, wkRecord.PulseSpeed)
        wkDrive.IsBrakeTurnOver = True
        wkDrive.IsWinkerTurnOver = True
        wkDrive.SpeedPulseBase = 2
        Assert.False(wkRecord.Brake Or wkRecord.LeftWinkers)
        Assert.True(wkRecord.RightWinkers)
        Assert.Equal(30.0, wkRecord.Speed)
        wkDrive.IsPulseSpeedUse = True
        Assert.Equal(28.2575, Math.Round(wkRecord.Speed, 4))
        Assert.Equal(Math.Round(28.2575 / 3600, 6), Math.Round(wkRecord.Distance, 6))
    End Sub

    ' Speed gaps: one event at the start of each run of gaps, only between records with GPS.
    <Fact>
    Public Sub SpeedGapRunsMakeOneEventEach()
        Dim strLines() As String = Speeds(30, 50, 70, 70, 40, 20, 20, 50)
        strLines(7) = LogFolder.Line(#1/1/2024 10:00:07 AM#, 50, strLat:="N0000.0000")
        Assert.Equal({"1 01 1 20 2", "1 04 2 -30 3"}, Events(TripOf(strLines)).Where(Function(e) e.StartsWith("1 ")))
    End Sub

    ' G-sensor: one event a run of jumps, kept at the largest change and its axis.
    <Fact>
    Public Sub GSensorRunKeepsLargestChangeAndAxis()
        Dim strG() As String = {"0 0 0", "0.7 0 0", "0.7 0 1.6", "0.7 0 1.6", "-0.1 0 1.6"}
        Dim strLines() As String = strG.Select(Function(g, i) LogFolder.Line(#1/1/2024 10:00:00 AM#.AddSeconds(i), 30, strG:=g)).ToArray()
        Assert.Equal({"2 02 3 1.6 3", "2 04 1 -0.8 2"}, Events(TripOf(strLines)))
    End Sub

    ' Speed over: an event once a run above LimitSpeed reaches SpeedOverJudgeCount records.
    <Fact>
    Public Sub SpeedOverNeedsJudgeCount()
        Dim wkDrive As Drive = TripOf(Speeds(50, 50, 30, 45, 60, 45, 30))
        Dim wkEvent As DriveEvent = wkDrive.DriveEvents.Single(Function(e) e.DriveEventType = DriveEvent.emEventType.SpeedOver)
        Assert.Equal({"03", "30", "60", "3"}, {wkEvent.DriveLogRecord.DriveTime.ToString("ss"), CStr(wkEvent.WarnValue), CStr(wkEvent.MaxSpeed), CStr(wkEvent.OverCount)})
    End Sub

    ' RiskLevel from the thresholds, RiskWeight between the level's threshold and the next (slowing
    ' down on the brake table) or over the top one, Score from the level's points.
    <Theory>
    <InlineData(DriveEvent.emEventType.SpeedGap, 0, 16, 1, 0, 1)>
    <InlineData(DriveEvent.emEventType.SpeedGap, 1, 22, 2, 1.4, 2)>
    <InlineData(DriveEvent.emEventType.SpeedGap, 2, -25, 3, 2.25, 3)>
    <InlineData(DriveEvent.emEventType.GSensor, 2, -0.8, 2, 1.33333, 2)>
    <InlineData(DriveEvent.emEventType.SpeedOver, 0, 120, 3, 2.2, 3)>
    Public Sub RiskLevelWeightAndScore(ByVal enmType As DriveEvent.emEventType, ByVal intDirection As Integer, ByVal dblValue As Double, ByVal intLevel As Integer, ByVal dblWeight As Double, ByVal dblScore As Double)
        Dim wkEvent As New DriveEvent With {.DriveEventType = enmType, .Direction = intDirection, .WarnValue = dblValue}
        Assert.Equal(intLevel, wkEvent.RiskLevel)
        Assert.Equal(dblWeight, Math.Round(wkEvent.RiskWeight, 5))
        Assert.Equal(dblScore, wkEvent.Score)
    End Sub

    ' Drive info: fewer than five fields change nothing; a missing event.csv folder gives none.
    <Fact>
    Public Sub ShortInfoAndMissingEventsAreIgnored()
        Dim wkDrive As New Drive With {.DriverID = "7"}
        File.WriteAllText(Path.Combine(Folder.Path, "drive.txt"), "1,2,True")
        wkDrive.ReadInfo(Folder.Path)
        Assert.Equal("7", wkDrive.DriverID)
        Assert.Empty(DriveEvent.LoadDriveEvents(wkDrive, Folder.Path & "-gone"))
    End Sub

    ' EventParam: the registry round trip keeps hundredths, and the same-values flag copies X to Y
    ' and Z on Load and on LoadFromObject.
    <Fact>
    Public Sub ThresholdsRoundTripThroughRegistry()
        EventParam.GSensorXGaps(0) = 0.5
        EventParam.IsGSensorSameValues = True
        EventParam.SpeedGapScoreWeight = 0.75
        EventParam.LimitSpeed = 55
        EventParam.Save()
        EventParam.LoadFromObject(New DefaultThresholds)
        Assert.Equal(0.6, EventParam.GSensorYGaps(0))
        EventParam.Load()
        Assert.Equal({0.5, 0.5, 0.5, 0.75, 55}, {EventParam.GSensorXGaps(0), EventParam.GSensorYGaps(0), EventParam.GSensorZGaps(0), EventParam.SpeedGapScoreWeight, EventParam.LimitSpeed})
        EventParam.LoadFromObject(New DefaultThresholds With {.IsGSensorSameValues = True, .GSensorXGapL = 0.95})
        Assert.Equal(0.95, EventParam.GSensorZGaps(2))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        DefaultThresholds.Restore()
    End Sub
End Class
