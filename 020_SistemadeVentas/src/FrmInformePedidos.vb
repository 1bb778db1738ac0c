''' <summary>
''' Orders report: the lines of the orders issued in a period, or what is left to dispatch of the pending
''' ones, by business unit (report VenPedidosUniNeg), filtered by client and seller. It also holds what the
''' other order report forms share: the sellers' list and the opening of a compiled report in the viewer.
''' </summary>
Public Class FrmInformePedidos

    Private Sub FrmInformePedidos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CargaFiltros(DtpDesde, DtpHasta, CmbVendedor)
        CmbTipo.Items.AddRange({"Emitidos", "Pendientes"})
        CmbTipo.SelectedIndex = 0
    End Sub

    Private Sub BtnInforme_Click(sender As Object, e As EventArgs) Handles BtnInforme.Click
        Informe()
    End Sub

    Public Function Informe() As Stimulsoft.Report.StiReport
        Return MostrarInforme("VenPedidosUniNeg", "Pedidos " & CmbTipo.Text & " por U.Negocio", New Dictionary(Of String, Object) From {
            {"FecIni", DtpDesde.Value.Date}, {"FecFin", DtpHasta.Value.Date}, {"Cliente", CInt(Val(TxtCliente.Text))},
            {"Vendedores", CInt(CmbVendedor.SelectedValue)}, {"tipo", CmbTipo.SelectedIndex + 1}})
    End Function

    ''' <summary>The reports' filters: this month as the period, when there is one, and "(TODOS)" = 0 and the sellers.</summary>
    Friend Shared Sub CargaFiltros(ByVal desde As DateTimePicker, ByVal hasta As DateTimePicker, ByVal cmb As ComboBox)
        If desde IsNot Nothing Then
            desde.Value = New Date(Today.Year, Today.Month, 1)
            hasta.Value = Today
        End If
        Dim dt As New DataTable
        Using cn As New SqlClient.SqlConnection(StrCon)
            Call New SqlClient.SqlDataAdapter("SELECT 0 AS codven, '(TODOS)' AS nomven UNION SELECT codven, nomven FROM venVendedores ORDER BY codven", cn).Fill(dt)
        End Using
        cmb.DisplayMember = "nomven"
        cmb.ValueMember = "codven"
        cmb.DataSource = dt
    End Sub

    ''' <summary>
    ''' Opens the compiled report archivo of the Informes folder with the values given and the company's
    ''' database, renders it and shows it in FrmVisorStimulsoft; Nothing when the report is not there.
    ''' </summary>
    Friend Shared Function MostrarInforme(ByVal archivo As String, ByVal titulo As String, ByVal valores As Dictionary(Of String, Object)) As Stimulsoft.Report.StiReport
        Dim report = FrmMenuPrincipal.CargarInforme(archivo)
        If report Is Nothing Then Return Nothing
        For Each valor In valores
            report(valor.Key) = valor.Value
        Next
        FrmMenuPrincipal.MostrarInforme(report, titulo)
        Return report
    End Function
End Class
