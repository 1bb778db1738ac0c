Imports System.Data.SqlClient
''' <summary>
''' Summary of a price list: its header (ClsListaPrecio.Leer_Encabezado), its lines with the first-range
''' net and gross prices and the number of ranges, and the printed list (report 026 ReportListaDePrecios).
''' </summary>
Public Class FrmListaPrecioResumen

    Private Sub FrmListaPrecioResumen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FrmListaPrecioRangos.CargaListas(CmbLista)
    End Sub

    Public Sub Consulta()
        If CmbLista.SelectedValue Is Nothing Then Exit Sub
        Dim lista As New ClsListaPrecio(StrCon)
        lista.codigo = CStr(CmbLista.SelectedValue)
        LblVigencia.Text = If(lista.Leer_Encabezado(), "Vigencia: " & Format(lista.F_Inicio, "dd/MM/yyyy") & " - " & Format(lista.F_Termino, "dd/MM/yyyy"), "")
        Using cn As New SqlConnection(StrCon)
            Dim da As New SqlDataAdapter("SELECT d.codbus, a.nomart, d.valor1 AS neto, d.valorBruto1 AS bruto, 1 + (CASE WHEN d.valor2 <> 0 THEN 1 ELSE 0 END) + (CASE WHEN d.valor3 <> 0 THEN 1 ELSE 0 END) + (CASE WHEN d.valor4 <> 0 THEN 1 ELSE 0 END) + (CASE WHEN d.valor5 <> 0 THEN 1 ELSE 0 END) + (CASE WHEN d.valor6 <> 0 THEN 1 ELSE 0 END) + (CASE WHEN d.valor7 <> 0 THEN 1 ELSE 0 END) AS rangos FROM venListaDetalleRango AS d LEFT JOIN InvArticulos AS a ON a.codbus = d.codbus WHERE d.codlis = @codlis ORDER BY a.nomart", cn)
            da.SelectCommand.Parameters.AddWithValue("@codlis", CInt(lista.codigo))
            Dim dt As New DataTable
            da.Fill(dt)
            DgvResumen.DataSource = dt
        End Using
    End Sub

    Private Sub CmbLista_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbLista.SelectionChangeCommitted
        Consulta()
    End Sub

    Private Sub BtnConsultar_Click(sender As Object, e As EventArgs) Handles BtnConsultar.Click
        Consulta()
    End Sub

    Private Sub BtnImprimir_Click(sender As Object, e As EventArgs) Handles BtnImprimir.Click
        If CmbLista.SelectedValue Is Nothing Then Exit Sub
        Dim report = FrmMenuPrincipal.CargarInforme("ReportListaDePrecios")
        If report Is Nothing Then Exit Sub
        report("Lista") = CStr(CmbLista.SelectedValue)
        report("Familia") = "0"
        report("SubFamilia") = "0"
        FrmEtiquetasArticulo.Muestra(report, "Lista de Precios " & CmbLista.Text)
    End Sub

    Private Sub BtnSalir_Click(sender As Object, e As EventArgs) Handles BtnSalir.Click
        Me.Close()
    End Sub
End Class
