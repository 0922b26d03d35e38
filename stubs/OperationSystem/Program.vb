'*******************************************************************************
'   スタブ: 運行管理システム (the operations management system) の代わり
'   ValneLin をイベントモードで起動する前にそのシステムが行う準備だけを、ValneLin 自身の
'   クラスで行う: SysConfig に DataSavePath を登録し、運行番号のフォルダごとに
'   drive.txt と event.csv を書く。
'   使い方: OperationSystem.exe <DataSavePath> <運行番号> [<運行番号> ...]
'*******************************************************************************
Imports Microsoft.Win32
Imports ValneLin.LogLoader

Public Module Program
    Public Function Main(ByVal args() As String) As Integer
        If args.Length < 2 Then
            Console.Error.WriteLine("使い方: OperationSystem.exe <DataSavePath> <運行番号> [<運行番号> ...]")
            Return 1
        End If
        Dim strDataSavePath As String = IO.Path.GetFullPath(args(0))
        Using oRegKey As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\IRecoManager\SysConfig")
            oRegKey.SetValue("DataSavePath", strDataSavePath)
        End Using

        EventParam.Load()
        Dim wkIds() As Integer = args.Skip(1).Select(Function(strId) CInt(strId)).ToArray()
        For Each wkDrive As Drive In Drive.LoadDriveLog(strDataSavePath, wkIds)
            Dim strTripPath As String = IO.Path.Combine(strDataSavePath, CStr(wkDrive.Id))
            wkDrive.DriveEvents = DriveEvent.CreateDriveEvents(wkDrive)
            ' Save appends to event.csv, so the files from an earlier run go first.
            IO.File.Delete(IO.Path.Combine(strTripPath, "drive.txt"))
            IO.File.Delete(IO.Path.Combine(strTripPath, "event.csv"))
            wkDrive.SaveInfo(strTripPath)
            For Each wkEvent As DriveEvent In wkDrive.DriveEvents
                wkEvent.Save(strTripPath)
            Next
            Console.WriteLine("運行番号 " & wkDrive.Id & ": " & wkDrive.DriveLogs.Length & " ファイル, " & wkDrive.DriveEvents.Length & " イベント")
        Next
        Return 0
    End Function
End Module
