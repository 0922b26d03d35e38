' These are the main form's event handlers: they load drive-recorder log folders, list each log's
' files and detected events in grids, and drive movie and map playback. Main_Load prepares the
' font, the map page, the folder history and the graph. If run numbers are passed on the command
' line, it loads those runs straight away in event-play mode. Otherwise a folder chosen in the
' dialog or the history combo reaches OpenLogFiles, which fills Drives and objMoviePlayManager and
' calls ShowGrids. ShowGrids then starts the first log through StartPlayLog. The four MovieNumbers
' overlay windows are kept topmost only while this form is active and are laid out over pnlMovie
' by Main_Move.
Imports Microsoft.Win32
Imports System.IO
Imports System.Deployment.Application

Partial Public Class Main
    Inherits System.Windows.Forms.Form

#Region "変数"
    Private Const MaxMapSize As Integer = 19

    ''' <summary>
    ''' Startup runs inside one Try: any exception shows its message and closes the form. The
    ''' version suffix is in a separate Try, so it still runs after that Catch, but not after the
    ''' early Exit Sub paths.
    ''' </summary>
    Private Sub Main_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            '再生中のフォント取得
            Dim tempPath As String = Path.GetTempFileName()
            ' The embedded font bytes are written to a temporary file because AddFontFile loads
            ' fonts only from a path on disk.
            Dim stFile As New System.IO.FileStream(tempPath, System.IO.FileMode.Create, System.IO.FileAccess.Write)
            stFile.Write(My.Resources._7barSP, 0, My.Resources._7barSP.Length)
            stFile.Close()
            fontCollection.AddFontFile(tempPath)
            ' Mono's libgdiplus draws a private family's glyphs only when the font is asked for by
            ' its family name, so the name read from the collection is used.
            Me.lblSpeed.Font = New Drawing.Font(fontCollection.Families(0).Name, Me.lblSpeed.Font.Size, Me.lblSpeed.Font.Unit)

            'マップの設定
            If System.Net.NetworkInformation.NetworkInterface.GetIsNetworkAvailable Then
                ' The map page resource is written to a temporary file so the WebBrowser can
                ' navigate to it as a file URI. With no network available, no page is loaded and
                ' wbMaps_DocumentCompleted never runs.
                Dim html As String = Path.GetTempFileName()
                Dim sw As StreamWriter = New StreamWriter(html)
                sw.Write(My.Resources.form)
                sw.Close()
                Me.wbMaps.Url = New System.Uri(html)
            End If

            '最後に開いたパスの読み込み
            Me.cmbOpenFileName.Items.Clear()
            ' History slots DirectoryHistory1 to historyCount are read in order, with slot 1
            ' holding the most recently opened folder (see OpenLogFiles). Empty slots and folders
            ' that no longer pass the log-folder check are skipped, so the combo can hold fewer
            ' entries than there are slots.
            For i = 1 To historyCount
                If My.Settings.Item("DirectoryHistory" & i) <> Nothing Then
                    If ValneLin.LogLoader.Drive.IsCorrectLogFolder(My.Settings.Item("DirectoryHistory" & i), True) Then
                        Me.cmbOpenFileName.Items.Add(My.Settings.Item("DirectoryHistory" & i))
                    End If
                End If
            Next

            'グラフの初期化
            InitGraphLine()

            '速度単位の初期化
            SpeedType = My.Settings.SpeedType
            LogLoader.EventParam.Load()

            '動画の初期設定
            MoviePlayManager.Init(Me.pnlMovie)

            'ドライブログのロード
            If My.Application.CommandLineArgs.Count > 0 Then
                'ファイルの確認
                Dim oRegKey As RegistryKey
                ' Command-line mode: the base data folder is read from the current user's
                ' registry. If the key is missing, an error is shown and the form closes before
                ' any run is loaded.
                oRegKey = Registry.CurrentUser.OpenSubKey("Software\IRecoManager\SysConfig", False)
                If oRegKey Is Nothing Then
                    MessageBox.Show("エラーが発生しました。レジストリ登録が完了していません。", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Me.Close()
                    Exit Sub
                End If

                ' If DataSavePath is absent, GetValue returns Nothing and the Directory.Exists
                ' check below fails, which also closes the form.
                Me.lblDirPath.Text = oRegKey.GetValue("DataSavePath")
                oRegKey.Close()
                If Not Directory.Exists(Me.lblDirPath.Text) Then
                    MessageBox.Show("初期情報取得に失敗しました。" & vbCrLf & "運行管理システムを起動し、初期設定を完了後起動してください。", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Me.Close()
                    Exit Sub
                End If

                ' Each argument must be numeric and name a subfolder of the base folder. For
                ' example, the arguments "12 15" give wkDirs = {12, 15} and require base\12 and
                ' base\15 to exist. A single bad argument closes the whole form.
                Dim wkDirs(My.Application.CommandLineArgs.Count - 1) As Integer
                For i = 0 To My.Application.CommandLineArgs.Count - 1
                    If Not IsNumeric(My.Application.CommandLineArgs(i)) Then
                        MessageBox.Show("指定されたパラメータが不正です。運行番号：" & My.Application.CommandLineArgs(i), My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Me.Close()
                        Exit Sub
                    End If
                    If Not Directory.Exists(Me.lblDirPath.Text & "\" & My.Application.CommandLineArgs(i)) Then
                        MessageBox.Show("指定された運行情報の動画が存在しません。運行番号：" & My.Application.CommandLineArgs(i), My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Me.Close()
                        Exit Sub
                    End If
                    wkDirs(i) = My.Application.CommandLineArgs(i)
                Next

                Drives = LogLoader.Drive.LoadDriveLog(Me.lblDirPath.Text, wkDirs)
                Try
                    ' A failure here leaves the form open with no playback manager; the
                    ' empty-Drives check below is never reached.
                    objMoviePlayManager = MoviePlayManager.Load(Drives)
                Catch ex2 As InvalidLoadException
                    MessageBox.Show("指定されたフォルダが不正です。" & vbCrLf & "機種の異なるドライブログの連続再生はできません。", "データロード", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                Catch ex As Exception
                    MessageBox.Show("データのロードに失敗しました。" & vbCrLf & "詳細：" & ex.Message, "データロード", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End Try

                'グラフの表示
                If Drives.Length > 0 Then
                    ' PlayMode is set before ShowGrids because ShowGrids reads it to decide
                    ' whether events are loaded from each run's folder or computed from the logs.
                    PlayMode = emPlayMode.EventPlay

                    'グリッドへのデータ挿入
                    ShowGrids(Drives)

                    'パルスかGPS速度の設定
                    SpeedType = IIf(Drives(0).IsPulseSpeedUse, 1, 2)

                    ' In this mode the fixed data path is shown and both folder-choosing controls
                    ' are hidden, so the loaded runs cannot be replaced from the UI.
                    Me.lblDirPath.Visible = True
                    Me.btnOpenFolder.Visible = False
                    Me.cmbOpenFileName.Visible = False
                End If
            End If

        Catch ex As Exception
            MessageBox.Show("エラーが発生しました。詳細：" & ex.Message, My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        End Try

        Try
            'Assemblyの設定
            Dim ad As ApplicationDeployment = ApplicationDeployment.CurrentDeployment
            Me.Text &= " [Ver." & ad.CurrentVersion.ToString & "]"
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' 子画面のzオーダー順を変更
    ''' </summary>
    Private Sub Main_Activated(sender As System.Object, e As System.EventArgs) Handles Me.Activated
        ' DoEvents lets pending messages be handled first. The loop runs from 3 down to 0, so
        ' overlay 0 is raised last and ends up highest in the topmost band.
        My.Application.DoEvents()
        For i = 3 To 0 Step -1
            If MovieNumbers(i).Visible Then
                SetWindowPos(MovieNumbers(i).Handle, New IntPtr(HWND_TOPMOST), 0, 0, 0, 0, SWP_NOSIZE Or SWP_NOMOVE Or SWP_NOACTIVATE)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Moves the visible overlays back out of the topmost band while the form is inactive, so they
    ''' no longer stay above other windows.
    ''' </summary>
    Private Sub Main_Deactivate(sender As System.Object, e As System.EventArgs) Handles Me.Deactivate
        My.Application.DoEvents()
        For i = 0 To 3
            If MovieNumbers(i).Visible Then
                SetWindowPos(MovieNumbers(i).Handle, New IntPtr(HWND_NOTOPMOST), 0, 0, 0, 0, SWP_NOSIZE Or SWP_NOMOVE Or SWP_NOACTIVATE)
            End If
        Next
    End Sub

    Private Sub Main_Move(sender As System.Object, e As System.EventArgs) Handles Me.Move
        Dim pos As Point = Me.pnlMovie.ClientRectangle.Location
        pos = Me.pnlMovie.PointToScreen(pos)
        For i = 0 To 3
            ' The overlays form a 2×2 grid over pnlMovie: i Mod 2 picks the column and Floor(i /
            ' 2) picks the row. For a 640×480 panel at screen point (100, 200), overlay 3 goes to
            ' (100 + 320, 200 + 240) = (420, 440).
            Dim Xpoint As Integer = pos.X + (i Mod 2) * pnlMovie.Width / 2
            Dim YPoint As Integer = pos.Y + Math.Floor(i / 2) * pnlMovie.Height / 2
            Me.MovieNumbers(i).Location = New Point(Xpoint, YPoint)
        Next
    End Sub

    ''' <summary>
    ''' Playback is disabled only if a manager exists and is currently playing; paused or stopped
    ''' managers are left as they are.
    ''' </summary>
    Private Sub Main_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        '再生停止
        If Not objMoviePlayManager Is Nothing AndAlso objMoviePlayManager.PlayState = emPlayState.Playing Then
            objMoviePlayManager.Enabled = False
        End If
    End Sub

