' Loads one drive recorder log and its matching movie file, turning each valid log line into a
' DriveLogRecord. The constructor works out the movie path from the log name. It checks for an
' .asf file and then a .mov file to set the recorder type. It parses the log only after that,
' because each record reads that type from this object while it is built. Records keep this object
' as their parent and reach the owning Drive through Parent, so that Drive's flags apply when
' record values are read.
Imports System.IO

Namespace LogLoader
    Public Class DriveLog

        ''' <summary>
        ''' None means no movie of non-zero size was found, and the constructor then reads no
        ''' records.
        ''' </summary>
        Public Enum emDriveRecorderType
            None = 0
            IR1000
            IR2000
        End Enum

        Dim _DriveLogFilePath As String
        Dim _DriveMovieFilePath As String
        Dim _DriveRecorderType As emDriveRecorderType = emDriveRecorderType.None
        ''' <summary>
        ''' Stays Nothing unless a non-empty movie was found; otherwise it holds the accepted
        ''' records in file order.
        ''' </summary>
        Dim _DriveLogRecords() As DriveLogRecord
        ''' <summary>
        ''' The constructor does not set this, so callers must assign it before record properties
        ''' can apply the Drive's turn-over and pulse flags.
        ''' </summary>
        Dim _Parent As Drive

        Public Enum emSoundLoadState
            UnLoad = 0
            Loading
            Loaded
        End Enum

        ''' <summary>
        ''' Only stored here; nothing in this class reads or changes it.
        ''' </summary>
        Dim _SoundLoadState As emSoundLoadState
        Dim _SoundTempFilePath As String

        Public Sub New(ByVal strDriveLogFileName As String)

            ' FileInfo.Length throws when the log does not exist, so a missing log fails the
            ' constructor; an empty log leaves every field at its default.
            Dim objDriveLogFileName As New FileInfo(strDriveLogFileName)

            If objDriveLogFileName.Length > 0 Then
                _DriveLogFilePath = strDriveLogFileName

                ' Example: "abc_.log" has the extension ".log", so the base name becomes "abc".
                ' Only the trailing extension and underscore are removed.
                Dim strDriveMovieFileBaseName As String = Path.GetFileNameWithoutExtension(objDriveLogFileName.Name)
                ' Names with no underscore before the extension, such as "abc.log", keep their base.
                If strDriveMovieFileBaseName.EndsWith("_") Then strDriveMovieFileBaseName = strDriveMovieFileBaseName.Remove(strDriveMovieFileBaseName.Length - 1)
                ' Joined with a backslash, so C:\drive\abc_.log is paired with C:\drive\abc.asf.
                _DriveMovieFilePath = objDriveLogFileName.DirectoryName & "\" & strDriveMovieFileBaseName & ".asf"

                If System.IO.File.Exists(_DriveMovieFilePath) Then
                    _DriveRecorderType = emDriveRecorderType.IR1000
                Else
                    ' If neither file exists, the type stays None but this .mov path remains in
                    ' DriveMovieFilePath.
                    _DriveMovieFilePath = objDriveLogFileName.DirectoryName & "\" & strDriveMovieFileBaseName & ".mov"
                    If System.IO.File.Exists(_DriveMovieFilePath) Then
                        _DriveRecorderType = emDriveRecorderType.IR2000
                    End If
                End If

                ' ムービーログがある場合
                If DriveRecorderType <> emDriveRecorderType.None Then
                    Dim objLogEntries As New List(Of DriveLogRecord)
                    Dim objMovieFileName As New FileInfo(_DriveMovieFilePath)
                    ' ムービーファイルのサイズが０の場合は切り捨てる。
                    If objMovieFileName.Length > 0 Then
                        ' Lines with too few fields come back without a parent and are dropped. A
                        ' bad date or number in a full-length line throws out of the constructor,
                        ' after Finally closes the reader.
                        Dim objLogReader As New StreamReader(strDriveLogFileName)
                        Try
                            While objLogReader.EndOfStream = False
                                Dim objLogEntry As New DriveLogRecord(objLogReader.ReadLine(), Me)
                                If Not (objLogEntry.Parent Is Nothing) Then
                                    ' フォーマット不一致のログは除く
                                    objLogEntries.Add(objLogEntry)
                                End If
                            End While
                            ' If every line is rejected, this is an empty array rather than
                            ' Nothing.
                            _DriveLogRecords = objLogEntries.ToArray()
                        Finally
                            objLogReader.Close()
                        End Try
                    Else
                        ' ムービーのサイズがゼロの場合はムービー無として扱う
                        _DriveRecorderType = emDriveRecorderType.None
                        _DriveMovieFilePath = Nothing
                    End If
                End If
            End If
        End Sub

        ''' <summary>
        ''' Nothing when no records were read, so callers must check before indexing.
        ''' </summary>
        ReadOnly Property DriveLogRecords() As DriveLogRecord()
            Get
                Return _DriveLogRecords
            End Get
        End Property

        Property DriveLogFilePath() As String
            Get
                Return _DriveLogFilePath
            End Get
            Set(ByVal value As String)
                _DriveLogFilePath = value
            End Set
        End Property

        Property DriveMovieFilePath() As String
            Get
                Return _DriveMovieFilePath
            End Get
            Set(ByVal value As String)
                _DriveMovieFilePath = value
            End Set
        End Property

        ReadOnly Property DriveRecorderType() As emDriveRecorderType
            Get
                Return _DriveRecorderType
            End Get
        End Property

        ''' <summary>
        ''' Relies on the log lines being in time order. An empty log, or one whose records were
        ''' never read, gives MinValue here and MaxValue for LogEndTime.
        ''' </summary>
        ReadOnly Property LogStartTime() As Date
            Get
                If _DriveLogRecords IsNot Nothing AndAlso _DriveLogRecords.Length > 0 Then
                    Return _DriveLogRecords(0).DriveTime
                Else
                    Return Date.MinValue
                End If
            End Get
        End Property

        ReadOnly Property LogEndTime() As Date
            Get
                If _DriveLogRecords IsNot Nothing AndAlso _DriveLogRecords.Length > 0 Then
                    Return _DriveLogRecords(_DriveLogRecords.Length - 1).DriveTime
                Else
                    Return Date.MaxValue
                End If
            End Get
        End Property

        ''' <summary>
        ''' Record properties cast this to Drive, so it must hold a Drive or Nothing.
        ''' </summary>
        Property Parent() As Drive
            Get
                Return _Parent
            End Get
            Set(ByVal value As Drive)
                _Parent = value
            End Set
        End Property

        Property SoundLoadState() As emSoundLoadState
            Get
                Return _SoundLoadState
            End Get
            Set(ByVal value As emSoundLoadState)
                _SoundLoadState = value
            End Set
        End Property

        Property SoundTempFilePath() As String
            Get
                Return _SoundTempFilePath
            End Get
            Set(ByVal value As String)
                _SoundTempFilePath = value
            End Set
        End Property


    End Class
End Namespace
