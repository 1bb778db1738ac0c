''' <summary>
''' Undoes a centralization: deletes the sales voucher (ClsComprobante.Borrar) and unmarks the period's
''' documents (ClsEncabezado.MarcaDesCentralizacion reads DTInicial and DTFinal).
''' </summary>
Public Class FrmDescentralizacion

    Private Sub BtnDescentralizar_Click(sender As Object, e As EventArgs) Handles BtnDescentralizar.Click
        If Descentralizar() Then Info_Msgbox("Período descentralizado", "Información")
    End Sub

    ''' <summary>False when the voucher of TxtTipo/TxtNumero of the period's year does not exist.</summary>
    Public Function Descentralizar() As Boolean
        Dim compro As New ClsComprobante(StrCon) With {.tipo = CStr(TxtTipo.Value), .numero = CStr(TxtNumero.Value),
            .fecha = DTFinal.Value.ToString("dd-MM-yyyy")}
        If TxtNumero.Value <= 0 OrElse Not compro.Existe(CStr(DTFinal.Value.Year)) Then
            Alerta_Msgbox("El comprobante no existe", "Alerta")
            Return False
        End If
        If Not compro.Borrar() Then Return False
        Call New ClsEncabezado(StrCon).MarcaDesCentralizacion()
        Return True
    End Function

    Private Sub BtnSalir_Click(sender As Object, e As EventArgs) Handles BtnSalir.Click
        Close()
    End Sub
End Class
