''' <summary>
''' Picks the new destination of the orders checked in the main window's list: cambioDestinoNP says whether
''' one was accepted and codigoDestinoNP holds it, for the caller to save through ClsPedido.ActualizaDestinoNP.
''' </summary>
Public Class FrmCambioDestino

    Private Sub FrmCambioDestino_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The destinations of the order form and of the main window's list (without "all").
        Dim destinos As New Dictionary(Of String, Integer) From {{"EN ESPERA", 0}, {"PRODUCCIÓN", 1}, {"EXISTENCIA", 2}}
        CmbDestino.DisplayMember = "Key"
        CmbDestino.ValueMember = "Value"
        CmbDestino.DataSource = New BindingSource(destinos, Nothing)
    End Sub

    ' The caller opens the same instance each time: every opening starts with no change.
    Private Sub FrmCambioDestino_VisibleChanged(sender As Object, e As EventArgs) Handles MyBase.VisibleChanged
        If Visible Then cambioDestinoNP = False
    End Sub

    Private Sub BtnAceptar_Click(sender As Object, e As EventArgs) Handles BtnAceptar.Click
        codigoDestinoNP = CInt(CmbDestino.SelectedValue)
        cambioDestinoNP = True
        Close()
    End Sub

    Private Sub BtnCancelar_Click(sender As Object, e As EventArgs) Handles BtnCancelar.Click
        cambioDestinoNP = False
        Close()
    End Sub
End Class
