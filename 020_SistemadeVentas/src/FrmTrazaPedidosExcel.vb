''' <summary>
''' Order trace: each line of the orders of a period with the documents that dispatched it in a dispatch
''' period (sp_venTrazaNP_Des_Detalle), to an Excel file through ExcelGenerator or in report VenTrazaNP_Des_Detalle.
''' </summary>
Public Class FrmTrazaPedidosExcel

    Private Sub FrmTrazaPedidosExcel_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DtpDesde.Value = New Date(Today.Year, Today.Month, 1)
        DtpHasta.Value = Today
        DtpDesdeDes.Value = DtpDesde.Value
        DtpHastaDes.Value = Today
    End Sub

    Private Sub BtnExcel_Click(sender As Object, e As EventArgs) Handles BtnExcel.Click
        Dim parametros As New List(Of SqlClient.SqlParameter) From {
            New SqlClient.SqlParameter("@fecini", DtpDesde.Value.Date), New SqlClient.SqlParameter("@fecfin", DtpHasta.Value.Date),
            New SqlClient.SqlParameter("@fecinides", DtpDesdeDes.Value.Date), New SqlClient.SqlParameter("@fecfindes", DtpHastaDes.Value.Date),
            New SqlClient.SqlParameter("@cliente", CStr(Val(TxtCliente.Text))), New SqlClient.SqlParameter("@codsuc", 0)}
        ExcelGenerator.CreateExcelFromStoredProcedure(StrCon, "sp_venTrazaNP_Des_Detalle", parametros, "TrazaPedidos_" & Today.ToString("yyyyMMdd") & ".xlsx")
    End Sub

    Private Sub BtnInforme_Click(sender As Object, e As EventArgs) Handles BtnInforme.Click
        FrmInformePedidos.MostrarInforme("VenTrazaNP_Des_Detalle", "Traza de Pedidos", New Dictionary(Of String, Object) From {
            {"FecIni", DtpDesde.Value.Date}, {"FecFin", DtpHasta.Value.Date}, {"FecIniDespacho", DtpDesdeDes.Value.Date},
            {"FecFinDespacho", DtpHastaDes.Value.Date}, {"Cliente", CStr(Val(TxtCliente.Text))}})
    End Sub
End Class
