Public Class MainRuleTests
    Inherits MainTestBase

    Public Sub New()
        frm = StartMain()
    End Sub

    ' The pulse base estimate: the preset nearest the GPS speed, the default when no record
    ' qualifies, -1 without pulses.
    <Theory>
    <InlineData(30, "40", 8)>
    <InlineData(30, "5", 2)>
    <InlineData(30, "300", 40)>
    <InlineData(15, "40", 4)>
    <InlineData(30, "0", -1)>
    Public Sub PulseBaseEstimate(ByVal intSpeed As Integer, ByVal strPulse As String, ByVal intBase As Integer)
        Folder.AddLog("20240101", #1/1/2024#, LogFolder.Speeds(3, intSpeed), strExtra:=strPulse)
        Assert.Equal(intBase, CallPrivate(frm, "getSpeedPulseBase", New Object() {Drive.LoadDriveLog(Folder.Path)}))
    End Sub

    ' The history keeps five folders, newest first, with no repeats.
    <Fact>
    Public Sub HistoryKeepsFiveMostRecent()
        Folder.AddLog("20240101", #1/1/2024#, LogFolder.Speeds(3, 30), IsRealMovie:=True)
        Dim objOther As New LogFolder
        objOther.AddLog("20240101", #1/1/2024#, LogFolder.Speeds(3, 30), IsRealMovie:=True)
        Dim strPaths() As String = {"a", "b", Folder.Path, "d", "e"}
        For i As Integer = 1 To 5
            Settings("DirectoryHistory" & i) = strPaths(i - 1)
        Next
        CallPrivate(frm, "OpenLogFiles", Folder.Path)
        CallPrivate(frm, "OpenLogFiles", objOther.Path)
        Assert.Equal({objOther.Path, Folder.Path, "a", "b", "d"}, Enumerable.Range(1, 5).Select(Function(i) Settings("DirectoryHistory" & i)))
    End Sub
End Class
