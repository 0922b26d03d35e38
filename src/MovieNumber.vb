''' <summary>
''' Shows a circled digit for Number, taken from NumberString(Number - 1), so Number must be 1 to 4.
''' On load, black becomes transparent, the form stays out of the taskbar and it takes its label's
''' size.
''' </summary>
Public Class MovieNumber
    Private NumberString() As String = New String() {"①", "②", "③", "④"}

    Private _Number As Integer
    Public Property Number() As Integer
        Get
            Return _Number
        End Get
        Set(ByVal value As Integer)
            _Number = value

            lblNumber.Text = NumberString(value - 1)
        End Set
    End Property

    Private Sub MovieNumber_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TransparencyKey = Color.Black
        Me.ShowInTaskbar = False
        Me.Size = lblNumber.Size
    End Sub
End Class
