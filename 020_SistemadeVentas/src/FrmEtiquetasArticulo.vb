Imports System.IO
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Dictionary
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
        Dim report = Informe(If(ChkQR.Checked, "VenEtiquetaArticuloQR", "VenEtiquetaArticulo"))
        If report Is Nothing Then Exit Sub
        report("Codigo") = codigos
        report("CodLis") = CInt(CmbLista.SelectedValue)
        report("Cantidad") = CInt(NumCantidad.Value)
        Muestra(report, "Etiquetas de Artículos")
    End Sub

    ''' <summary>The compiled report nombre of the Informes folder, reading the company database; Nothing when missing.</summary>
    Friend Shared Function Informe(ByVal nombre As String) As StiReport
        Dim rutaInforme = Path.Combine(My.Application.Info.DirectoryPath, "Informes", nombre & ".dll")
        If Not File.Exists(rutaInforme) Then
            Alerta_Msgbox("No se encontró el informe " + rutaInforme)
            Return Nothing
        End If
        Dim report = StiReport.GetReportFromAssembly(rutaInforme, False)
        For Each base As StiSqlDatabase In report.Dictionary.Databases
            base.ConnectionString = "Data Source=" + mi_Servidor + ";Initial Catalog=" + bdempresa + ";Persist Security Info=True;User ID=" + usuario + ";Password=" + pass + ";Connect Timeout=100"
        Next
        Return report
    End Function

    ''' <summary>Renders the report with the parameters set and shows it in the viewer.</summary>
    Friend Shared Sub Muestra(ByVal report As StiReport, ByVal titulo As String)
        Try
            report.ReportName = titulo
            report.RequestParameters = False
            report.Render()
            Dim visor As New FrmVisorStimulsoft
            visor.Text = titulo
            visor.StiViewerControl1.Report = report
            visor.Show()
        Catch ex As Exception
            Alerta_Msgbox(ex.Message, "Alerta")
        End Try
    End Sub

    Private Sub BtnSalir_Click(sender As Object, e As EventArgs) Handles BtnSalir.Click
        Me.Close()
    End Sub
End Class
