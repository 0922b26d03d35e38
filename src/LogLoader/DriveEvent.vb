' Detects and grades risky moments in a Drive: a jump in speed between consecutive records, a jump
' in any G-sensor axis, and a run of records above a speed limit. CreateDriveEvents scans every
' record of every log of the drive in order and builds the events. RiskLevel grades each one from
' 1 to 3 against the threshold tables in EventParam, and RiskWeight and Score turn that grade into
' numbers that Drive.Score adds up. Save appends one event per line to event.csv, and
' LoadDriveEvents reads those lines back, relinking each to the drive record with the same time
' and fixing its level as saved.
Imports System.IO

Namespace LogLoader
Public Class DriveEvent
    ''' <summary>
    ''' Stored in event.csv as its integer value, so the numbers must stay stable for saved files to
    ''' load.
    ''' </summary>
    Public Enum emEventType
        SpeedGap = 1
        GSensor = 2
        SpeedOver = 3
    End Enum
    Private _DriveEventType As emEventType
    Public Property DriveEventType As emEventType
        Get
            Return _DriveEventType
        End Get
        Set(ByVal value As emEventType)
            _DriveEventType = value
        End Set
    End Property

    ''' <summary>
    ''' For a speed jump, the triggering record; for a G run, the record with the largest change so
    ''' far; for speed-over, the first record of the run. Save reads its DriveTime, so it must be
    ''' set before saving.
    ''' </summary>
    Private _DriveLogRecord As DriveLogRecord
    Public Property DriveLogRecord As DriveLogRecord
        Get
            Return _DriveLogRecord
        End Get
        Set(ByVal value As DriveLogRecord)
            _DriveLogRecord = value
        End Set
    End Property


    ''' <summary>
    ''' For SpeedGap 1 means faster and 2 slower; for GSensor 1, 2 and 3 pick the X, Y and Z tables;
    ''' speed-over events leave it 0.
    ''' </summary>
    Private _Direction As Integer
    Public Property Direction As Integer
        Get
            Return _Direction
        End Get
        Set(ByVal value As Integer)
            _Direction = value
        End Set
    End Property

    ''' <summary>
    ''' Signed speed difference for SpeedGap, signed axis difference for GSensor, and the sum of
    ''' excess speeds over the run for SpeedOver.
    ''' </summary>
    Private _WarnValue As Double
    Public Property WarnValue() As Double
        Get
            Return _WarnValue
        End Get
        Set(ByVal value As Double)
            _WarnValue = value
        End Set
    End Property

    ''' <summary>
    ''' Used only by speed-over events, together with OverCount: the highest speed and the number of
    ''' records in the run.
    ''' </summary>
    Private _MaxSpeed As Integer
    Public Property MaxSpeed As Integer
        Get
            Return _MaxSpeed
        End Get
        Set(ByVal value As Integer)
            _MaxSpeed = value
        End Set
    End Property

    Private _OverCount As Integer
    Public Property OverCount As Integer
        Get
            Return _OverCount
        End Get
        Set(ByVal value As Integer)
            _OverCount = value
        End Set
    End Property

    ''' <summary>
    ''' Set to the Drive by CreateDriveEvents; LoadDriveEvents leaves it Nothing.
    ''' </summary>
    Private _Parent As Object
    Public Property Parent As Object
        Get
            Return _Parent
        End Get
        Set(ByVal value As Object)
            _Parent = value
        End Set
    End Property

    Private _WarnLevel As Integer

