Public Class FrmCerrarNP
    ' The caller reads the reason from Tag; Nothing means the close was cancelled.
    Private Sub BtnAceptar_Click(sender As Object, e As EventArgs) Handles BtnAceptar.Click
        Tag = TextBoxX1.Text
        Close()
    End Sub

    Private Sub BtnCancelar_Click(sender As Object, e As EventArgs) Handles BtnCancelar.Click
        Tag = Nothing
        Close()
    End Sub
End Class
