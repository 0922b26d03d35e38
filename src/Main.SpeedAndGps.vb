' Keeps the form's speed source (pulse or GPS), the GPS indicator and the embedded map in step
' with the loaded drives, and estimates a pulse base from log data. SpeedPulseBase and SpeedType
' push their values into every Drive in Drives, and a negative SpeedPulseBase also forces
' SpeedType from pulse (1) to GPS (2). setGLatLng recenters the browser map through its page
' scripts. getSpeedPulseBase compares pulse counts against GPS speed and returns a base that can
' be assigned to SpeedPulseBase.
Option Explicit On
Option Strict On
Imports ValneLin.LogLoader

Partial Public Class Main
    Inherits System.Windows.Forms.Form

#Region "イベントと属性"
    '=================================================================
    '   属性
    '=================================================================

    Private Property objMoviePlayManager As MoviePlayManager
    Private Property PlayMode As emPlayMode
    ''' <summary>
    ''' Has the same single-record signature as setGLatLng.
    ''' </summary>
    Private Delegate Sub dlgtsetGLatLng(ByVal wkDriveLogRec As DriveLogRecord)

    'GPSの現在位置

    '速度パルスの1パルス(1cm)あたりの速度[Km/Hr]

    Private Property SpeedPulseBase As Integer
        Get
            Return _SpeedPulseBase
        End Get
        Set(ByVal value As Integer)
            _SpeedPulseBase = value
            ' Only a non-negative base enables the pulse controls and reaches the drives; a
            ' negative value is kept in the field but never copied to any Drive.
            If value >= 0 Then
                lblSpeedPulsBase.Text = CStr(value)
                EditPulseCycle.Enabled = True
                PulsSpeed.Enabled = True
                If Drives IsNot Nothing Then
                    For Each wkDrive As Drive In Drives
                        wkDrive.SpeedPulseBase = value
                    Next
                End If
            Else
                lblSpeedPulsBase.Text = ""
                ' Pulse speed cannot be shown without a base, so pulse mode (1) falls back to GPS
                ' mode (2).
                If SpeedType = 1 Then
                    SpeedType = 2
                End If
                EditPulseCycle.Enabled = False
                PulsSpeed.Enabled = False
            End If
        End Set
    End Property

    Private Property SpeedType As Integer
        Get
            Return _SpeedType
        End Get
        Set(ByVal value As Integer)
            _SpeedType = value
            ' Only 1 means pulse speed; every other value is treated as GPS speed, both in the
            ' labels and in IsPulseSpeedUse.
            If value = 1 Then
                lblSpeedType.Text = "パルス速度"
                PulsSpeed.Checked = True
            Else
                lblSpeedType.Text = "ＧＰＳ速度"
                PulsSpeed.Checked = False
            End If
            GPSSpeed.Checked = Not PulsSpeed.Checked
            If Drives IsNot Nothing Then
                For Each wkDrive As Drive In Drives
                    wkDrive.IsPulseSpeedUse = (value = 1)
                Next
            End If
        End Set
    End Property

    Private Property GPSStatus As Boolean
        Get
            Return CBool(_currentGPSStatus)
        End Get
        Set(ByVal value As Boolean)
            ' The status is stored as an Integer, where CInt(True) is -1 and CInt(False) is 0, and
            ' the icon and marker are touched only when the status changes.
            If _currentGPSStatus <> CInt(value) Then
                If value Then
                    lblGps.ImageIndex = 1
                Else
                    ' On losing the fix, the map marker is removed through the page script, but
                    ' only if a document is loaded.
                    If wbMaps.Document IsNot Nothing Then
                        wbMaps.Document.InvokeScript("clearMarker")
                    End If
                    lblGps.ImageIndex = 0
                End If
                _currentGPSStatus = CInt(value)
            End If
        End Set
    End Property
#End Region

#Region "メソッド"
    '=================================================================
    '   メソッド
    '=================================================================

    Private Sub setGLatLng(ByVal wkDriveLogRec As DriveLogRecord)
        If CBool(wkDriveLogRec.GPSStatus) Then
            ' Records without a GPS fix are ignored, and the map is recentered only when the
            ' position moves; the zoom passed is MapSize - 1.
            If _currentLat <> wkDriveLogRec.Lat Or _currentLng <> wkDriveLogRec.Lng Then
                If wbMaps.Document IsNot Nothing Then
                    wbMaps.Document.InvokeScript("setMapCenter", New Object() {wkDriveLogRec.Lat, wkDriveLogRec.Lng, My.Settings.MapSize - 1})
                End If
                '地図中心を移動
                _currentLat = wkDriveLogRec.Lat
                ' The cached position is updated even when no map document exists.
                _currentLng = wkDriveLogRec.Lng
            End If
        End If
    End Sub

    ''' <summary>
    ''' 速度計のパルス速度１cm/sをGPS速度何kmぐらいになるか探索する
    ''' </summary>
    Private Function getSpeedPulseBase(ByVal objDrive() As Drive) As Integer
        'パルス速度探索可能な時速kmの下限
        Dim lowGpsSpeed As Integer = 20
        ' Candidates in ascending order; a larger base gives a smaller speed estimate for the same
        ' pulse count.
        Dim pulsBases() As Integer = {2, 4, 8, 10, 16, 20, 25, 32, 40}
        Dim IsPulseFound As Boolean = False

        For Each wkDrive As Drive In objDrive
            ' The previous-record state is reset for each drive but carried across that drive's
            ' logs.
            Dim backGPSReading As Boolean = False
            Dim backGPSSpeed As Integer = -1
            For Each wkDriveLog As DriveLog In wkDrive.DriveLogs
                For Each wkDriveLogRec As DriveLogRecord In wkDriveLog.DriveLogRecords
                    If CBool(wkDriveLogRec.GPSStatus) Then
                        If wkDriveLogRec.Pulse > 0 Then
                            ' Both this record and the previous GPS-fixed record must be above 20
                            ' km/h; once this holds, one of the branches below always returns.
                            If backGPSReading AndAlso (backGPSSpeed > lowGpsSpeed And wkDriveLogRec.GPSSpeed > lowGpsSpeed) Then
                                ' Estimated speed is Pulse / (637 * base) * 3600; with Pulse 100
                                ' and base 2 that is about 282.6, so a GPS speed above it selects
                                ' 2.
                                If wkDriveLogRec.Pulse / (637 * pulsBases(LBound(pulsBases))) * 3600 < wkDriveLogRec.GPSSpeed Then
                                    '1パルスのスピードが一番遅い速度より遅い場合(GPSスピードの下限より店が小さい)の速度設定を採用
                                    Return pulsBases(LBound(pulsBases))

                                ElseIf wkDriveLogRec.Pulse / (637 * pulsBases(UBound(pulsBases))) * 3600 > wkDriveLogRec.GPSSpeed Then
                                    '1パルスのスピードが一番早い速度より早い場合
                                    Return pulsBases(UBound(pulsBases))
                                Else
                                    ' With Pulse 100 and GPS speed 50, bases 10 and 16 give about
                                    ' 56.5 and 35.3, which bracket 50.
                                    For idxPulse As Integer = 1 To UBound(pulsBases)
                                        Dim PreSpeed, NextSpeed As Double
                                        '前のパルス数
                                        PreSpeed = wkDriveLogRec.Pulse / (637 * pulsBases(idxPulse - 1)) * 3600
                                        '現在のパルス数
                                        NextSpeed = wkDriveLogRec.Pulse / (637 * pulsBases(idxPulse)) * 3600
                                        '前のパルスの速度が大きくて今のパルスの速度が小さい場合
                                        If PreSpeed >= wkDriveLogRec.GPSSpeed And NextSpeed <= wkDriveLogRec.GPSSpeed Then
                                            ' The nearer estimate wins: |50 - 56.5| is less than
                                            ' |50 - 35.3|, so 10 is returned.
                                            If Math.Abs(wkDriveLogRec.GPSSpeed - PreSpeed) > Math.Abs(wkDriveLogRec.GPSSpeed - NextSpeed) Then
                                                Return pulsBases(idxPulse)
                                            Else
                                                Return pulsBases(idxPulse - 1)
                                            End If
                                        End If
                                    Next

                                End If
                            End If
                        End If
                        ' Only GPS-fixed records update this state, so after the first fix in a
                        ' drive, backGPSReading stays True.
                        backGPSSpeed = wkDriveLogRec.GPSSpeed
                        backGPSReading = CBool(wkDriveLogRec.GPSStatus)
                    End If
                    If wkDriveLogRec.Pulse > 0 And IsPulseFound = False Then
                        IsPulseFound = True
                    End If
                Next
            Next
        Next
        ' No usable record was found, so any pulse at all yields the configured default and no
        ' pulses yields -1, which sends SpeedPulseBase down its negative branch.
        If IsPulseFound Then
            Return My.Settings.DefaultSpeedPulseBase
        Else
            Return -1
        End If
    End Function
#End Region

End Class
