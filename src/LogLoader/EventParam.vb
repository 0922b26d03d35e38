' Holds the event-detection thresholds and score weights as shared, process-wide settings, with
' each gap or level set kept as a three-slot array in small, medium, large order. Load fills them
' from the current user's registry, LoadFromObject fills them from any late-bound object with
' matching member names, and Save writes them back to the registry. All three methods overwrite
' array slots in place rather than replacing the arrays, so a caller holding an array reference
' sees the new values. Fractional values pass through the registry as whole-number percentages.
Namespace LogLoader
    Public Class EventParam
        ''' <summary>
        ''' The key sits under HKEY_CURRENT_USER for both Load and Save, so each Windows user has
        ''' separate settings.
        ''' </summary>
        Private Shared Property RegistryPath As String = "Software\IRecoManager\EventParam"
        ''' <summary>
        ''' Defaults stay in effect until Load or LoadFromObject overwrites them; slots 0, 1 and 2
        ''' map to registry names ending in S, M and L.
        ''' </summary>
        Public Shared Property AccelSpeedGaps() As Integer() = New Integer(2) {15, 20, 25}
        Public Shared Property BrakeSpeedGaps() As Integer() = New Integer(2) {10, 15, 20}
        ''' <summary>
        ''' Weights are fractions in memory but are stored as percent, so the default 1 is saved as
        ''' 100.
        ''' </summary>
        Public Shared Property SpeedGapScoreWeight() As Double = 1
        ''' <summary>
        ''' G-sensor gaps are saved as percent and read back divided by 100: 0.75 is saved as 75 and
        ''' loaded as 75 / 100 = 0.75. Precision finer than 0.01 does not survive the round trip.
        ''' </summary>
        Public Shared Property GSensorXGaps() As Double() = New Double(2) {0.6, 0.75, 0.9}
        Public Shared Property GSensorYGaps() As Double() = New Double(2) {0.6, 0.75, 0.9}
        Public Shared Property GSensorZGaps() As Double() = New Double(2) {0.7, 0.85, 1}
        ''' <summary>
        ''' When True, Load and LoadFromObject copy the X gaps into Y and Z, and Save skips writing
        ''' the Y and Z keys.
        ''' </summary>
        Public Shared Property IsGSensorSameValues() As Boolean = False
        Public Shared Property GSensorGapScoreWeight() As Double = 1
        Public Shared Property LimitSpeed() As Integer = 40
        Public Shared Property SpeedOrverScoreWeight() As Double = 1
        Public Shared Property SpeedOverJudgeCount() As Integer = 3
        Public Shared Property SpeedOrverLevels() As Integer() = New Integer(2) {0, 50, 100}
        '''点数設定(1=ポイント大 2=ポイント中 3=ポイント小)
        Public Shared Property ScoreSettings() As Integer() = New Integer(2) {1, 2, 3}

        ''' <summary>
        ''' Reads every setting from the registry and leaves the current values untouched if the key
        ''' or its AccelSpeedGapS value is absent. Any exception is swallowed, so a failure midway
        ''' keeps the fields read before it and leaves the rest unchanged.
        ''' </summary>
        Public Shared Sub Load()
            Try
                ' CreateSubKey opens the key or creates an empty one, so a first run stops at the
                ' marker check below with the defaults intact.
                Dim regKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(RegistryPath, Microsoft.Win32.RegistryKeyPermissionCheck.[Default])
                If regKey Is Nothing Then
                    Return
                End If

                ' AccelSpeedGapS serves as the marker that a save has happened; the other values
                ' are not checked one by one, and a missing one reaches CInt as Nothing, which
                ' gives 0.
                If regKey.GetValue("AccelSpeedGapS") Is Nothing Then
                    '値が存在しない場合
                    regKey.Close()
                    Return
                End If

                AccelSpeedGaps(0) = CInt(regKey.GetValue("AccelSpeedGapS"))
                AccelSpeedGaps(1) = CInt(regKey.GetValue("AccelSpeedGapM"))
                AccelSpeedGaps(2) = CInt(regKey.GetValue("AccelSpeedGapL"))
                BrakeSpeedGaps(0) = CInt(regKey.GetValue("BrakeSpeedGapS"))
                BrakeSpeedGaps(1) = CInt(regKey.GetValue("BrakeSpeedGapM"))
                BrakeSpeedGaps(2) = CInt(regKey.GetValue("BrakeSpeedGapL"))
                ' The stored percent is divided by 100, so a stored 100 becomes a weight of 1.0.
                SpeedGapScoreWeight = CDbl(regKey.GetValue("SpeedGapScoreWeight") / 100)
                GSensorXGaps(0) = CDbl(regKey.GetValue("GSensorXGapS") / 100)
                GSensorXGaps(1) = CDbl(regKey.GetValue("GSensorXGapM") / 100)
                GSensorXGaps(2) = CDbl(regKey.GetValue("GSensorXGapL") / 100)
                ' CBool maps any nonzero stored number to True and 0 to False.
                IsGSensorSameValues = CBool(regKey.GetValue("IsGSensorSameValues"))
                ' The Y and Z keys are not read in this branch because Save does not write them
                ' while the flag is set, so they may hold older values.
                If IsGSensorSameValues Then
                    GSensorYGaps(0) = GSensorXGaps(0)
                    GSensorYGaps(1) = GSensorXGaps(1)
                    GSensorYGaps(2) = GSensorXGaps(2)
                    GSensorZGaps(0) = GSensorXGaps(0)
                    GSensorZGaps(1) = GSensorXGaps(1)
                    GSensorZGaps(2) = GSensorXGaps(2)
                Else
                    GSensorYGaps(0) = CDbl(regKey.GetValue("GSensorYGapS") / 100)
                    GSensorYGaps(1) = CDbl(regKey.GetValue("GSensorYGapM") / 100)
                    GSensorYGaps(2) = CDbl(regKey.GetValue("GSensorYGapL") / 100)
                    GSensorZGaps(0) = CDbl(regKey.GetValue("GSensorZGapS") / 100)
                    GSensorZGaps(1) = CDbl(regKey.GetValue("GSensorZGapM") / 100)
                    GSensorZGaps(2) = CDbl(regKey.GetValue("GSensorZGapL") / 100)
                End If
                GSensorGapScoreWeight = CDbl(regKey.GetValue("GSensorGapScoreWeight") / 100)
                LimitSpeed = CInt(regKey.GetValue("LimitSpeed"))
                SpeedOverJudgeCount = CInt(regKey.GetValue("SpeedOverJudgeCount"))
                SpeedOrverLevels(0) = CInt(regKey.GetValue("SpeedOrverLevelS"))
                SpeedOrverLevels(1) = CInt(regKey.GetValue("SpeedOrverLevelM"))
                SpeedOrverLevels(2) = CInt(regKey.GetValue("SpeedOrverLevelL"))
                SpeedOrverScoreWeight = CDbl(regKey.GetValue("SpeedOrverScoreWeight") / 100)
                ScoreSettings(0) = CInt(regKey.GetValue("ScoreSettingS"))
                ScoreSettings(1) = CInt(regKey.GetValue("ScoreSettingM"))
                ScoreSettings(2) = CInt(regKey.GetValue("ScoreSettingL"))
                regKey.Close()
            Catch ex As Exception
                'エラーは無視
            End Try
        End Sub

        ''' <summary>
        ''' Copies every setting from an object through late binding, so any type exposing these
        ''' member names works. Values are taken as already scaled fractions, not percent, unlike
        ''' Load. There is no exception handling, so a missing member or an unconvertible value
        ''' throws after the earlier fields have been overwritten. Nothing is persisted until Save
        ''' is called.
        ''' </summary>
        Public Shared Sub LoadFromObject(objCompany As Object)
            AccelSpeedGaps(0) = CInt(objCompany.AccelSpeedGapS)
            AccelSpeedGaps(1) = CInt(objCompany.AccelSpeedGapM)
            AccelSpeedGaps(2) = CInt(objCompany.AccelSpeedGapL)
            BrakeSpeedGaps(0) = CInt(objCompany.BrakeSpeedGapS)
            BrakeSpeedGaps(1) = CInt(objCompany.BrakeSpeedGapM)
            BrakeSpeedGaps(2) = CInt(objCompany.BrakeSpeedGapL)
            SpeedGapScoreWeight = CDbl(objCompany.SpeedGapScoreWeight)
            GSensorXGaps(0) = CDbl(objCompany.GSensorXGapS)
            GSensorXGaps(1) = CDbl(objCompany.GSensorXGapM)
            GSensorXGaps(2) = CDbl(objCompany.GSensorXGapL)
            IsGSensorSameValues = CBool(objCompany.IsGSensorSameValues)
            ' As in Load, the object's Y and Z members are never accessed when the flag is set.
            If IsGSensorSameValues Then
                GSensorYGaps(0) = GSensorXGaps(0)
                GSensorYGaps(1) = GSensorXGaps(1)
                GSensorYGaps(2) = GSensorXGaps(2)
                GSensorZGaps(0) = GSensorXGaps(0)
                GSensorZGaps(1) = GSensorXGaps(1)
                GSensorZGaps(2) = GSensorXGaps(2)
            Else
                GSensorYGaps(0) = CDbl(objCompany.GSensorYGapS)
                GSensorYGaps(1) = CDbl(objCompany.GSensorYGapM)
                GSensorYGaps(2) = CDbl(objCompany.GSensorYGapL)
                GSensorZGaps(0) = CDbl(objCompany.GSensorZGapS)
                GSensorZGaps(1) = CDbl(objCompany.GSensorZGapM)
                GSensorZGaps(2) = CDbl(objCompany.GSensorZGapL)
            End If
            GSensorGapScoreWeight = CDbl(objCompany.GSensorGapScoreWeight)
            LimitSpeed = CInt(objCompany.LimitSpeed)
            SpeedOverJudgeCount = CInt(objCompany.SpeedOverJudgeCount)
            SpeedOrverLevels(0) = CInt(objCompany.SpeedOrverLevelS)
            SpeedOrverLevels(1) = CInt(objCompany.SpeedOrverLevelM)
            SpeedOrverLevels(2) = CInt(objCompany.SpeedOrverLevelL)
            SpeedOrverScoreWeight = CDbl(objCompany.SpeedOrverScoreWeight)
            ScoreSettings(0) = CInt(objCompany.ScoreSettingS)
            ScoreSettings(1) = CInt(objCompany.ScoreSettingM)
            ScoreSettings(2) = CInt(objCompany.ScoreSettingL)
        End Sub

        ''' <summary>
        ''' Writes every setting as a DWord under RegistryPath, multiplying weights and G-sensor
        ''' gaps by 100 so fractions fit an integer value. Any failure shows an error dialog instead
        ''' of propagating to the caller.
        ''' </summary>
        Public Shared Sub [Save]()
            Try
                ' The key is opened writable, and CreateSubKey makes it if it does not exist yet.
                Dim regKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(RegistryPath, True)
                If regKey Is Nothing Then
                    regKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(RegistryPath)
                End If
                regKey.SetValue("AccelSpeedGapS", AccelSpeedGaps(0), Microsoft.Win32.RegistryValueKind.[DWord])
                regKey.SetValue("AccelSpeedGapM", AccelSpeedGaps(1), Microsoft.Win32.RegistryValueKind.[DWord])
                regKey.SetValue("AccelSpeedGapL", AccelSpeedGaps(2), Microsoft.Win32.RegistryValueKind.[DWord])
                regKey.SetValue("BrakeSpeedGapS", BrakeSpeedGaps(0), Microsoft.Win32.RegistryValueKind.[DWord])
                regKey.SetValue("BrakeSpeedGapM", BrakeSpeedGaps(1), Microsoft.Win32.RegistryValueKind.[DWord])
                regKey.SetValue("BrakeSpeedGapL", BrakeSpeedGaps(2), Microsoft.Win32.RegistryValueKind.[DWord])
                ' For example, a weight of 0.8 is written as 80, and Load turns it back into 0.8.
                regKey.SetValue("SpeedGapScoreWeight", SpeedGapScoreWeight * 100, Microsoft.Win32.RegistryValueKind.[DWord])
                regKey.SetValue("GSensorXGapS", GSensorXGaps(0) * 100, Microsoft.Win32.RegistryValueKind.[DWord])
                regKey.SetValue("GSensorXGapM", GSensorXGaps(1) * 100, Microsoft.Win32.RegistryValueKind.[DWord])
                regKey.SetValue("GSensorXGapL", GSensorXGaps(2) * 100, Microsoft.Win32.RegistryValueKind.[DWord])
                ' Stored as a DWord so that Load can read it back through CBool.
                regKey.SetValue("IsGSensorSameValues", IsGSensorSameValues, Microsoft.Win32.RegistryValueKind.[DWord])
                ' While the flag is set, the Y and Z keys keep whatever was last written, and Load
                ' ignores them in that case.
                If Not IsGSensorSameValues Then
                    regKey.SetValue("GSensorYGapS", GSensorYGaps(0) * 100, Microsoft.Win32.RegistryValueKind.[DWord])
                    regKey.SetValue("GSensorYGapM", GSensorYGaps(1) * 100, Microsoft.Win32.RegistryValueKind.[DWord])
                    regKey.SetValue("GSensorYGapL", GSensorYGaps(2) * 100, Microsoft.Win32.RegistryValueKind.[DWord])
                    regKey.SetValue("GSensorZGapS", GSensorZGaps(0) * 100, Microsoft.Win32.RegistryValueKind.[DWord])
                    regKey.SetValue("GSensorZGapM", GSensorZGaps(1) * 100, Microsoft.Win32.RegistryValueKind.[DWord])
                    regKey.SetValue("GSensorZGapL", GSensorZGaps(2) * 100, Microsoft.Win32.RegistryValueKind.[DWord])
                End If
                regKey.SetValue("GSensorGapScoreWeight", GSensorGapScoreWeight * 100, Microsoft.Win32.RegistryValueKind.[DWord])
                regKey.SetValue("LimitSpeed", LimitSpeed, Microsoft.Win32.RegistryValueKind.[DWord])
                regKey.SetValue("SpeedOverJudgeCount", SpeedOverJudgeCount, Microsoft.Win32.RegistryValueKind.[DWord])
                regKey.SetValue("SpeedOrverLevelS", SpeedOrverLevels(0), Microsoft.Win32.RegistryValueKind.[DWord])
                regKey.SetValue("SpeedOrverLevelM", SpeedOrverLevels(1), Microsoft.Win32.RegistryValueKind.[DWord])
                regKey.SetValue("SpeedOrverLevelL", SpeedOrverLevels(2), Microsoft.Win32.RegistryValueKind.[DWord])
                regKey.SetValue("SpeedOrverScoreWeight", SpeedOrverScoreWeight * 100, Microsoft.Win32.RegistryValueKind.[DWord])
                regKey.SetValue("ScoreSettingS", ScoreSettings(0), Microsoft.Win32.RegistryValueKind.[DWord])
                regKey.SetValue("ScoreSettingM", ScoreSettings(1), Microsoft.Win32.RegistryValueKind.[DWord])
                regKey.SetValue("ScoreSettingL", ScoreSettings(2), Microsoft.Win32.RegistryValueKind.[DWord])
                regKey.Close()
            Catch ex As Exception
                ' The message says that writing to the registry failed. The dialog blocks until
                ' dismissed, and the caller gets no other signal of the failure.
                MessageBox.Show("レジストリの書き込みに失敗しました。", "レジストリの読み込み", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End Sub
    End Class
End Namespace
