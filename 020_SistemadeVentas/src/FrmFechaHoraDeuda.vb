Public Class FrmFechaHoraDeuda
    ' The caller builds the debt date from fechaGenerarDeuda and horaGenerarDeuda after OK.
    Private Sub BtnAceptar_Click(sender As Object, e As EventArgs) Handles BtnAceptar.Click
        fechaGenerarDeuda = DtpFecha.Value
        horaGenerarDeuda = DtpHora.Value
    End Sub
End Class
