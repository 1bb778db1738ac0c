Public Class BalloonAlert
    ' Mensaje_Balloom leaves the two lines in msjballoon1 and msjballoon2 before it creates the balloon.
    Private Sub BalloonAlert_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LblMensaje1.Text = msjballoon1
        LblMensaje2.Text = msjballoon2
    End Sub
End Class
