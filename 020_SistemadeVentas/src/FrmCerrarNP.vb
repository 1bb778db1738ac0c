' Placeholder for a form the first commit lacks (issue 12): only the members its callers use.
' Its working screen comes in a later issue.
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
