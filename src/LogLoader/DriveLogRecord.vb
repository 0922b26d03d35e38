' Parses one space-separated recorder log line into time, position, G-sensor, speed, winker,
' brake, reverse and pulse values. The parent DriveLog's recorder type decides the unit
' conversions and field positions. A line is kept only when it has at least ten fields, and the
' parent is stored last, so a record with no parent marks a rejected line. Winker, brake, speed
' and distance are worked out on each read from flags on the Drive reached through the parent.
Namespace LogLoader
    Public Class DriveLogRecord
        Dim _DriveTime As Date
        Dim _GPSStatus As Boolean = False
        Dim _LatGps As Double
        Dim _LngGps As Double
        Dim _Lat As Double
        Dim _Lng As Double
        Dim _GSensorX As Double
        Dim _GSensorY As Double
        Dim _GSensorZ As Double
        Dim _Speed As Integer
        Dim _LeftWinkers As Boolean = False
        Dim _RightWinkers As Boolean = False
        Dim _Brake As Boolean = False
        Dim _Back As Boolean = False
        Dim _Pulse As Double

        ''' <summary>
        ''' Used through late binding; Parent.parent resolves to DriveLog.Parent, the owning Drive.
        ''' </summary>
        Dim _Parent As Object


        Public Sub New(ByVal strLogLine As String, ByVal Parent As DriveLog)
            Dim arrLogParts As String() = Split(strLogLine, " ")
            ' With no parent, the line is parsed as type None, which skips the IR1000 conversions.
            Dim enmDriveRecorderType As DriveLog.emDriveRecorderType = Nothing
            If Not (Parent Is Nothing) Then
                enmDriveRecorderType = Parent.DriveRecorderType
            Else
                enmDriveRecorderType = DriveLog.emDriveRecorderType.None
            End If
            ' Lines of nine fields or fewer leave every value at its default and the parent
            ' Nothing; fields 0 and 1 are date and time joined for CDate.
            If arrLogParts.Length > 9 Then
                _DriveTime = CDate((arrLogParts(0) & " " & arrLogParts(1)))
                ' GPS信号の状態
                If (arrLogParts(2) <> "N0000.0000" And arrLogParts(3) <> "E00000.0000") Then
                    _GPSStatus = True
                    ' 座標取得
                    _LatGps = CDbl(arrLogParts(2).Substring(1))
                    _LngGps = CDbl(arrLogParts(3).Substring(1))
                    ' Substring(1) drops the leading letter and dividing by 100 moves the point,
                    ' so N3540.1234 gives 35.401234; types other than IR1000 keep this value.
                    _Lat = _LatGps / 100.0
                    _Lng = _LngGps / 100.0

                    ' IR1000は座標が度分で記録される
                    If enmDriveRecorderType = DriveLog.emDriveRecorderType.IR1000 Then
                        ' Turns the minutes fraction into decimal degrees: 35.40 becomes 35 + 0.40
                        ' * 10 / 6 = 35.6667.
                        _Lat = Math.Floor(_Lat) + ((_Lat - Math.Floor(_Lat)) * 10.0 / 6.0)
                        _Lng = Math.Floor(_Lng) + ((_Lng - Math.Floor(_Lng)) * 10.0 / 6.0)
                    End If
                End If

                ' GSensor
                If enmDriveRecorderType = DriveLog.emDriveRecorderType.IR1000 Then
                    ' Scaled by 1.8, truncated toward zero, then divided by 100: 50 gives 0.9, and
                    ' -37 gives -66.6, then -66, so -0.66.
                    _GSensorX = (Math.Truncate(CDbl(arrLogParts(4)) * 18 / 10) / 100)
                    _GSensorY = (Math.Truncate(CDbl(arrLogParts(5)) * 18 / 10) / 100)
                    _GSensorZ = (Math.Truncate(CDbl(arrLogParts(6)) * 18 / 10) / 100)
                Else
                    _GSensorX = CDbl(arrLogParts(4))
                    _GSensorY = CDbl(arrLogParts(5))
                    _GSensorZ = CDbl(arrLogParts(6))
                End If

                '  GPS計測の速度　単位 Km/h
                _Speed = CInt(arrLogParts(7))

                ' With exactly ten fields, field 8 holds L or R and field 9 the brake. Longer
                ' lines give left and right their own fields 8 and 9 and move the brake to field
                ' 10.
                If arrLogParts.Length < 11 Then
                    ' ウインカー
                    _LeftWinkers = (arrLogParts(8) = "L")
                    _RightWinkers = (arrLogParts(8) = "R")
                    ' ブレーキ
                    _Brake = (arrLogParts(9) = "S")
                Else
                    ' ウインカー
                    _LeftWinkers = (arrLogParts(8) = "L")
                    _RightWinkers = (arrLogParts(9) = "R")
                    ' ブレーキ
                    _Brake = (arrLogParts(10) = "S")

                    ' IR1000 keeps the pulse count in field 11; other types put the reverse flag B
                    ' there and the pulse count in field 12. A missing or non-numeric pulse leaves
                    ' Pulse at 0.
                    If enmDriveRecorderType = DriveLog.emDriveRecorderType.IR1000 Then
                        ' パルス数
                        If arrLogParts.Length >= 12 Then
                            If IsNumeric(arrLogParts(11)) Then
                                _Pulse = CDbl(arrLogParts(11))
                            End If
                        End If
                    Else
                        ' ギアBACK・他
                        If arrLogParts.Length >= 12 Then
                            _Back = (arrLogParts(11) = "B")

                            ' パルス数
                            If arrLogParts.Length >= 13 Then
                                If IsNumeric(arrLogParts(12)) Then
                                    _Pulse = CDbl(arrLogParts(12))
                                End If
                            End If
                        End If
                    End If
                End If
                ' Set only for accepted lines, so DriveLog uses it to tell whether parsing
                ' succeeded.
                _Parent = Parent
            End If
        End Sub

        ReadOnly Property DriveTime() As Date
            Get
                Return _DriveTime
            End Get
        End Property

        ''' <summary>
        ''' -1 when coordinates were read, 0 otherwise.
        ''' </summary>
        ReadOnly Property GPSStatus() As Double
            Get
                Return If(_GPSStatus, -1, 0)
            End Get
        End Property

        ReadOnly Property Lat() As Double
            Get
                Return _Lat
            End Get
        End Property

        ReadOnly Property Lng() As Double
            Get
                Return _Lng
            End Get
        End Property

        ReadOnly Property LatGps() As Double
            Get
                Return _LatGps
            End Get
        End Property

        ReadOnly Property LngGps() As Double
            Get
                Return _LngGps
            End Get
        End Property

        ReadOnly Property GSensorX() As Double
            Get
                Return _GSensorX
            End Get
        End Property

        ReadOnly Property GSensorY() As Double
            Get
                Return _GSensorY
            End Get
        End Property

        ReadOnly Property GSensorZ() As Double
            Get
                Return _GSensorZ
            End Get
        End Property

        ReadOnly Property GPSSpeed() As Integer
            Get
                Return _Speed
            End Get
        End Property

        ''' <summary>
        ''' The owning Drive's IsWinkerTurnOver inverts the stored value on read. RightWinkers flips
        ''' under the same flag, so a record with neither winker then reads as both on.
        ''' </summary>
        ReadOnly Property LeftWinkers() As Boolean
            Get
                If Not (Parent Is Nothing) Then
                    If Not (Parent.parent Is Nothing) Then
                        If CType(Parent.parent, Drive).IsWinkerTurnOver Then
                            Return Not _LeftWinkers
                        End If
                    End If
                End If
                Return _LeftWinkers
            End Get
        End Property

        ReadOnly Property RightWinkers() As Boolean
            Get
                If Not (Parent Is Nothing) Then
                    If Not (Parent.parent Is Nothing) Then

                        If CType(Parent.parent, Drive).IsWinkerTurnOver Then
                            Return Not _RightWinkers
                        End If
                    End If
                End If
                Return _RightWinkers
            End Get
        End Property

        ReadOnly Property Brake() As Boolean
            Get
                If Not (Parent Is Nothing) Then
                    If Not (Parent.parent Is Nothing) Then

                        If CType(Parent.parent, Drive).IsBrakeTurnOver Then
                            Return Not _Brake
                        End If
                    End If
                End If
                Return _Brake
            End Get
        End Property

        ReadOnly Property Back() As Boolean
            Get
                Return _Back
            End Get
        End Property

        ReadOnly Property Pulse() As Double
            Get
                Return _Pulse
            End Get
        End Property

        '単位 Km/h
        ReadOnly Property PulseSpeed() As Double
            Get
                ' With a SpeedPulseBase of 4 and 637 pulses: 637 / (637 * 4) * 3600 = 900. Without
                ' a positive base, a Drive or a parent, the result is -1.
                If Not (Parent Is Nothing) Then
                    If Not (Parent.parent Is Nothing) Then
                        If CType(Parent.parent, Drive).SpeedPulseBase > 0 Then
                            Return _Pulse / (637 * CType(Parent.parent, Drive).SpeedPulseBase) * 3600
                        End If
                    End If
                End If
                Return -1
            End Get
        End Property

        ReadOnly Property Speed() As Double
            Get
                If Not (Parent Is Nothing) Then
                    If Not (Parent.parent Is Nothing) Then
                        ' When IsPulseSpeedUse is set, this returns PulseSpeed even if that is -1
                        ' because the base is not positive.
                        If CType(Parent.parent, Drive).IsPulseSpeedUse Then
                            Return PulseSpeed
                        End If
                    End If
                End If
                Return GPSSpeed
            End Get
        End Property

        ReadOnly Property Distance() As Double
            Get
                If Not (Parent Is Nothing) Then
                    If Not (Parent.parent Is Nothing) Then
                        If CType(Parent.parent, Drive).IsPulseSpeedUse Then
                            ' Kilometres covered in one second at the pulse speed.
                            Return PulseSpeed / 3600
                        End If
                    End If
                End If
                ' VB's / gives a Double, so 36 km/h gives 0.01 km, the distance covered in one
                ' second.
                Return (GPSSpeed / 3600)
            End Get
        End Property

        ReadOnly Property Parent() As Object
            Get
                Return _Parent
            End Get
        End Property
    End Class
End Namespace