#Region "Properties"
    ''' <summary>
    ''' イベント発生の評価点
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>10点満点として計算</remarks>
    Public ReadOnly Property Score As Double
        Get
            ' Each type multiplies its own weight by the ScoreSettings entry for its level, so
            ' level 1 reads index 0. Any other type falls through the If chain and the getter
            ' returns the Double default, 0.
            If DriveEventType = emEventType.SpeedGap Then
                Return EventParam.SpeedGapScoreWeight * EventParam.ScoreSettings(RiskLevel - 1)
            ElseIf DriveEventType = emEventType.GSensor Then
                Return EventParam.GSensorGapScoreWeight * EventParam.ScoreSettings(RiskLevel - 1)
            ElseIf DriveEventType = emEventType.SpeedOver Then
                Return EventParam.SpeedOrverScoreWeight * EventParam.ScoreSettings(RiskLevel - 1)
            End If
        End Get
    End Property

    ''' <summary>
    ''' リスクの重み付け
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>[発生リスク×個別重み(未)]の小数点表記であり、加算リスク及び超過リスクは0～1(最低リスク2)とし、基本リスク＆ベースリスクは加算アルゴリズムによって決定される</remarks>
    Public ReadOnly Property RiskWeight() As Double
        Get
            ' The integer part is RiskLevel - 1, and the fraction is how far the value lies
            ' between the level's threshold and the next one of its table; at the top level, how
            ' far it lies over that threshold, as a share of it. Level 1 gives 0.
            Dim wkRiskWeight As Double = RiskLevel - 1

            If wkRiskWeight < 1 Then
                '0の場合は重みをつけない（まだ発生していない）
                Return 0
            End If

            If DriveEventType = emEventType.SpeedGap Then
                ' As in RiskLevel, slowing down is judged on the brake table.
                Dim SubsSpeedGaps() As Integer = EventParam.AccelSpeedGaps
                If Direction = 2 Then SubsSpeedGaps = EventParam.BrakeSpeedGaps
                ' Level 2 takes this branch and level 3 the other.
                If wkRiskWeight < 2 Then
                    ' Example: AccelSpeedGaps(1) = 10 and (2) = 20 with WarnValue 15 gives (15 -
                    ' 10) / (20 - 10) + 1 = 1.5; the Double index is converted to an integer
                    ' index.
                    Return (Math.Abs(WarnValue) - SubsSpeedGaps(wkRiskWeight)) / (SubsSpeedGaps(wkRiskWeight + 1) - SubsSpeedGaps(wkRiskWeight)) + wkRiskWeight
                Else
                    ' Example: a threshold (2) of 20 and WarnValue 30 gives (30 - 20) / 20 + 2 =
                    ' 2.5; this range has no upper bound.
                    Return (Math.Abs(WarnValue) - SubsSpeedGaps(wkRiskWeight)) / SubsSpeedGaps(wkRiskWeight) + wkRiskWeight

                End If
            ElseIf DriveEventType = emEventType.GSensor Then
                Dim SubsGSensorGaps() As Double
                If Direction = 1 Then
                    SubsGSensorGaps = EventParam.GSensorXGaps
                ElseIf Direction = 2 Then
                    SubsGSensorGaps = EventParam.GSensorYGaps
                Else
                    SubsGSensorGaps = EventParam.GSensorZGaps
                End If
                If wkRiskWeight < 2 Then
                    Return (Math.Abs(WarnValue) - SubsGSensorGaps(wkRiskWeight)) / (SubsGSensorGaps(wkRiskWeight + 1) - SubsGSensorGaps(wkRiskWeight)) + wkRiskWeight
                Else
                    Return (Math.Abs(WarnValue) - SubsGSensorGaps(wkRiskWeight)) / SubsGSensorGaps(wkRiskWeight) + wkRiskWeight
                End If
            ElseIf DriveEventType = emEventType.SpeedOver Then
                If wkRiskWeight < 2 Then
                    ' Speed-over compares the summed excess speed, which is never negative for
                    ' events built by CreateDriveEvents, so Math.Abs is not used.
                    Return (WarnValue - EventParam.SpeedOrverLevels(wkRiskWeight)) / (EventParam.SpeedOrverLevels(wkRiskWeight + 1) - EventParam.SpeedOrverLevels(wkRiskWeight)) + wkRiskWeight
                Else
                    Return (WarnValue - EventParam.SpeedOrverLevels(wkRiskWeight)) / EventParam.SpeedOrverLevels(wkRiskWeight) + wkRiskWeight
                End If
            Else
                Return 0
            End If

        End Get
    End Property

    Private _RiskLevel As Integer = 0
    Public ReadOnly Property RiskLevel As Integer
        Get

            ' A level loaded from event.csv wins over recomputation, so saved events keep their
            ' grade even if the EventParam tables change; 0 means not loaded.
            If _RiskLevel > 0 Then
                Return _RiskLevel
            End If

            If DriveEventType = emEventType.SpeedGap Then
                ' Graded on the sign of WarnValue, not on Direction: positive gaps against the
                ' acceleration table, negative ones against the negated brake table, highest
                ' threshold first. Example: with AccelSpeedGaps(1) = 10 and (2) = 20 and positive
                ' brake thresholds, +25 gives 3, +15 gives 2 and +5 gives 1.
                If EventParam.AccelSpeedGaps(2) <= WarnValue Then
                    Return 3
                ElseIf EventParam.AccelSpeedGaps(1) <= WarnValue Then
                    Return 2
                ElseIf (EventParam.BrakeSpeedGaps(2) * -1) >= WarnValue Then
                    Return 3
                ElseIf (EventParam.BrakeSpeedGaps(1) * -1) >= WarnValue Then
                    Return 2
                Else
                    Return 1
                End If
            ElseIf DriveEventType = emEventType.GSensor Then
                Dim SubsGSensorGaps() As Double
                If Direction = 1 Then
                    SubsGSensorGaps = EventParam.GSensorXGaps
                ElseIf Direction = 2 Then
                    SubsGSensorGaps = EventParam.GSensorYGaps
                Else
                    SubsGSensorGaps = EventParam.GSensorZGaps
                End If
                ' Compares the magnitude, so a negative change grades the same as a positive one.
                If SubsGSensorGaps(2) <= Math.Abs(WarnValue) Then
                    Return 3
                ElseIf SubsGSensorGaps(1) <= Math.Abs(WarnValue) Then
                    Return 2
                Else
                    Return 1
                End If
            ElseIf DriveEventType = emEventType.SpeedOver Then
                ' WarnValue grows with every record of the run, so a longer run reaches a higher
                ' level even at the same speed.
                If EventParam.SpeedOrverLevels(2) <= WarnValue Then
                    Return 3
                ElseIf EventParam.SpeedOrverLevels(1) <= WarnValue Then
                    Return 2
                Else
                    Return 1
                End If
            Else
                ' Covers the enum default 0 when no type was set.
                Return 0
            End If
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Appends one line to event.csv: type, record time to the second, level, direction, value, max
    ''' speed and count, the order LoadDriveEvents reads by position. Each call adds a line, so
    ''' saving the same events twice gives duplicates on load. A missing folder does nothing and
    ''' write errors are swallowed.
    ''' </summary>
    Public Sub Save(ByVal strSavePath As String)
        If Not Directory.Exists(strSavePath) Then
            Return
        End If
        'パスの正規化
        If strSavePath.Substring(strSavePath.Length - 1) <> "\" Then
            strSavePath &= "\"
        End If
        strSavePath &= "event.csv"

        Dim strLine As String = Nothing
        strLine &= DriveEventType & ","
        ' LoadDriveEvents matches records by exact time, so a record whose DriveTime has a
        ' fractional second is not found again from this text.
        strLine &= DriveLogRecord.DriveTime.ToString("yyyy/MM/dd HH:mm:ss") & ","
        ' The computed level is saved so a reload can pin it in _RiskLevel.
        strLine &= RiskLevel & ","
        strLine &= Direction & ","
        strLine &= WarnValue & ","
        strLine &= MaxSpeed & ","
        strLine &= OverCount


        Try
            Dim oSw As New StreamWriter(strSavePath, True)
            ' LoadDriveEvents splits lines at CR, so the line ends with CR LF on every platform.
            oSw.Write(strLine & vbCrLf)
            oSw.Close()
        Catch ex As Exception

        End Try

    End Sub
