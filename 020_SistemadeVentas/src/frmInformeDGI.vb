''' <summary>
''' Informe DGI (Panama, button shown for country 507): the sales documents issued in a period
''' (ClsEncabezado.Lista_DocumentoS, group 10), the client's identifier and the tax under the names of
''' ClsPanama's parameters; Exportar writes the grid to a file as the main window's grids do.
''' </summary>
Public Class frmInformeDGI

    Private Sub frmInformeDGI_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DtpDesde.Value = DateSerial(Year(Date.Today), Month(Date.Today), 1)
        DtpHasta.Value = Date.Today
    End Sub

    Private Sub BtnGenerar_Click(sender As Object, e As EventArgs) Handles BtnGenerar.Click
        Dim filtro As New Dictionary(Of String, String) From {
            {"GruDoc", "10"}, {"CodDoc", "0"}, {"FecIni", DtpDesde.Value.ToString("yyyyMMdd")}, {"FecFin", DtpHasta.Value.ToString("yyyyMMdd")},
            {"Rut", "0"}, {"FlgImp", "S"}, {"codloc", "0"}, {"contab", "-1"}, {"puntoventa", "0"}, {"codpag", "0"},
            {"vendedor", "0"}, {"cajero", "0"}, {"muestraCompra", "0"}}
        Dim documentos = New ClsEncabezado(StrCon).Lista_DocumentoS(filtro).Tables(0)
        DgvInforme.DataSource = documentos.DefaultView.ToTable(False, "fecdoc", "alias_doc", "numinv", "RutCliente", "nomcte", "exento", "neto", "iva", "Total")
        Dim titulos = {"Fecha", "Documento", "Número", "Identificador", "Cliente", "Exento", "Neto", "Impuesto", "Total"}
        For i = 0 To titulos.Length - 1
            DgvInforme.Columns(i).HeaderText = titulos(i)
        Next
        DgvInforme.Columns("fecdoc").DefaultCellStyle.Format = "dd-MM-yyyy"
        Dim panama As New ClsPanama(StrCon)
        If panama.Leer() Then
            DgvInforme.Columns("RutCliente").HeaderText = panama.IdentificadorUnicoEmp
            DgvInforme.Columns("iva").HeaderText = panama.NombreImpuesto
        End If
        LblDocumentos.Text = documentos.Rows.Count & " documentos"
    End Sub

    Private Sub BtnExportar_Click(sender As Object, e As EventArgs) Handles BtnExportar.Click
        FrmMenuPrincipal.ExportarGrilla(DgvInforme, BtnExportar, True, Text)
    End Sub
End Class
