''' <summary>
''' Shows the application's deployment version in a label and closes with an OK result when the
''' button is clicked.
''' </summary>
Public Class VersionDialog

    Private Sub OK_Button_Click(sender As System.Object, e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub VersionDialog_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblVersion.Text = My.Application.Deployment.CurrentVersion.ToString()

        Catch ex As System.Deployment.Application.InvalidDeploymentException
            lblVersion.Text = Nothing

        End Try

    End Sub

End Class
