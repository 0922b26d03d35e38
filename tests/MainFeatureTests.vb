Imports Microsoft.Win32

Public Class MainFeatureTests
    Inherits MainTestBase

    ' The thresholds are shown and saved to the registry, and the open folder is reloaded
    ' with them.
    <Fact>
    Public Sub ThresholdsAreSavedAndTheFolderReloaded()
        frm = OpenTrip(Folder)
        Assert.Equal(1, frm.gridSpeedOverEventList.Rows.Count)
        Dim IsWeightShown As Boolean = True
        MessageAnswer = DialogResult.Yes
        Run(Sub() frm.EventConfig.PerformClick(), Sub(dlg)
                                                    Dim d As EventConfigDialog = dlg
                                                    IsWeightShown = d.txtSpeedGapScoreWeight.Visible
                                                    d.txtLimitSpeed.Value = 60
                                                    d.OK_Button.PerformClick()
                                                End Sub)
        Assert.False(IsWeightShown)
        Assert.Contains(Messages, Function(m) m.Contains("データを再ロードしますか"))
        Assert.Equal(60, Registry.CurrentUser.OpenSubKey("Software\IRecoManager\EventParam").GetValue("LimitSpeed"))
        Assert.Equal(0, frm.gridSpeedOverEventList.Rows.Count)
    End Sub

    ' For a calling program in NormalMode with AuthLevel 0 nothing is editable or saved.
    <Fact>
    Public Sub NormalModeAtAuthLevelZeroSavesNothing()
        Dim d As New EventConfigDialog With {.ShowMode = EventConfigDialog.emShowMode.NormalMode, .AuthLevel = 0}
        Dim IsEditable As Boolean = True
        Run(Sub() d.ShowDialog(), Sub(dlg)
                                      IsEditable = d.gbSpeedGap.Enabled Or d.gbGSensor.Enabled Or d.gbSpeedOver.Enabled Or d.gbScore.Enabled
                                      d.txtLimitSpeed.Value = 60
                                      d.OK_Button.PerformClick()
                                  End Sub)
        Assert.False(IsEditable)
        Assert.NotEqual(DialogResult.OK, d.DialogResult)
        Assert.Equal(40, EventParam.LimitSpeed)
        Assert.Null(Registry.CurrentUser.OpenSubKey("Software\IRecoManager\EventParam").GetValue("LimitSpeed"))
    End Sub

    ' The version dialog opens from the menu and from the company label, with no version
    ' outside ClickOnce.
    <Fact>
    Public Sub VersionDialogOpensFromMenuAndLabel()
        frm = StartMain()
        Dim lstVersions As New List(Of String)
        Dim wkRead As Action(Of Form) = Sub(dlg)
                                            lstVersions.Add(CType(dlg, VersionDialog).lblVersion.Text)
                                            CType(dlg, VersionDialog).OK_Button.PerformClick()
                                        End Sub
        Run(Sub() frm.showVersionDialog.PerformClick(), wkRead)
        Run(Sub() CallPrivate(frm, "lblCompanyName_Click", frm.lblCompanyName2, EventArgs.Empty), wkRead)
        Assert.Equal({"", ""}, lstVersions.ToArray())
        Assert.DoesNotContain("[Ver.", frm.Text)
    End Sub

    ' The selected clip's movie and log are copied into DefaultDataDirectory\yyyyMMdd,
    ' once.
    <Fact>
    Public Sub CopyClipIntoDataFolder()
        Dim strSaved As String = Path.Combine(Folder.Path, "saved")
        Settings.DefaultDataDirectory = strSaved
        frm = OpenTrip(Folder)
        frm.gridFileList.CurrentCell = frm.gridFileList.Rows(1).Cells(0)
        Run(Sub() CallPrivate(frm, "menuGrid_Click", frm.menuGrid, EventArgs.Empty))
        Assert.Contains("にファイルをコピーしました", Messages.Single())
        Assert.True(File.Exists(Path.Combine(strSaved, "20240101", "20240102.asf")))
        Assert.True(File.Exists(Path.Combine(strSaved, "20240101", "20240102.txt")))
        Run(Sub() CallPrivate(frm, "menuGrid_Click", frm.menuGrid, EventArgs.Empty))
        Assert.Contains("既に保存されています", Messages.Single())
    End Sub

    ' IR2000 movie change cycles full view and the four quarters with their overlays.
    <Fact>
    Public Sub MovieChangeCyclesQuarters()
        frm = OpenTrip(Folder, ".mov")
        Dim objNumbers() As MovieNumber = GetPrivate(frm, "MovieNumbers")
        Assert.True(frm.btnMovieChange.Enabled)
        Assert.All(objNumbers, Sub(n) Assert.True(n.Visible))
        frm.btnMovieChange.PerformClick()
        frm.btnMovieChange.PerformClick()
        Assert.Equal(2, CType(Player(frm), MOVMoviePlayManager).GetCurrentMovieNumber())
        Assert.Equal("②", objNumbers(0).lblNumber.Text)
        Assert.False(objNumbers(3).Visible)
        For i As Integer = 1 To 3
            frm.btnMovieChange.PerformClick()
        Next
        Assert.Equal(0, CType(Player(frm), MOVMoviePlayManager).GetCurrentMovieNumber())
        Assert.All(objNumbers, Sub(n) Assert.True(n.Visible))
    End Sub

    ' The map zoom steps within 1..19 and is kept in the settings.
    <Fact>
    Public Sub MapZoomStaysWithinLimits()
        frm = StartMain()
        Settings.MapSize = 18
        frm.btnPlusScale.PerformClick()
        frm.btnPlusScale.PerformClick()
        Assert.Equal(19, Settings.MapSize)
        Settings.MapSize = 1
        frm.btnMinusScale.PerformClick()
        Assert.Equal(1, Settings.MapSize)
    End Sub

    ' Trips given by number are read back from their drive.txt and event.csv.
    <Fact>
    Public Sub EventModeReadsSavedTrips()
        Dim intSpeeds() As Integer = {30, 30, 50, 50, 30}
        Folder.AddLog("20240101", #1/1/2024 10:00:00 AM#, intSpeeds, ".asf", True, "40", "3")
        Folder.AddLog("20240201", #2/1/2024 10:00:00 AM#, intSpeeds, ".asf", True, "40", "5")
        OperationSystem.Program.Main({Folder.Path, "3", "5"})
        ' Only the first saved event of trip 3 is kept, so the grids show what was saved.
        Dim strEventFile As String = Path.Combine(Folder.Path, "3", "event.csv")
        File.WriteAllText(strEventFile, File.ReadAllLines(strEventFile)(0) & vbCrLf)
        frm = StartMain("3", "5")
        Assert.Empty(Messages)
        Assert.Equal(2, frm.gridFileList.Rows.Count)
        Assert.Equal(3, frm.gridSpeedGapEventList.Rows.Count)
        Assert.True(frm.lblDirPath.Visible)
        Assert.False(frm.cmbOpenFileName.Visible)
        Assert.Equal(emPlayState.Playing, Player(frm).PlayState)
    End Sub

    ' The messages for a missing key, a missing DataSavePath folder, a non-numeric number
    ' and a missing trip.
    <Fact>
    Public Sub EventModeRefusals()
        Dim wkStart = Function(strDataSavePath As String, strArg As String) As String
                          If strDataSavePath IsNot Nothing Then Registry.CurrentUser.CreateSubKey("Software\IRecoManager\SysConfig").SetValue("DataSavePath", strDataSavePath)
                          ' Under Mono the form closed in its Load event throws once more on its way out,
                          ' from Show or from its last messages.
                          For Each wkStep As Action In {Sub() StartMain(strArg), Sub() Pump(300)}
                              Try
                                  wkStep()
                              Catch ex As ObjectDisposedException
                              End Try
                          Next
                          Return Messages.Single()
                      End Function
        Assert.Contains("レジストリ登録が完了していません", wkStart(Nothing, "3"))
        Assert.Contains("初期情報取得に失敗しました", wkStart(Folder.Path & "-gone", "3"))
        Assert.Contains("指定されたパラメータが不正です。運行番号：x", wkStart(Folder.Path, "x"))
        Assert.Contains("指定された運行情報の動画が存在しません。運行番号：9", wkStart(Folder.Path, "9"))
    End Sub

    ' With ffmpeg.exe beside the program, each IR2000 movie's sound is extracted and queued
    ' for the sound player. A clip whose sound is not queued yet plays silent, and its own sound
    ' joins once it is.
    <Fact>
    Public Sub SoundIsExtractedForEachMovie()
        ' The program looks beside its entry assembly, which is the test runner here.
        Dim strFFMpeg As String = Path.Combine(Path.GetDirectoryName(GetType(Main).Assembly.Location), "ffmpeg.exe")
        Assert.True(File.Exists(strFFMpeg))
        frm = OpenTrip(Folder, ".mov", Sub() GetType(MOVMoviePlayManager).GetField("FFMpegPath", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(GetType(MoviePlayManager).GetProperty("_MOVMoviePlayManager", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).GetValue(Nothing), strFFMpeg))
        Dim objLogs() As DriveLog = CType(GetPrivate(frm, "Drives"), Drive())(0).DriveLogs
        Dim wkWatch As Stopwatch = Stopwatch.StartNew()
        While objLogs.Any(Function(l) l.SoundLoadState <> DriveLog.emSoundLoadState.Loaded) AndAlso wkWatch.ElapsedMilliseconds < 20000
            Pump(100)
        End While
        Pump(300)
        Assert.All(objLogs, Sub(l) Assert.True(New FileInfo(l.SoundTempFilePath).Length > 0))
        Dim objSoundPlayer As AxWMPLib.AxWindowsMediaPlayer = GetPrivate(Player(frm), "SoundPlayer")
        Assert.Equal(2, objSoundPlayer.currentPlaylist.count)

        ' As if the second clip's sound were still being extracted.
        objSoundPlayer.currentPlaylist.clear()
        objSoundPlayer.currentPlaylist.appendItem(objSoundPlayer.newMedia(objLogs(0).SoundTempFilePath))
        objLogs(1).SoundLoadState = DriveLog.emSoundLoadState.Loading
        frm.btnNextPlay.PerformClick()
        Assert.NotEqual(WMPLib.WMPPlayState.wmppsPlaying, objSoundPlayer.playState)
        objSoundPlayer.currentPlaylist.appendItem(objSoundPlayer.newMedia(objLogs(1).SoundTempFilePath))
        objLogs(1).SoundLoadState = DriveLog.emSoundLoadState.Loaded
        Assert.Equal(emPlayState.Playing, Player(frm).PlayState)
        Assert.Equal(objLogs(1).SoundTempFilePath, objSoundPlayer.Ctlcontrols.currentItem.sourceURL)
        Assert.Equal(WMPLib.WMPPlayState.wmppsPlaying, objSoundPlayer.playState)
    End Sub

    ' Closing from the menu stops playback.
    <Fact>
    Public Sub CloseMenuStopsPlayback()
        frm = OpenTrip(Folder)
        frm.CloseMenu.PerformClick()
        Assert.True(frm.IsDisposed)
        Assert.Equal(emPlayState.Unloaded, Player(frm).PlayState)
    End Sub
End Class
