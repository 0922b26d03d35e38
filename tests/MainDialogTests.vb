Imports Microsoft.Win32

Public Class MainDialogTests
    Inherits MainTestBase

    ''' <summary>
    ''' Reads the form's private Drives field on every access, so each assertion sees the array the
    ''' form holds at that moment.
    ''' </summary>
    Private ReadOnly Property Drives As Drive()
        Get
            Return GetPrivate(frm, "Drives")
        End Get
    End Property

    ' The speed source menu and the pulse base dialog (presets, own value, empty, 0 or
    ' pasted text refused).
    <Fact>
    Public Sub SpeedSourceAndPulseBase()
        frm = OpenTrip(Folder)
        ' The GPS menu item turns IsPulseSpeedUse off and the label shows the full-width GPS text;
        ' the pulse item then turns it back on.
        frm.GPSSpeed.PerformClick()
        Assert.False(Drives(0).IsPulseSpeedUse)
        Assert.Equal("ＧＰＳ速度", frm.lblSpeedType.Text)
        frm.PulsSpeed.PerformClick()
        Assert.True(Drives(0).IsPulseSpeedUse)
        ' The callback drives the modal dialog. The empty, zero and pasted-text values are each
        ' met with a message and leave the dialog open, which is why exactly three messages are
        ' counted below before "7" is accepted.
        Run(Sub() frm.EditPulseCycle.PerformClick(), Sub(dlg)
                                                      Dim d As EditPulseBaseDialog = dlg
                                                      ' Choosing the own-value option makes OK read the
                                                      ' text box rather than a preset.
                                                      d.Puls_Original.Checked = True
                                                      d.txtSpeedPulsBase.Text = ""
                                                      d.OK_Button.PerformClick()
                                                      d.txtSpeedPulsBase.Text = "0"
                                                      d.OK_Button.PerformClick()
                                                      d.txtSpeedPulsBase.Text = "x"
                                                      d.OK_Button.PerformClick()
                                                      d.txtSpeedPulsBase.Text = "7"
                                                      d.OK_Button.PerformClick()
                                                  End Sub)
        Assert.Equal(3, Messages.Count)
        ' The accepted value reaches both the drive and the pulse base label.
        Assert.Equal(7, Drives(0).SpeedPulseBase)
        Assert.Equal("7", frm.lblSpeedPulsBase.Text)
        Run(Sub() frm.EditPulseCycle.PerformClick(), Sub(dlg)
                                                      Dim d As EditPulseBaseDialog = dlg
                                                      ' A preset needs no text; OK alone applies 32.
                                                      d.Puls_32.Checked = True
                                                      d.OK_Button.PerformClick()
                                                  End Sub)
        Assert.Equal(32, Drives(0).SpeedPulseBase)
    End Sub

    ' The options are saved to the settings; an empty, 0 or pasted text pulse base is
    ' refused; the folder button chooses the data folder.
    <Fact>
    Public Sub OptionsAreSaved()
        frm = StartMain()
        Run(Sub() frm.OpenOptionSettings.PerformClick(), Sub(dlg)
                                                           Dim d As OptionDialog = dlg
                                                           ' The same three refusals as the pulse base dialog,
                                                           ' each counted once in Messages before "8" is
                                                           ' accepted.
                                                           d.cmbDefaultSpeedPulseBase.Text = ""
                                                           d.OK_Button.PerformClick()
                                                           d.cmbDefaultSpeedPulseBase.Text = "0"
                                                           d.OK_Button.PerformClick()
                                                           d.cmbDefaultSpeedPulseBase.Text = "x"
                                                           d.OK_Button.PerformClick()
                                                           d.cmbDefaultSpeedPulseBase.Text = "8"
                                                           ' Index 1 in the speed type list is stored as
                                                           ' SpeedType 2, as the assertion below checks.
                                                           d.cmbSpeedType.SelectedIndex = 1
                                                           d.numAlertBackwardSecond.Value = 3
                                                           d.chkAutoPulseSet.Checked = False
                                                           ' The folder chooser is answered before OK so that
                                                           ' DefaultDataDirectory is saved with the rest.
                                                           PickFolder(d, Folder.Path)
                                                           d.OK_Button.PerformClick()
                                                       End Sub)
        Assert.Equal(3, Messages.Count)
        Assert.Equal(8, Settings.DefaultSpeedPulseBase)
        Assert.Equal(2, Settings.SpeedType)
        Assert.Equal(3, Settings.AlertBackwardSecond)
        Assert.False(Settings.AutoPuleSet)
        Assert.Equal(Folder.Path, Settings.DefaultDataDirectory)
    End Sub

    ' The folder button's chooser, answered with the given folder.
    Private Sub PickFolder(ByVal d As OptionDialog, ByVal strPath As String)
        ' The folder button's click does not return while the chooser is open. A 200 ms timer
        ' therefore answers it from inside that modal loop, where timer ticks still run.
        Dim wkTimer As New Timer With {.Interval = 200}
        AddHandler wkTimer.Tick, Sub()
                                     For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                         ' The chooser window is found by its type name. Its
                                         ' FolderBrowserDialog is taken from the private owner
                                         ' field, given the path, and closed with OK. The timer is
                                         ' stopped first so later ticks do not answer again.
                                         If f.GetType().Name = "DialogForm" Then
                                             wkTimer.Stop()
                                             Dim objDialog As FolderBrowserDialog = f.GetType().GetField("owner", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f)
                                             objDialog.SelectedPath = strPath
                                             f.DialogResult = DialogResult.OK
                                         End If
                                     Next
                                 End Sub
        ' Started before the click, because the click blocks until the chooser has been answered.
        wkTimer.Start()
        d.btnOpenFolder.PerformClick()
        ' Safe to dispose only here, after the chooser has closed and the click has returned.
        wkTimer.Dispose()
    End Sub
End Class