#End Region


#Region "マップのロード"

    Private Sub wbMaps_DocumentCompleted(sender As System.Object, e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles wbMaps.DocumentCompleted
        ' Sizes the page's map_canvas element to the browser control's current pixel size. The
        ' embedded page must contain that id, or GetElementById returns Nothing.
        Me.wbMaps.Document.GetElementById("map_canvas").Style = String.Format("width: {0}px; height: {1}px", Me.wbMaps.Width, Me.wbMaps.Height)
    End Sub

#End Region


#Region "メニュー"

    ''' <summary>
    ''' The menu caption is white while its dropdown is closed and black while it is open (see
    ''' DropDownOpened below).
    ''' </summary>
    Private Sub FileMenu_DropDownClosed(sender As Object, e As System.EventArgs) Handles FileMenu.DropDownClosed
        Me.FileMenu.ForeColor = Color.White
    End Sub

    Private Sub FileMenu_DropDownOpened(sender As Object, e As System.EventArgs) Handles FileMenu.DropDownOpened
        Me.FileMenu.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' A single handler serves the menu item, the double-click on the file label and the button.
    ''' The chosen folder is added to the combo only if it is not already there. Setting
    ''' SelectedIndex raises SelectedIndexChanged, which loads the folder; choosing the entry that
    ''' is already selected raises no event and so does not reload.
    ''' </summary>
    Private Sub btnOpenFolder_Click(sender As System.Object, e As System.EventArgs) Handles OpenFolder.Click, lblFileName.DoubleClick, btnOpenFolder.Click
        'ログフォルダの読み込み
        If Me.FolderBrowserDialog.ShowDialog <> DialogResult.OK Then Exit Sub

        Dim index As Integer
        If Not ValneLin.LogLoader.Drive.IsCorrectLogFolder(Me.FolderBrowserDialog.SelectedPath, True) Then
            MessageBox.Show("正しいログフォルダを選択してください。", "ログフォルダの選択", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        index = Me.cmbOpenFileName.Items.IndexOf(Me.FolderBrowserDialog.SelectedPath)
        If index < 0 Then
            Me.cmbOpenFileName.Items.Add(Me.FolderBrowserDialog.SelectedPath)
            index = Me.cmbOpenFileName.Items.Count - 1
        End If
        Me.cmbOpenFileName.SelectedIndex = index
    End Sub

    Private Sub OpenOptionSettings_Click(sender As System.Object, e As System.EventArgs) Handles OpenOptionSettings.Click
        OptionDialog.ShowDialog()
    End Sub

    Private Sub CloseMenu_Click(sender As System.Object, e As System.EventArgs) Handles CloseMenu.Click
        Close()
    End Sub

    ''' <summary>
    ''' The event settings dialog opens in viewer mode. After OK, the user is offered a reload of
    ''' the current folder, and only if one is open, so that events are rebuilt using the changed
    ''' settings.
    ''' </summary>
    Private Sub EventConfig_Click(sender As Object, e As System.EventArgs) Handles EventConfig.Click
        Dim objEventSettingDialog As New EventConfigDialog
        objEventSettingDialog.ShowMode = EventConfigDialog.emShowMode.ViewerMode
        If objEventSettingDialog.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            If Me.cmbOpenFileName.Text <> Nothing Then
                'データの再ロード確認
                If MessageBox.Show("データを再ロードしますか？", "イベント閾値の変更", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then OpenLogFiles(Me.cmbOpenFileName.Text)
            End If
        End If
    End Sub

    Private Sub lblCompanyName_Click(sender As System.Object, e As System.EventArgs) Handles lblCompanyName2.Click, showVersionDialog.Click
        VersionDialog.ShowDialog()
    End Sub

#End Region


#Region "再生コントロールイベント"

    ''' <summary>
    ''' Toggles between pause and start. The next/previous buttons below always restart playback
    ''' after moving, while fast-forward and rewind act only during playback.
    ''' </summary>
    Private Sub btnStart_Click(sender As System.Object, e As System.EventArgs) Handles btnStart.Click
        If objMoviePlayManager Is Nothing Then Exit Sub
        If objMoviePlayManager.PlayState = emPlayState.Playing Then
            PlayPause()
        Else
            PlayStart()
        End If
    End Sub
    Private Sub btnNextPlay_Click(sender As System.Object, e As System.EventArgs) Handles btnNextPlay.Click
        If objMoviePlayManager Is Nothing Then Exit Sub
        objMoviePlayManager.MoveNext()
        PlayStart()
    End Sub
    Private Sub btnPrevPlay_Click(sender As System.Object, e As System.EventArgs) Handles btnPrevPlay.Click
        If objMoviePlayManager Is Nothing Then Exit Sub
        objMoviePlayManager.MovePrevious()
        PlayStart()
    End Sub
    Private Sub btnPlayFast_Click(sender As System.Object, e As System.EventArgs) Handles btnPlayFast.Click
        If objMoviePlayManager Is Nothing OrElse objMoviePlayManager.PlayState <> emPlayState.Playing Then Exit Sub
        objMoviePlayManager.PlayFast()
    End Sub
    Private Sub btnPlayPrev_Click(sender As System.Object, e As System.EventArgs) Handles btnPlayPrev.Click
        If objMoviePlayManager Is Nothing OrElse objMoviePlayManager.PlayState <> emPlayState.Playing Then Exit Sub
        objMoviePlayManager.PlayRewind()
    End Sub

#End Region


#Region "コンボボックス"

    ''' <summary>
    ''' An empty combo text is ignored, so clearing the selection does not trigger a load.
    ''' </summary>
    Private Sub cmbOpenFileName_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbOpenFileName.SelectedIndexChanged
        If Me.cmbOpenFileName.Text = "" Then Exit Sub
        OpenLogFiles(Me.cmbOpenFileName.Text)
    End Sub

#End Region


#Region "フォルダオープン"

    ''' <summary>
    ''' A modeless progress dialog is shown and the form is disabled during loading. The Finally
    ''' block re-enables the form on every exit, including the early False returns for an invalid
    ''' folder or a failed load. The function returns True even when no drives are found.
    ''' </summary>
    Private Function OpenLogFiles(strDirectoryPath As String) As Boolean
        Using obj新規再生MessageDialog As New MessageDialog
            obj新規再生MessageDialog.SetMessage("選択フォルダのチェック中", "データロード中")
            obj新規再生MessageDialog.Show(Me)
            Me.Enabled = False

            Try
                If Not ValneLin.LogLoader.Drive.IsCorrectLogFolder(strDirectoryPath, True) Then Return False
                obj新規再生MessageDialog.SetMessage("データのロード中", "データロード中")
                Drives = ValneLin.LogLoader.Drive.LoadDriveLog(strDirectoryPath, True)
                Try
                    objMoviePlayManager = MoviePlayManager.Load(Drives)
                Catch ex2 As InvalidLoadException
                    MessageBox.Show("指定されたフォルダが不正です。" & vbCrLf & "機種の異なるドライブログの連続再生はできません。", "データロード", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                Catch ex As Exception
                    MessageBox.Show("データのロードに失敗しました。" & vbCrLf & "詳細：" & ex.Message, "データロード", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End Try

                '各種クリア
                Me.PlayTimer.Stop()
                ' Grids are cleared before ShowGrids appends rows, so that rows from the previous
                ' folder are not kept.
                Me.gridFileList.Rows.Clear()
                Me.gridSpeedGapEventList.Rows.Clear()
                Me.gridGSensorEventList.Rows.Clear()
                Me.gridSpeedOverEventList.Rows.Clear()
                Me.gridSpeedGapEventList.CurrentCell = Nothing

                'グラフの表示
                If Drives.Length > 0 Then
                    'グリッドへのデータ挿入
                    ShowGrids(Drives)

                    'パルスベースのロード
                    Dim TempSpeedPulseBase As Integer = getSpeedPulseBase(Drives)
                    ' ShowGrids has already run StartPlayLog, which set SpeedPulseBase from the
                    ' first drive; this block then overrides it. A detected base above zero is
                    ' used and shown only when auto-setting is on. Otherwise the label shows the
                    ' default setting and SpeedPulseBase keeps its earlier value. When no base is
                    ' detected, SpeedPulseBase is set to -1.
                    If TempSpeedPulseBase > 0 Then
                        If My.Settings.AutoPuleSet Then
                            SpeedPulseBase = TempSpeedPulseBase
                            lblSpeedPulsBase.Text = SpeedPulseBase
                        Else
                            lblSpeedPulsBase.Text = My.Settings.DefaultSpeedPulseBase
                        End If
                    Else
                        SpeedPulseBase = -1
                    End If

                    '履歴の編集
                    Dim IsInHistory As Boolean = False
                    ' Most-recently-used update. The loop scans from the oldest slot to the
                    ' newest; once the path is found at slot i, slots i down to 2 each take the
                    ' previous slot's value, which removes the duplicate. For example, with 5
                    ' slots and the path in slot 3, slot 3 takes slot 2 and slot 2 takes slot 1,
                    ' while slots 4 and 5 stay the same. A path not found shifts every slot down
                    ' and drops the oldest one.
                    For i = historyCount To 1 Step -1
                        If strDirectoryPath = My.Settings.Item("DirectoryHistory" & i) Then IsInHistory = True
                        If IsInHistory And i > 1 Then My.Settings.Item("DirectoryHistory" & i) = My.Settings.Item("DirectoryHistory" & i - 1)
                    Next
                    If Not IsInHistory Then
                        For i = historyCount To 2 Step -1
                            My.Settings.Item("DirectoryHistory" & i) = My.Settings.Item("DirectoryHistory" & i - 1)
                        Next
                    End If
                    My.Settings.Item("DirectoryHistory1") = strDirectoryPath
                End If
                Return True
            Finally
                'フォームの有効化
                Me.Enabled = True
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Scroll bars are turned off while rows are appended and set back to vertical afterwards.
    ''' </summary>
    Private Sub ShowGrids(wkDrives() As LogLoader.Drive)
        Me.gridFileList.ScrollBars = ScrollBars.None
        Me.gridSpeedGapEventList.ScrollBars = ScrollBars.None
        Me.gridGSensorEventList.ScrollBars = ScrollBars.None
        Me.gridSpeedOverEventList.ScrollBars = ScrollBars.None

        For Each objDrive In wkDrives '初期処理
            'ファイルリストへの挿入
            For Each objDriveLog In objDrive.DriveLogs
                Me.gridFileList.Rows.Add(objDriveLog.LogStartTime.ToString("yyyy-MM-dd HH:mm:ss"), objDriveLog.LogEndTime.ToString("yyyy-MM-dd HH:mm:ss"), IO.Path.GetFileName(objDriveLog.DriveMovieFilePath))
                Me.gridFileList.Rows(Me.gridFileList.Rows.Count - 1).ContextMenuStrip = Me.ctxMenuGrid
            Next

            '事故データの挿入
            If PlayMode = emPlayMode.NormalPlay Then
                ' In normal play, events are computed from the loaded logs. In event play, the
                ' drive's info and its stored events are read from the folder named by its Id
                ' under the data path.
                objDrive.DriveEvents = LogLoader.DriveEvent.CreateDriveEvents(objDrive)
            Else
                objDrive.ReadInfo(Me.lblDirPath.Text & "\" & objDrive.Id)
                objDrive.DriveEvents = LogLoader.DriveEvent.LoadDriveEvents(objDrive, Me.lblDirPath.Text & "\" & objDrive.Id)
            End If
            For Each objDriveEvent In objDrive.DriveEvents
                ' Each event goes to the grid for its type; events of any other type are not
                ' listed. Speed-gap values are shown as whole km/h, G-sensor values with two
                ' decimals, and speed-over rows show the maximum speed and the over count.
                If objDriveEvent.DriveEventType = LogLoader.DriveEvent.emEventType.SpeedGap Then       '急減速データの挿入
                    Me.gridSpeedGapEventList.Rows.Add(objDriveEvent.DriveLogRecord.DriveTime.ToString("yyyy-MM-dd HH:mm:ss"), objDriveEvent.WarnValue.ToString("0") & "km/h", SpeedGapDirectionWord(objDriveEvent.Direction), RiskLevelWord(objDriveEvent.RiskLevel))
                ElseIf objDriveEvent.DriveEventType = LogLoader.DriveEvent.emEventType.GSensor Then    'Gセンサーデータの挿入 
                    Me.gridGSensorEventList.Rows.Add(objDriveEvent.DriveLogRecord.DriveTime.ToString("yyyy-MM-dd HH:mm:ss"), objDriveEvent.WarnValue.ToString("0.00") & "G", GSensorDirectionWord(objDriveEvent.Direction), RiskLevelWord(objDriveEvent.RiskLevel))
                ElseIf objDriveEvent.DriveEventType = LogLoader.DriveEvent.emEventType.SpeedOver Then
                    Me.gridSpeedOverEventList.Rows.Add(objDriveEvent.DriveLogRecord.DriveTime.ToString("yyyy-MM-dd HH:mm:ss"), objDriveEvent.MaxSpeed.ToString("0") & "km/h", objDriveEvent.OverCount, RiskLevelWord(objDriveEvent.RiskLevel))
                End If
            Next
        Next
        Me.gridFileList.ScrollBars = ScrollBars.Vertical
        Me.gridSpeedGapEventList.ScrollBars = ScrollBars.Vertical
        Me.gridGSensorEventList.ScrollBars = ScrollBars.Vertical
        Me.gridSpeedOverEventList.ScrollBars = ScrollBars.Vertical

        ' This needs at least one drive with at least one log; both callers call ShowGrids only
        ' when Drives is non-empty.
        StartPlayLog(Drives(0).DriveLogs(0))

        ' For IR2000 logs, movie switching is enabled and the four numbered overlays are shown,
        ' made topmost and positioned over the movie panel. For other recorder types, they are
        ' hidden.
        If Drives(0).DriveLogs(0).DriveRecorderType = LogLoader.DriveLog.emDriveRecorderType.IR2000 Then
            Me.btnMovieChange.Enabled = True
            For i = 0 To 3
                MovieNumbers(i).Number = i + 1
                MovieNumbers(i).Visible = True
                SetWindowPos(MovieNumbers(i).Handle, New IntPtr(HWND_TOPMOST), 0, 0, 0, 0, SWP_NOSIZE Or SWP_NOMOVE Or SWP_NOACTIVATE)
                Main_Move(Me, New EventArgs)
            Next
        Else
            Me.btnMovieChange.Enabled = False
            For i = 0 To 3
                MovieNumbers(i).Visible = False
            Next
        End If
    End Sub

#End Region


    ''' <summary>
    ''' Plays one log, optionally from a start position; Nothing here means the default Date value.
    ''' If Play throws, the error is shown and the method returns with the timer stopped, without
    ''' starting the map.
    ''' </summary>
    Private Sub StartPlayLog(wkDriveLog As LogLoader.DriveLog, Optional StartPosition As Date = Nothing)
        Me.PlayTimer.Stop()
        '再生の開始
        Try
            objMoviePlayManager.Play(wkDriveLog, StartPosition)
        Catch ex As Exception
            MessageBox.Show("再生に失敗しました。ファイルが破損しているか、コーデックが正常にインストールされていない可能性があります。" & vbCrLf & _
                            "詳細：" & ex.Message, "再生の失敗", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        'SpeedPulseBaseの設定
        If Not wkDriveLog.Parent Is Nothing AndAlso wkDriveLog.Parent.SpeedPulseBase > 0 Then
            SpeedPulseBase = wkDriveLog.Parent.SpeedPulseBase
        Else
            SpeedPulseBase = -1
        End If

        '地図の再生
        PlayStart()
    End Sub

End Class