#Region "Factory"
    ''' <summary>
    ''' 生成
    ''' </summary>
    ''' <param name="wkDrive"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function CreateDriveEvents(ByVal wkDrive As Drive) As DriveEvent()
        ' Walks all records of all logs as one sequence, so BeforeRecord carries over from the
        ' last record of one log to the first of the next. Speed and G checks need a previous
        ' record and start at the second record; speed-over checks start at the first. Events are
        ' listed in the order they are confirmed, which for speed-over is the record where the run
        ' reaches SpeedOverJudgeCount.
        Dim lstDriveEvents As New List(Of DriveEvent)

        Dim BeforeRecord As DriveLogRecord = Nothing

        ' True while consecutive record pairs keep exceeding the speed thresholds, so one run
        ' yields one SpeedGap event at its first pair.
        Dim IsSpeedGapWarning As Boolean = False
        ' Likewise true during a run of G jumps; wkGSensorDriveEvent is the event of the current
        ' run and is rewritten in place.
        Dim IsGSensorWarning As Boolean = False
        Dim GSensorDirection As Integer = 0

        Dim wkGSensorDriveEvent As DriveEvent = Nothing

        ' Length of the current run of records over LimitSpeed; any record at or below it resets
        ' this to 0.
        Dim SpeedOverCount As Integer

        Dim wkSpeedOverDriveEvent As DriveEvent = Nothing

        For Each wkLog As DriveLog In wkDrive.DriveLogs

            For Each wkRecord As DriveLogRecord In wkLog.DriveLogRecords


                Dim IsSameGPS As Boolean
                Dim GSensorX As Double, GSensorY As Double, GSensorZ As Double
                Dim GSensorValue As Double

                If BeforeRecord IsNot Nothing Then
                    '速度急変イベント
                    IsSameGPS = (wkRecord.GPSStatus And BeforeRecord.GPSStatus)
                    If IsSameGPS Then
                        ' Example: previous speed 40, current 55 and AccelSpeedGaps(0) = 10 give
                        ' an event with Direction 1 and WarnValue 15; 55 then 40 with
                        ' BrakeSpeedGaps(0) = 10 give Direction 2 and WarnValue -15.
                        If wkRecord.Speed - BeforeRecord.Speed >= EventParam.AccelSpeedGaps(0) Or _
                            BeforeRecord.Speed - wkRecord.Speed >= EventParam.BrakeSpeedGaps(0) Then
                            '前回の記録と比較してイベントを検出
                            If IsSpeedGapWarning = False Then
                                Dim wkDriveEvent As New DriveEvent
                                wkDriveEvent.DriveEventType = emEventType.SpeedGap
                                wkDriveEvent.DriveLogRecord = wkRecord
                                wkDriveEvent.Parent = wkDrive
                                If wkRecord.Speed > BeforeRecord.Speed Then
                                    wkDriveEvent.Direction = 1
                                Else
                                    wkDriveEvent.Direction = 2
                                End If
                                wkDriveEvent.WarnValue = wkRecord.Speed - BeforeRecord.Speed
                                lstDriveEvents.Add(wkDriveEvent)
                            End If
                            IsSpeedGapWarning = True
                        Else
                            IsSpeedGapWarning = False
                        End If
                    End If

                    'GSENSORイベント（イベント区間検出次に最も大きなGを記録）
                    GSensorX = wkRecord.GSensorX - BeforeRecord.GSensorX
                    GSensorY = wkRecord.GSensorY - BeforeRecord.GSensorY
                    GSensorZ = wkRecord.GSensorZ - BeforeRecord.GSensorZ
                    ' A record is in a G run when any axis change exceeds that axis's first
                    ' threshold; the axis kept is the one with the largest excess over its own
                    ' threshold, and ties go to the later axis, Y over X and Z over either.
                    If Math.Abs(GSensorX) - EventParam.GSensorXGaps(0) > 0 Or _
                       Math.Abs(GSensorY) - EventParam.GSensorYGaps(0) > 0 Or _
                       Math.Abs(GSensorZ) - EventParam.GSensorZGaps(0) > 0 Then
                        '検出区間と判断し検出軸判断

                        If Math.Abs(GSensorX) - EventParam.GSensorXGaps(0) > Math.Abs(GSensorY) - EventParam.GSensorYGaps(0) Then
                            If Math.Abs(GSensorX) - EventParam.GSensorXGaps(0) > Math.Abs(GSensorZ) - EventParam.GSensorZGaps(0) Then
                                GSensorDirection = 1
                                GSensorValue = GSensorX
                            Else
                                GSensorDirection = 3
                                GSensorValue = GSensorZ
                            End If
                        Else
                            If Math.Abs(GSensorY) - EventParam.GSensorYGaps(0) > Math.Abs(GSensorZ) - EventParam.GSensorZGaps(0) Then
                                GSensorDirection = 2
                                GSensorValue = GSensorY
                            Else
                                GSensorDirection = 3
                                GSensorValue = GSensorZ
                            End If
                        End If

                        Dim IsUpdate As Boolean = False
                        ' Within a run the event moves to a record only on a strictly larger
                        ' magnitude, taking its axis and signed value. Example: changes of 0.3,
                        ' 0.5 and 0.4 in one run leave a single event on the 0.5 record.
                        If IsGSensorWarning = True Then
                            '過去に同区間の検出を行っている
                            If Math.Abs(wkGSensorDriveEvent.WarnValue) < Math.Abs(GSensorValue) Then
                                '過去に計測された値より大きい検出値の場合次に参照される為のインスタンスの最大値を書き換える
                                IsUpdate = True
                            Else
                                'それ以外は参照元の最大値として書きグポイントが正当でない為更新しない
                            End If
                        Else
                            '過去に同区間の検出を行っていない
                            IsUpdate = True
                            ' The event is listed at once and filled by the update below, so later
                            ' updates change the listed object.
                            wkGSensorDriveEvent = New DriveEvent
                            lstDriveEvents.Add(wkGSensorDriveEvent)
                        End If

                        If IsUpdate Then
                            wkGSensorDriveEvent.DriveEventType = emEventType.GSensor
                            wkGSensorDriveEvent.DriveLogRecord = wkRecord
                            wkGSensorDriveEvent.Parent = wkDrive
                            wkGSensorDriveEvent.Direction = GSensorDirection
                            wkGSensorDriveEvent.WarnValue = GSensorValue
                        End If

                        IsGSensorWarning = True
                    Else
                        IsGSensorWarning = False
                    End If
                End If

                '速度超過イベント
                If wkRecord.Speed > EventParam.LimitSpeed Then
                    ' Example: LimitSpeed 80 and SpeedOverJudgeCount 3 with speeds 85, 90, 82 give
                    ' WarnValue 5 + 10 + 2 = 17, MaxSpeed 90 and OverCount 3, listed at the third
                    ' record; a fourth record at 88 raises WarnValue to 25 and OverCount to 4 on
                    ' the same listed event.
                    SpeedOverCount += 1
                    If SpeedOverCount = 1 Then
                        wkSpeedOverDriveEvent = New DriveEvent
                        wkSpeedOverDriveEvent.DriveEventType = emEventType.SpeedOver
                        wkSpeedOverDriveEvent.DriveLogRecord = wkRecord
                        wkSpeedOverDriveEvent.Parent = wkDrive
                    End If
                    wkSpeedOverDriveEvent.WarnValue += wkRecord.Speed - EventParam.LimitSpeed
                    If wkSpeedOverDriveEvent.MaxSpeed < wkRecord.Speed Then wkSpeedOverDriveEvent.MaxSpeed = wkRecord.Speed
                    wkSpeedOverDriveEvent.OverCount = SpeedOverCount

                    ' Listed only when the count equals the judge count exactly, so shorter runs
                    ' are dropped and longer runs are not listed twice.
                    If SpeedOverCount = EventParam.SpeedOverJudgeCount Then
                        lstDriveEvents.Add(wkSpeedOverDriveEvent)
                    End If
                Else
                    SpeedOverCount = 0
                End If

                BeforeRecord = wkRecord

            Next

        Next


        Return lstDriveEvents.ToArray
    End Function
    ''' <summary>
    ''' Rebuilds events from event.csv for a drive whose logs are already loaded; a missing folder
    ''' gives an empty array. Lines with fewer than seven comma-separated fields, such as the piece
    ''' after the final line break, are skipped. A conversion error ends reading but keeps the
    ''' events parsed before it. Parent is not set.
    ''' </summary>
    Public Shared Function LoadDriveEvents(ByVal wkDrive As Drive, ByVal strReadPath As String) As DriveEvent()
        Dim lstDriveEvents As New List(Of DriveEvent)

        If Directory.Exists(strReadPath) = False Then
            Return lstDriveEvents.ToArray
        End If

        'パスの正規化
        If strReadPath.Substring(strReadPath.Length - 1) <> "\" Then strReadPath &= "\"
        strReadPath &= "event.csv"

        Dim strEvents As String = File.ReadAllText(strReadPath)
        Dim strSplitLine() As String
        Dim strSplitWord() As String

        Try
            strSplitLine = strEvents.Split(vbCrLf)
            For Each strLine As String In strSplitLine

                strSplitWord = strLine.Split(",")

                If strSplitWord.Length >= 7 Then

                    Dim wkEvent As New DriveEvent
                    wkEvent.DriveEventType = CInt(strSplitWord(0))

                    Dim DriveTime As Date = CDate(strSplitWord(1))

                    For Each log As DriveLog In wkDrive.DriveLogs
                        For Each rec As DriveLogRecord In log.DriveLogRecords
                            ' Exit For leaves only the inner loop, so later logs are still scanned
                            ' and a match there replaces the earlier one; with no match
                            ' DriveLogRecord stays Nothing.
                            If DriveTime = rec.DriveTime Then
                                wkEvent.DriveLogRecord = rec
                                Exit For
                            End If

                        Next
                    Next
                    ' Writing the private field pins RiskLevel to the saved grade instead of
                    ' recomputing it from WarnValue.
                    wkEvent._RiskLevel = CInt(strSplitWord(2))
                    wkEvent.Direction = CInt(strSplitWord(3))
                    wkEvent.WarnValue = CDbl(strSplitWord(4))
                    wkEvent.MaxSpeed = CInt(strSplitWord(5))
                    wkEvent.OverCount = CInt(strSplitWord(6))
                    lstDriveEvents.Add(wkEvent)

                End If

            Next

        Catch ex As Exception

        End Try

        Return lstDriveEvents.ToArray
    End Function
#End Region
End Class
End Namespace
