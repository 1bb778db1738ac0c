Imports Stimulsoft.Report
''' <summary>
''' Article labels: the chosen articles (codes separated by commas) with their price in the chosen list,
''' Cantidad copies each, through report 015 VenEtiquetaArticulo or, with QR, 014 VenEtiquetaArticuloQR.
''' </summary>
Public Class FrmEtiquetasArticulo

    Private Sub FrmEtiquetasArticulo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FrmListaPrecioRangos.CargaListas(CmbLista)
    End Sub

    Private Sub BtnImprimir_Click(sender As Object, e As EventArgs) Handles BtnImprimir.Click
        Dim codigos = String.Join(",", TxtCodigos.Text.Split(","c).Select(Function(x) x.Trim).Where(Function(x) x <> ""))
        If codigos = "" OrElse CmbLista.SelectedValue Is Nothing Then
            Alerta_Msgbox("Debe ingresar los artículos y la lista de precios")
            Exit Sub
        End If
        Dim report = FrmMenuPrincipal.CargarInforme(If(ChkQR.Checked, "VenEtiquetaArticuloQR", "VenEtiquetaArticulo"))
        If report Is Nothing Then Exit Sub
        report("Codigo") = codigos
        report("CodLis") = CInt(CmbLista.SelectedValue)
        report("Cantidad") = CInt(NumCantidad.Value)
        Muestra(report, "Etiquetas de Artículos")
    End Sub

    ''' <summary>Shows the report, its parameters set, in the viewer (FrmMenuPrincipal.MostrarInforme); a failure is said.</summary>
    Friend Shared Sub Muestra(ByVal report As StiReport, ByVal titulo As String)
        Try
            report.ReportName = titulo
            FrmMenuPrincipal.MostrarInforme(report, titulo)
        Catch ex As Exception
            Alerta_Msgbox(ex.Message, "Alerta")
        End Try
    End Sub

    Private Sub BtnSalir_Click(sender As Object, e As EventArgs) Handles BtnSalir.Click
        Me.Close()
    End Sub
End Class
