''' <summary>
''' Shows a message with an optional title. When the dialog is visible, SetMessage calls
''' Application.DoEvents so the new text can paint before the caller returns. On load the dialog
''' centres itself over its owner, if it has one.
''' </summary>
Public Class MessageDialog
    Public Sub SetMessage(ByVal Message As String, Optional ByVal Title As String = Nothing)
        lblMessage.Text = Message

        If Title <> Nothing Then
            Me.Text = Title
        End If

        If Me.Visible = True Then
            Application.DoEvents()
        End If
    End Sub

    Private Sub MessageDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If Owner IsNot Nothing Then
            Location = New Point(Owner.Location.X + (Owner.Size.Width - Size.Width) / 2, Owner.Location.Y + (Owner.Size.Height - Size.Height) / 2)
        End If
    End Sub
End Class
