' Groups recorder log files on disk into trips. GetLogFiles finds and sorts the log files by name
' pattern, the LoadDriveLog factories wrap each file in a DriveLog and bundle them into Drive
' objects, and each log's Parent is set to the Drive that owns it. The time-based factory splits
' trips by time continuity and fills CarID and DriverID from the folder layout and a driver.xml
' file; the folder-based one builds one trip per numbered subfolder. A drive's start and end come
' from its logs, and its score comes from DriveEvents, which callers assign. SaveInfo and ReadInfo
' persist the driver and pulse settings to drive.txt in a chosen folder.
Imports System.IO
Imports System.Text.RegularExpressions

Namespace LogLoader
Public Class Drive

    ''' <summary>
    ''' Set only by the time-based LoadDriveLog, from the first log of each trip through GetCarID;
    ''' Nothing when the folder layout gives no 6 to 8 digit name.
    ''' </summary>
    Private _CarID As String '車両ID
    ''' <summary>
    ''' Logs in file-name order; stays Nothing until a factory assigns it, and DriveStartTime and
    ''' DriveEndTime read its first and last entries.
    ''' </summary>
    Private _DriveLogs() As DriveLog

    ''' <summary>
    ''' Set by the folder-based LoadDriveLog to the numeric subfolder name the trip was read from;
    ''' stays 0 for trips from the time-based factory.
    ''' </summary>
    Private _Id As Integer
    Public Property Id As Integer
        Get
            Return _Id
        End Get
        Set(ByVal value As Integer)
            _Id = value
        End Set
    End Property

    ''' <summary>
    ''' Filled by the time-based factory from driver.xml, or by ReadInfo; SaveInfo writes it as the
    ''' first comma-separated field.
    ''' </summary>
    Private _DriverID As String '運転者ID
    Public Property DriverID As String
        Get
            Return _DriverID
        End Get
        Set(ByVal value As String)
            _DriverID = value
        End Set
    End Property

    ''' <summary>
    ''' Persisted by SaveInfo and ReadInfo as the second field of drive.txt.
    ''' </summary>
    Private _SpeedPulseBase As Integer
    Public Property SpeedPulseBase() As Integer
        Get
            Return _SpeedPulseBase
        End Get
        Set(ByVal value As Integer)
            _SpeedPulseBase = value
        End Set
    End Property

    Private _IsPulseSpeedUse As Boolean = False
    Public Property IsPulseSpeedUse() As Boolean
        Get
            Return _IsPulseSpeedUse
        End Get
        Set(ByVal value As Boolean)
            _IsPulseSpeedUse = value
        End Set
    End Property
    Private _IsBrakeTurnOver As Boolean = False
    Public Property IsBrakeTurnOver() As Boolean
        Get
            Return _IsBrakeTurnOver
        End Get
        Set(ByVal value As Boolean)
            _IsBrakeTurnOver = value
        End Set
    End Property
    Private _IsWinkerTurnOver As Boolean = False
    Public Property IsWinkerTurnOver() As Boolean
        Get
            Return _IsWinkerTurnOver
        End Get
        Set(ByVal value As Boolean)
            _IsWinkerTurnOver = value
        End Set
    End Property


    ''' <summary>
    ''' Not filled by this class; the DriveEvent factories return arrays of this type. Score
    ''' iterates it, so it must be set before Score is read.
    ''' </summary>
    Private _DriveEvents() As DriveEvent
    Public Property DriveEvents As DriveEvent()
        Get
            Return _DriveEvents
        End Get
        Set(ByVal value As DriveEvent())
            _DriveEvents = value
        End Set
    End Property

    ''' <summary>
    ''' Writes DriverID, SpeedPulseBase and the three flags, in this order, to drive.txt in the
    ''' given folder, replacing an earlier save. ReadInfo reads them back by position, so the
    ''' order must match. Booleans are written as True or False, which CBool accepts. A missing
    ''' folder does nothing, and write errors are swallowed.
    ''' </summary>
    Public Sub SaveInfo(ByVal strSavePath As String)
        If Not Directory.Exists(strSavePath) Then
            Return
        End If
        'パスの正規化
        If strSavePath.Substring(strSavePath.Length - 1) <> "\" Then
            strSavePath &= "\"
        End If
        strSavePath &= "drive.txt"

        Dim strData As String = Nothing
        strData &= DriverID & ","
        strData &= SpeedPulseBase & ","
        strData &= IsPulseSpeedUse & ","
        strData &= IsBrakeTurnOver & ","
        strData &= IsWinkerTurnOver

        Try
            Dim oSw As New StreamWriter(strSavePath, False)
            oSw.Write(strData)
            oSw.Close()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Reads drive.txt from the folder written by SaveInfo and assigns the five fields by position;
    ''' fewer than five fields changes nothing, and extra fields are ignored. SpeedPulseBase is
    ''' converted from text implicitly. A conversion failure is swallowed, but fields assigned
    ''' before it keep their new values: a bad third field leaves DriverID and SpeedPulseBase
    ''' updated and the flags untouched.
    ''' </summary>
    Public Sub ReadInfo(ByVal strReadPath As String)
        If Not Directory.Exists(strReadPath) Then
            Return
        End If
        'パスの正規化
        If strReadPath.Substring(strReadPath.Length - 1) <> "\" Then
            strReadPath &= "\"
        End If
        strReadPath &= "drive.txt"

        ' Trim drops surrounding whitespace and line breaks, so the last flag reaches CBool as
        ' plain True or False.
        Dim strData As String = File.ReadAllText(strReadPath).Trim
        Dim strSplit() As String
        Try
            strSplit = strData.Split(",")
            If strSplit.Length >= 5 Then
                DriverID = strSplit(0)
                SpeedPulseBase = strSplit(1)
                IsPulseSpeedUse = CBool(strSplit(2))
                IsBrakeTurnOver = CBool(strSplit(3))
                IsWinkerTurnOver = CBool(strSplit(4))
            End If

        Catch ex As Exception

        End Try
    End Sub

