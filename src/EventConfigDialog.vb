''' <summary>
''' A modal dialog for editing the event-detection settings held in LogLoader.EventParam. On load it
''' reloads those settings from storage and copies them into the controls. On OK it copies the
''' controls back and calls Save. Set ShowMode and AuthLevel before the form is shown, because the
''' Load handler reads them to decide which groups are disabled or which weight fields are hidden.
''' Each tiered setting is a three-element array whose indexes 0, 1 and 2 map to the S, M and L
''' controls.
''' </summary>
Public Class EventConfigDialog

    ''' <summary>
    ''' NormalMode applies the AuthLevel check at load. Any other value, such as ViewerMode, skips
    ''' that check and hides the three score-weight labels and inputs instead.
    ''' </summary>
    Public Enum emShowMode
        NormalMode          '通常モード
        ViewerMode          'ビューアーモード
    End Enum

    ''' <summary>表示モード</summary>
    Public Property ShowMode As emShowMode

    ''' <summary>
    ''' Only 0 is treated specially: it disables the edit groups at load and makes OK close without
    ''' saving. The default of -1 behaves like full permission.
    ''' </summary>
    Public Property AuthLevel As Integer = -1

    ''' <summary>
    ''' 画面読み込み
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub EventConfigDialog_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' 設定情報読み込み
        LogLoader.EventParam.Load()

        ' 急加速
        txtAccelSpeedGapS.Value = LogLoader.EventParam.AccelSpeedGaps(0)
        txtAccelSpeedGapM.Value = LogLoader.EventParam.AccelSpeedGaps(1)
        txtAccelSpeedGapL.Value = LogLoader.EventParam.AccelSpeedGaps(2)

        ' 急減速
        txtBrakeSpeedGapS.Value = LogLoader.EventParam.BrakeSpeedGaps(0)
        txtBrakeSpeedGapM.Value = LogLoader.EventParam.BrakeSpeedGaps(1)
        txtBrakeSpeedGapL.Value = LogLoader.EventParam.BrakeSpeedGaps(2)
        txtSpeedGapScoreWeight.Value = LogLoader.EventParam.SpeedGapScoreWeight

        ' X軸
        txtGSensorXGapS.Value = LogLoader.EventParam.GSensorXGaps(0)
        txtGSensorXGapM.Value = LogLoader.EventParam.GSensorXGaps(1)
        txtGSensorXGapL.Value = LogLoader.EventParam.GSensorXGaps(2)
        ' Setting Checked raises CheckedChanged only when the value differs from the control's
        ' current state, so the Y and Z groups are toggled here only in that case; otherwise they
        ' keep their designer state.
        chkGSensorSameValues.Checked = LogLoader.EventParam.IsGSensorSameValues

        ' Y軸
        txtGSensorYGapS.Value = LogLoader.EventParam.GSensorYGaps(0)
        txtGSensorYGapM.Value = LogLoader.EventParam.GSensorYGaps(1)
        txtGSensorYGapL.Value = LogLoader.EventParam.GSensorYGaps(2)

        ' Z軸
        txtGSensorZGapS.Value = LogLoader.EventParam.GSensorZGaps(0)
        txtGSensorZGapM.Value = LogLoader.EventParam.GSensorZGaps(1)
        txtGSensorZGapL.Value = LogLoader.EventParam.GSensorZGaps(2)

        txtGSensorGapScoreWeight.Value = LogLoader.EventParam.GSensorGapScoreWeight

        ' 速度オーバー
        txtLimitSpeed.Value = LogLoader.EventParam.LimitSpeed
        txtSpeedOverJudgeCount.Value = LogLoader.EventParam.SpeedOverJudgeCount
        txtSpeedOrverScoreWeight.Value = LogLoader.EventParam.SpeedOrverScoreWeight

        ' 速度オーバーレベル
        txtSpeedOrverLevelS.Value = LogLoader.EventParam.SpeedOrverLevels(0)
        txtSpeedOrverLevelM.Value = LogLoader.EventParam.SpeedOrverLevels(1)
        txtSpeedOrverLevelL.Value = LogLoader.EventParam.SpeedOrverLevels(2)

        txtScoreSettingS.Value = LogLoader.EventParam.ScoreSettings(0)
        txtScoreSettingM.Value = LogLoader.EventParam.ScoreSettings(1)
        txtScoreSettingL.Value = LogLoader.EventParam.ScoreSettings(2)

        ' In ViewerMode the groups stay enabled whatever AuthLevel is, so any read-only behaviour
        ' there comes from the OK handler's AuthLevel check.
        If (Me.ShowMode = emShowMode.NormalMode) Then
            If (Me.AuthLevel = 0) Then
                ' 一般権限以下の場合
                gbSpeedGap.Enabled = False
                gbGSensor.Enabled = False
                gbSpeedOver.Enabled = False
                gbScore.Enabled = False
            End If
        Else
            lblGSensorGapScoreWeight.Visible = False
            lblSpeedGapScoreWeight.Visible = False
            lblSpeedOrverScoreWeight.Visible = False
            txtGSensorGapScoreWeight.Visible = False
            txtSpeedGapScoreWeight.Visible = False
            txtSpeedOrverScoreWeight.Visible = False
        End If


    End Sub

    ''' <summary>
    ''' キャンセルボタンクリック
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        ' Nothing is written back, so EventParam keeps the values reloaded in the Load handler.
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    ''' <summary>
    ''' OKボタンクリック
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click

        ' This check ignores ShowMode, so AuthLevel 0 discards edits in either mode. DialogResult
        ' is not set to OK, so a caller using ShowDialog will not see OK.
        If (AuthLevel = 0) Then
            Close()
            Exit Sub
        End If

        ' 急加速
        LogLoader.EventParam.AccelSpeedGaps(0) = CType(txtAccelSpeedGapS.Value, Integer)
        ' NumericUpDown.Value is Decimal, and CType to Integer rounds to nearest with ties to
        ' even, so 2.5 would be stored as 2 and 3.5 as 4.
        LogLoader.EventParam.AccelSpeedGaps(1) = CType(txtAccelSpeedGapM.Value, Integer)
        LogLoader.EventParam.AccelSpeedGaps(2) = CType(txtAccelSpeedGapL.Value, Integer)

        ' 急減速
        LogLoader.EventParam.BrakeSpeedGaps(0) = CType(txtBrakeSpeedGapS.Value, Integer)
        LogLoader.EventParam.BrakeSpeedGaps(1) = CType(txtBrakeSpeedGapM.Value, Integer)
        LogLoader.EventParam.BrakeSpeedGaps(2) = CType(txtBrakeSpeedGapL.Value, Integer)

        LogLoader.EventParam.SpeedGapScoreWeight = CType(txtSpeedGapScoreWeight.Value, Double)

        ' X軸
        LogLoader.EventParam.GSensorXGaps(0) = CType(txtGSensorXGapS.Value, Double)
        LogLoader.EventParam.GSensorXGaps(1) = CType(txtGSensorXGapM.Value, Double)
        LogLoader.EventParam.GSensorXGaps(2) = CType(txtGSensorXGapL.Value, Double)
        ' The Y and Z arrays are still written from their own inputs when this flag is set; the
        ' flag is stored alongside them rather than replacing them.
        LogLoader.EventParam.IsGSensorSameValues = chkGSensorSameValues.Checked

        ' Y軸
        LogLoader.EventParam.GSensorYGaps(0) = CType(txtGSensorYGapS.Value, Double)
        LogLoader.EventParam.GSensorYGaps(1) = CType(txtGSensorYGapM.Value, Double)
        LogLoader.EventParam.GSensorYGaps(2) = CType(txtGSensorYGapL.Value, Double)


        ' Z軸
        LogLoader.EventParam.GSensorZGaps(0) = CType(txtGSensorZGapS.Value, Double)
        LogLoader.EventParam.GSensorZGaps(1) = CType(txtGSensorZGapM.Value, Double)
        LogLoader.EventParam.GSensorZGaps(2) = CType(txtGSensorZGapL.Value, Double)
        LogLoader.EventParam.GSensorGapScoreWeight = CType(txtGSensorGapScoreWeight.Value, Double)

        ' 速度オーバー
        LogLoader.EventParam.LimitSpeed = CType(txtLimitSpeed.Value, Integer)
        LogLoader.EventParam.SpeedOverJudgeCount = CType(txtSpeedOverJudgeCount.Value, Integer)
        LogLoader.EventParam.SpeedOrverScoreWeight = CType(txtSpeedOrverScoreWeight.Value, Double)

        ' 速度オーバーレベル
        LogLoader.EventParam.SpeedOrverLevels(0) = CType(txtSpeedOrverLevelS.Value, Integer)
        LogLoader.EventParam.SpeedOrverLevels(1) = CType(txtSpeedOrverLevelM.Value, Integer)
        LogLoader.EventParam.SpeedOrverLevels(2) = CType(txtSpeedOrverLevelL.Value, Integer)


        ' 減点数
        LogLoader.EventParam.ScoreSettings(0) = CType(txtScoreSettingS.Value, Integer)
        LogLoader.EventParam.ScoreSettings(1) = CType(txtScoreSettingM.Value, Integer)
        LogLoader.EventParam.ScoreSettings(2) = CType(txtScoreSettingL.Value, Integer)

        ' Save runs only after every field has been assigned. If it throws, the in-memory
        ' EventParam already holds the new values and the dialog stays open.
        LogLoader.EventParam.Save()
        DialogResult = System.Windows.Forms.DialogResult.OK
        Close()

    End Sub

    ''' <summary>
    ''' Checking the box disables the Y and Z groups so that only the X-axis inputs stay editable;
    ''' unchecking enables them again.
    ''' </summary>
    Private Sub chkGSensorSameValues_CheckedChanged(sender As Object, e As EventArgs) Handles chkGSensorSameValues.CheckedChanged
        grpGSensorY.Enabled = Not chkGSensorSameValues.Checked
        grpGSensorZ.Enabled = Not chkGSensorSameValues.Checked
    End Sub
End Class
