' Edits the application's user settings through a dialog. Load copies each stored setting into its
' control. OK validates the pulse count, writes every control back to My.Settings and saves.
' Cancel closes without writing, so folder picks and typed text are kept only when OK succeeds.
Imports System.Windows.Forms
Public Class OptionDialog

    Private Sub OptionDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmbDefaultSpeedPulseBase.Text = My.Settings.DefaultSpeedPulseBase
        ' SpeedType is stored 1-based while the combo index is 0-based, so a stored 2 selects the
        ' second item; OK adds the 1 back.
        cmbSpeedType.SelectedIndex = My.Settings.SpeedType - 1
        numAlertBackwardSecond.Value = My.Settings.AlertBackwardSecond
        chkAutoPulseSet.Checked = My.Settings.AutoPuleSet
        txtSaveDataDir.Text = My.Settings.DefaultDataDirectory
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If cmbDefaultSpeedPulseBase.Text.Length = 0 Then
            MessageBox.Show("パルス数をセットしてください。", "パルスの設定", MessageBoxButtons.OK, MessageBoxIcon.Error)
            cmbDefaultSpeedPulseBase.Focus()
            Return
        ElseIf Not IsNumeric(cmbDefaultSpeedPulseBase.Text) OrElse CDbl(cmbDefaultSpeedPulseBase.Text) <= 0 Then
            MessageBox.Show("パルス数をセットしてください。", "パルスの設定", MessageBoxButtons.OK, MessageBoxIcon.Error)
            cmbDefaultSpeedPulseBase.Focus()
            Return
        End If
        My.Settings.AlertBackwardSecond = CInt(numAlertBackwardSecond.Value)
        My.Settings.SpeedType = cmbSpeedType.SelectedIndex + 1
        My.Settings.DefaultSpeedPulseBase = CInt(cmbDefaultSpeedPulseBase.Text)
        My.Settings.AutoPuleSet = chkAutoPulseSet.Checked
        My.Settings.DefaultDataDirectory = txtSaveDataDir.Text
        ' Without Save the new values would last only for this session.
        My.Settings.Save()

        ' DialogResult lets the code that called ShowDialog tell OK from Cancel.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmbDefaultSpeedPulseBase_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbDefaultSpeedPulseBase.KeyPress
        ' Lets only digits and Backspace through, so a minus sign or decimal point cannot be
        ' typed; pasted text still meets the OK check.
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' 保存先フォルダの選択: the chosen folder goes into the box, and OK saves it.
    ''' </summary>
    Private Sub btnOpenFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenFolder.Click
        Using objFolderBrowserDialog As New FolderBrowserDialog
            If objFolderBrowserDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                txtSaveDataDir.Text = objFolderBrowserDialog.SelectedPath
            End If
        End Using
    End Sub

    Private Sub cmbDefaultSpeedPulseBase_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDefaultSpeedPulseBase.SelectedIndexChanged

    End Sub
End Class