#Region "Factory"
    ''' <summary>
    ''' Builds trips from every log file under the path, visiting files in GetLogFiles' sorted
    ''' order. A file joins the current trip only when it starts on the same calendar date as the
    ''' previous kept file and within three seconds either way of that file's end; otherwise a new
    ''' Drive starts. Returns Nothing when the file listing throws, and an empty array when no file
    ''' has a recognised recorder type.
    ''' </summary>
    Public Shared Function LoadDriveLog(ByVal strDiriveLogPath As String, Optional ByVal IsReadDeletedFile As Boolean = False) As Drive()

        ' A TimeSpan tick is 100 ns, so 30,000,000 ticks is 3 seconds, and both bounds are
        ' exclusive. Example: previous log ends 10:00:00 and the next starts 10:00:02, gap 2 s,
        ' same trip; a start at 10:00:03 gives exactly 3 s and opens a new trip.
        Dim LimitRangeMin As TimeSpan = New TimeSpan(-30000000)
        Dim LimitRangeMax As TimeSpan = New TimeSpan(30000000)

        Dim lstCorrectFiles() As String = {}

        Try
            lstCorrectFiles = GetLogFiles(strDiriveLogPath, IsReadDeletedFile)
        Catch ex As Exception
            Return Nothing
        End Try

        Dim lstDrives As New List(Of Drive)
        Dim wkDrive As Drive = Nothing

        Dim lstDriveLogs As New List(Of DriveLog)

        For Each strFilePath As String In lstCorrectFiles
            Dim wkDriveLog As New DriveLog(strFilePath)
            ' Skipped files are never added to lstDriveLogs, so the next file is compared with the
            ' last kept log and a skipped file neither joins nor splits a trip.
            If wkDriveLog.DriveRecorderType = DriveLog.emDriveRecorderType.None Then
                Continue For
            End If

            Dim IsSameDrive As Boolean = False
            If wkDrive IsNot Nothing Then
                ' A set wkDrive means lstDriveLogs holds at least the log added on the previous
                ' pass, so the last index is valid. Logs starting on different dates never share a
                ' trip, even when contiguous.
                If lstDriveLogs(lstDriveLogs.Count - 1).LogStartTime.Date _
                    = wkDriveLog.LogStartTime.Date Then
                    Dim TimeGap As TimeSpan = wkDriveLog.LogStartTime - lstDriveLogs(lstDriveLogs.Count - 1).LogEndTime
                    If TimeGap > LimitRangeMin And TimeGap < LimitRangeMax Then
                        IsSameDrive = True
                    End If
                End If
            End If

            If IsSameDrive = False Then
                If wkDrive IsNot Nothing Then
                    ' ToArray copies the list, so the Clear below does not empty the finished
                    ' trip's logs.
                    wkDrive._DriveLogs = lstDriveLogs.ToArray
                End If

                wkDrive = New Drive
                lstDrives.Add(wkDrive)
                lstDriveLogs.Clear()

                ' Car and driver IDs come only from the first log of each trip; later logs of the
                ' same trip are not consulted.
                wkDrive._CarID = GetCarID(wkDriveLog)
                wkDrive.DriverID = GetDriverID(wkDriveLog)
            End If

            wkDriveLog.Parent = wkDrive
            lstDriveLogs.Add(wkDriveLog)

        Next

        ' The loop closes a trip only when the next one starts, so the last open trip is closed
        ' here.
        If wkDrive IsNot Nothing Then
            wkDrive._DriveLogs = lstDriveLogs.ToArray
        End If

        Return lstDrives.ToArray


    End Function
    ''' <summary>
    ''' Loads one trip per numbered subfolder and includes files marked deleted. All files in a
    ''' folder form one trip with no time check. IDs with no folder or no files are dropped, and
    ''' CarID and DriverID are not set.
    ''' </summary>
    Public Shared Function LoadDriveLog(ByVal strDiriveLogPath As String, ByVal DriveLogIds() As Integer) As Drive()

        Dim lstDrives As New List(Of Drive)
        For Each Id As Integer In DriveLogIds
            If Not Directory.Exists(strDiriveLogPath & "\" & Id) Then Continue For

            Dim wkDrive As New Drive
            Dim tmpDriveLogs As New List(Of DriveLog)
            For Each strDriveLogFilePath As String In GetLogFiles(strDiriveLogPath & "\" & Id, True)
                ' Unlike the time-based factory, logs are kept whatever their DriveRecorderType,
                ' None included.
                tmpDriveLogs.Add(New DriveLog(strDriveLogFilePath))
                tmpDriveLogs(tmpDriveLogs.Count - 1).Parent = wkDrive
            Next
            wkDrive.Id = Id
            If tmpDriveLogs.Count > 0 Then
                lstDrives.Add(wkDrive)
                wkDrive._DriveLogs = tmpDriveLogs.ToArray
            End If
        Next

        Return lstDrives.ToArray

    End Function

    ''' <summary>
    ''' Reports whether the path holds a log file with a movie beside it: the log's base name, minus
    ''' one trailing underscore, plus .asf or .mov, in the same folder. Example: 12345678_.txt is
    ''' matched by 12345678.asf. Returns False when the folder is missing, listing fails or no pair
    ''' exists, and True at the first pair found.
    ''' </summary>
    Public Shared Function IsCorrectLogFolder(ByVal strDiriveLogPath As String, Optional ByVal IsReadDeletedFile As Boolean = False) As Boolean
        If Directory.Exists(strDiriveLogPath) = False Then
            Return False
        End If

        Dim strSourceName As String
        Dim strMovieName As String
        Dim lstCorrectFiles() As String = {}
        Try
            lstCorrectFiles = GetLogFiles(strDiriveLogPath, IsReadDeletedFile)
        Catch ex As Exception
            Return False
        End Try
        For Each LogFile As String In lstCorrectFiles
            strSourceName = Path.GetFileNameWithoutExtension(LogFile)
            If strSourceName.EndsWith("_") Then strSourceName = strSourceName.Remove(strSourceName.Length - 1)

            strMovieName = Path.GetDirectoryName(LogFile) & "\" & strSourceName & ".asf"
            If File.Exists(strMovieName) Then
                Return True
            End If
            strMovieName = Path.GetDirectoryName(LogFile) & "\" & strSourceName & ".mov"
            If File.Exists(strMovieName) Then
                Return True
            End If
        Next


        Return False
    End Function

    ''' <summary>
    ''' Lists .txt files whose name ends with six to eight digits before the extension, case
    ''' ignored; with IsReadDeletedFile set, one underscore before .txt is also accepted
    ''' (12345678.txt always, 12345678_.txt only then). The result is sorted as strings, and the
    ''' time-based factory chains consecutive files in this order. Directory errors propagate to the
    ''' caller.
    ''' </summary>
    Private Shared Function GetLogFiles(ByVal strDiriveLogPath As String, Optional ByVal IsReadDeletedFile As Boolean = False) As String()
        Dim lstCorrectFiles As New List(Of String)
        Dim fileExRegex As String = ".txt"
        If IsReadDeletedFile Then
            fileExRegex = "_{0,1}" & fileExRegex
        End If
        ' For a drive root, only top-level folders named by one to eight digits are searched, each
        ' recursively; files directly in the root or in other folders are ignored. Any other path
        ' is searched recursively as a whole.
        If Path.GetPathRoot(strDiriveLogPath) = strDiriveLogPath Then
            'DVD or HDDのルートを選択している場合
            Dim oDi As New DirectoryInfo(strDiriveLogPath)
            For Each di As DirectoryInfo In oDi.GetDirectories
                If Regex.IsMatch(di.Name, "^[0-9]{1,8}$") Then

                    For Each fileName As String In System.IO.Directory.GetFiles(di.FullName, "*.txt", System.IO.SearchOption.AllDirectories)

                        If Regex.IsMatch(Path.GetFileName(fileName), "[0-9]{6,8}(" & fileExRegex & ")$", RegexOptions.IgnoreCase) Then
                            lstCorrectFiles.Add(fileName)
                        End If
                    Next


                End If
            Next
        Else

            For Each fileName As String In System.IO.Directory.GetFiles(strDiriveLogPath, "*.txt", System.IO.SearchOption.AllDirectories)
                If Regex.IsMatch(Path.GetFileName(fileName), "[0-9]{6,8}(" & fileExRegex & ")$", RegexOptions.IgnoreCase) Then
                    lstCorrectFiles.Add(fileName)
                End If
            Next
        End If

        lstCorrectFiles.Sort()

        Return lstCorrectFiles.ToArray
    End Function

    ''' <summary>
    ''' For IR1000 logs the car ID is the name of the folder holding the file; for other logs whose
    ''' folder sits in a regular or protect folder, it is the folder above that, as in
    ''' car\regular\sub\file. The name is kept only if it is 6 to 8 digits; any other layout, a
    ''' failing Parent lookup or a non-matching name yields Nothing.
    ''' </summary>
    Private Shared Function GetCarID(ByVal wkDriveLog As DriveLog) As String

        Dim strCarID As String = Nothing
        Try
            Dim wkDirInfo As New DirectoryInfo(Path.GetDirectoryName(wkDriveLog.DriveLogFilePath))
            If wkDriveLog.DriveRecorderType = DriveLog.emDriveRecorderType.IR1000 Then
                strCarID = wkDirInfo.Name
            ElseIf wkDirInfo.Parent.Name = "regular" Or _
                  wkDirInfo.Parent.Name = "protect" Then
                strCarID = wkDirInfo.Parent.Parent.Name
            End If
        Catch ex As Exception
            Return Nothing
        End Try

        If strCarID <> Nothing Then
            If Regex.IsMatch(strCarID, "^[0-9]{6,8}$", RegexOptions.IgnoreCase) Then

                Return strCarID
            Else
                Return Nothing
            End If

        End If

        Return Nothing
    End Function
    ''' <summary>
    ''' Looks for driver.xml one level above the folder GetCarID uses: the parent of the file's
    ''' folder for IR1000 logs, three levels above it for regular or protect layouts. The id of the
    ''' first driver element that has one is passed through Val and returned as text, so id="0012"
    ''' comes back as 12. A missing file, no such id or a read error gives Nothing, and Finally
    ''' closes the reader on every way out of the Try.
    ''' </summary>
    Private Shared Function GetDriverID(ByVal wkDriveLog As DriveLog) As String
        Dim strDriverID As String = Nothing
        Try
            Dim wkDirInfo As New DirectoryInfo(Path.GetDirectoryName(wkDriveLog.DriveLogFilePath))
            If wkDriveLog.DriveRecorderType = DriveLog.emDriveRecorderType.IR1000 Then
                strDriverID = wkDirInfo.Parent.FullName
            ElseIf wkDirInfo.Parent.Name = "regular" Or _
                  wkDirInfo.Parent.Name = "protect" Then
                strDriverID = wkDirInfo.Parent.Parent.Parent.FullName
            End If
        Catch ex As Exception
            Return Nothing
        End Try

        If strDriverID <> Nothing Then
            Dim wkXMLfile As String = strDriverID & "\driver.xml"
            If File.Exists(wkXMLfile) Then
                Dim reader = System.Xml.XmlReader.Create(wkXMLfile)

                Try

                    While reader.Read()
                        If reader.NodeType = Xml.XmlNodeType.Element And reader.LocalName = "driver" Then
                            If reader.HasAttributes Then
                                For i As Integer = 0 To reader.AttributeCount - 1
                                    reader.MoveToAttribute(i)
                                    If reader.LocalName = "id" Then
                                        Return Val(reader.Value)
                                    End If
                                Next
                            End If
                        End If
                    End While

                    Return Nothing
                Catch ex As Exception
                    Return Nothing
                Finally
                    reader.Close()
                End Try
            End If
        End If

        Return Nothing
    End Function

#End Region

#Region "Properties"


    Public ReadOnly Property CarID As String
        Get
            Return _CarID
        End Get
    End Property

    Public ReadOnly Property DriveLogs As DriveLog()
        Get
            Return _DriveLogs
        End Get
    End Property

    ''' <summary>
    ''' Needs a non-empty DriveLogs; on a Drive made with New and no factory, _DriveLogs is Nothing
    ''' and this throws.
    ''' </summary>
    Public ReadOnly Property DriveStartTime As DateTime
        Get
            Return _DriveLogs(0).LogStartTime
        End Get
    End Property

    Public ReadOnly Property DriveEndTime As DateTime
        Get
            Return _DriveLogs(_DriveLogs.Length - 1).LogEndTime
        End Get
    End Property

    ''' <summary>
    ''' ドライブの評価点
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>10点満点として計算</remarks>
    Public ReadOnly Property Score As Double
        Get
            Dim wkScore As Double
            ' With no events the sum is 0; each event adds its weighted Score.
            For Each wkEvent As DriveEvent In DriveEvents
                wkScore += wkEvent.Score
            Next

            Return wkScore
        End Get
    End Property
#End Region

End Class
End Namespace
