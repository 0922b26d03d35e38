''' <summary>
''' A dialog for choosing a pulses-per-unit value, either from eight fixed options (2, 4, 8, 10, 16,
''' 20, 32, 40) or as a custom number typed into a text box. The public SpeedPulsBase field passes
''' the value both ways. The caller sets it before showing the dialog, Load turns it into a
''' selection, and OK writes the chosen value back and closes with DialogResult.OK. Typing a digit
''' switches the selection to the custom option, and picking that option puts the cursor in the box.
''' </summary>
Public Class EditPulseBaseDialog

    ' 単位パルス回転数
    Public SpeedPulsBase As Integer

    ''' <summary>
    ''' キャンセルボタン押下時
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' SpeedPulsBase is left untouched here, so the caller still holds the value it passed in.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' OKボタン押下時
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' The fixed options are tested in this order and the first checked one wins, so the text
        ' box is ignored whenever any of them is selected.
        If Puls_2.Checked = True Then
            SpeedPulsBase = 2
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
            Exit Sub
        End If
        If Puls_4.Checked = True Then
            SpeedPulsBase = 4
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
            Exit Sub
        End If
        If Puls_8.Checked = True Then
            SpeedPulsBase = 8
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
            Exit Sub
        End If
        If Puls_10.Checked = True Then
            SpeedPulsBase = 10
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
            Exit Sub
        End If
        If Puls_16.Checked = True Then
            SpeedPulsBase = 16
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
            Exit Sub
        End If
        If Puls_20.Checked = True Then
            SpeedPulsBase = 20
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
            Exit Sub
        End If
        If Puls_32.Checked = True Then
            SpeedPulsBase = 32
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
            Exit Sub
        End If
        If Puls_40.Checked = True Then
            SpeedPulsBase = 40
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
            Exit Sub
        End If
        ' This is reached only when none of the eight fixed options is checked; on an error the
        ' dialog stays open and no DialogResult is set.
        If txtSpeedPulsBase.Text.Length = 0 Then
            MessageBox.Show("パルス数をセットしてください。", "パルスの設定", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtSpeedPulsBase.Focus()
            Exit Sub
        End If
        ' The text is compared as a number, so "0" or "000" is refused, and so is pasted text that
        ' is no number; with MaxLength 3, the accepted range is 1 to 999.
        If Not IsNumeric(txtSpeedPulsBase.Text) OrElse txtSpeedPulsBase.Text <= 0 Then
            MessageBox.Show("パルス数をセットしてください。", "パルスの設定", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtSpeedPulsBase.Focus()
            Exit Sub
        End If
        ' The String is converted implicitly to Integer, so for example "025" becomes 25.
        SpeedPulsBase = txtSpeedPulsBase.Text
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub EditPulseBaseDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A value that matches no fixed option, such as 12 or the field's default of 0, selects
        ' the custom option instead.
        If SpeedPulsBase = 2 Then
            Puls_2.Checked = True
        ElseIf SpeedPulsBase = 4 Then
            Puls_4.Checked = True
        ElseIf SpeedPulsBase = 8 Then
            Puls_8.Checked = True
        ElseIf SpeedPulsBase = 10 Then
            Puls_10.Checked = True
        ElseIf SpeedPulsBase = 16 Then
            Puls_16.Checked = True
        ElseIf SpeedPulsBase = 20 Then
            Puls_20.Checked = True
        ElseIf SpeedPulsBase = 32 Then
            Puls_32.Checked = True
        ElseIf SpeedPulsBase = 40 Then
            Puls_40.Checked = True
        Else
            Puls_Original.Checked = True
        End If
        ' The box is filled even when a fixed option matches, so switching to the custom option
        ' starts from the current value.
        txtSpeedPulsBase.Text = SpeedPulsBase
    End Sub

    Private Sub txtSpeedPulsBase_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSpeedPulsBase.KeyPress
        ' An accepted key, Backspace included, also selects the custom option, so that the edited
        ' box is what OK reads.
        If ((e.KeyChar < "0"c) Or ("9"c < e.KeyChar)) And e.KeyChar <> vbBack Then
            ' 数字と削除キー以外の入力は無効に
            e.Handled = True
        Else
            Puls_Original.Checked = True
        End If
    End Sub

    Private Sub Puls_Original_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Puls_Original.Click
        txtSpeedPulsBase.Focus()
    End Sub

    ''' <summary>
    ''' Selecting all the text means the next keystroke replaces the old value rather than appending
    ''' to it.
    ''' </summary>
    Private Sub Puls_Original_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Puls_Original.GotFocus
        txtSpeedPulsBase.SelectAll()
    End Sub
End Class
