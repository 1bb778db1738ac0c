''' <summary>
''' Members the other FrmMenuPrincipal parts use and none declares: the per-company mutex, the
''' PC and user ids, the bulk-download cancellation, Informe and RevisarPromocionesPorVencer.
''' </summary>
Partial Public Class FrmMenuPrincipal

    ''' <summary>Held while the program is open, one per company (Load.vb).</summary>
    Private mtxEmpresa As Threading.Mutex
    Public idpc As String = ""
    Public usuariolog As String = ""
    Public sucdefault As String = ""
    ''' <summary>The central database (users, sessions), as the other queries name it.</summary>
    Private ReadOnly con_prixusnube As String = "PELDAREX"
    ''' <summary>The parking ticket selected in the parking grid (EstacionamientoCobro.vb).</summary>
    Private codestacionamiento As String = ""
    ''' <summary>Cancels the bulk XML/PDF downloads (DescargaMasiva.vb, AcuseDte.vb, Exportadores.vb).</summary>
    Private cancellationTokenSource As Threading.CancellationTokenSource
    Private cancellationToken As Threading.CancellationToken
    ''' <summary>The DTE web service of the bulk PDF download (AcuseDte.vb).</summary>
    Private ReadOnly moServiceDTE As New LibreDte.Rest.ServiceDTE(MdlVariables.urlApiSync)

    ''' <summary>
    ''' Opens report tipo (variant subtipo, 0 when it has none) from the Informes folder beside the
    ''' program. The table below is the one list of which compiled report each menu option opens
    ''' (Informes\&lt;archivo&gt;.dll, or a .mrt of that name compiled instead), the title it shows,
    ''' the fields the option itself sets and the fields asked of the user (FrmParametrosInforme).
    ''' An option with no report says so. The report reads the company database and RutEmpresa.
    ''' </summary>
    Public Sub Informe(ByVal tipo As Integer, ByVal subtipo As Integer)
        Dim archivo As String = ""
        Dim titulo As String = ""
        Dim fijos As New Dictionary(Of String, Object)
        Dim pedir() As String = {}
        ' The order reports filter by these; their tipo 1 shows the issued orders, 2 the pending ones.
        Dim filtrosPedidos() As String = {"FecIni", "FecFin", "codsuc", "Cliente", "Vendedores", "Npini", "Npfin", "unineg", "analisis"}
        Dim estado As String = If(subtipo = 1, "Emitidos", "Pendientes")

        Select Case tipo
            Case 1 ' BtnInfRankingClientes
                archivo = "RankClientes" : titulo = "Ranking de Clientes"
                pedir = {"FECINI", "FECFIN", "SUCURSALES", "Canti"}
            Case 2 ' cotNotaPedido.coddoc 1 = cotizaciones
                archivo = "CotInformePorUnidad" : titulo = "Cotizaciones por Unidad de Negocio"
                fijos("Coddoc") = 1 : pedir = {"FECINI", "FECFIN", "Sucursales", "Unidad"}
            Case 4, 5
                archivo = "ReportEstadistjicaPorVendedor" : titulo = If(tipo = 4, "Gráfico de Cotizaciones", "Pedidos por Vendedor")
                pedir = {"FECINI", "FECFIN", "Sucursales", "Vendedores", "MostrarRotulo"}
            Case 6 ' cotNotaPedido.coddoc 2 = notas de pedido
                archivo = "CotInformePorUnidad" : titulo = "Pedidos por Unidad de Negocio"
                fijos("Coddoc") = 2 : pedir = {"FECINI", "FECFIN", "Sucursales", "Unidad"}
            Case 14
                archivo = "VenLibro_VentaExtendido" : titulo = If(subtipo = 1, "Libro de Ventas (Extendido)", "Libro de Ventas")
                pedir = {"FECINI", "FECFIN", "Sucursales"}
            Case 17
                archivo = "VenPedidosUniNeg" : titulo = "Pedidos " & estado & " por U.Negocio"
                fijos("tipo") = subtipo : pedir = filtrosPedidos
            Case 18
                archivo = "VenDespachosPendientesCliente" : titulo = "Pedidos " & estado & " por Análisis"
                fijos("tipo") = subtipo : pedir = filtrosPedidos
            Case 19
                archivo = "VenDespachosPendientesArticulo" : titulo = "Pedidos " & estado & " por Artículo"
                fijos("tipo") = subtipo : pedir = filtrosPedidos
            Case 20 ' report 041 holds texts for its issued-orders page only, which it prints for tipo 999
                If subtipo = 1 Then archivo = "VenPedidosUnineg-Analisis" : titulo = "Pedidos Emitidos por U.Negocio/Análisis"
                fijos("tipo") = 999 : pedir = filtrosPedidos
            Case 21 ' tipo 1 and 2 by customer, 3 and 4 by business unit; odd = detail, even = summary
                archivo = "ventasAnalisis"
                titulo = "Ventas Análisis por " & If(subtipo <= 2, "Cliente", "U.Negocio") & If(subtipo Mod 2 = 1, " (Detalle)", " (Resumen)")
                fijos("tipo") = subtipo : pedir = filtrosPedidos
            Case 22
                archivo = "VenDespachosPendientesUniNeg_Analisis" : titulo = "Pedidos " & estado & " por Análisis/U.Negocio"
                fijos("tipo") = subtipo : pedir = filtrosPedidos
            Case 28 ' the cash closing of one closing number (pvtMovCajaEnc.correlativocierre)
                archivo = "pvtcierrecaja300" : titulo = "Informe de Caja"
                pedir = {"correlativo"}
            Case 37
                archivo = "VenVentasPorFormaPago" : titulo = "Ventas del Día"
                pedir = {"FecIni", "FecFin", "Vendedor"}
        End Select

        If archivo = "" Then
            Alerta_Msgbox("No existe un informe para esta opción (" & tipo & If(subtipo > 0, "-" & subtipo, "") & ")", "Informes")
            Exit Sub
        End If

        Try
            Dim report = CargarInforme(archivo)
            If report Is Nothing Then Exit Sub
            Using parametros As New FrmParametrosInforme(report, titulo, pedir)
                If parametros.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            End Using
            For Each fijo In fijos
                report(fijo.Key) = fijo.Value
            Next
            MostrarInforme(report, titulo)
        Catch ex As Exception
            Alerta_Msgbox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The report archivo of the Informes folder beside the program (archivo.dll, or archivo.mrt
    ''' compiled instead), reading the company database, with RutEmpresa set; Nothing, after saying
    ''' so, when the folder lacks it. The report screens open their reports through it too.
    ''' </summary>
    Public Shared Function CargarInforme(ByVal archivo As String) As Stimulsoft.Report.StiReport
        Dim dirInformes = IO.Path.Combine(My.Application.Info.DirectoryPath, "Informes")
        Dim rutaInforme = IO.Path.Combine(dirInformes, archivo & ".dll")
        If Not IO.File.Exists(rutaInforme) Then rutaInforme = IO.Path.Combine(dirInformes, archivo & ".mrt")
        If Not IO.File.Exists(rutaInforme) Then
            Alerta_Msgbox("No se encontró el informe " & archivo & " en " & dirInformes, "Informes")
            Return Nothing
        End If

        Dim report As New Stimulsoft.Report.StiReport
        If rutaInforme.ToLower.EndsWith(".dll") Then
            report = Stimulsoft.Report.StiReport.GetReportFromAssembly(rutaInforme, False)
        Else
            report.Load(rutaInforme)
            report.Compile()
        End If

        Dim conexion As Stimulsoft.Report.Dictionary.StiSqlDatabase = CType(report.Dictionary.Databases(0), Stimulsoft.Report.Dictionary.StiSqlDatabase)
        conexion.ConnectionString = "Data Source=" & mi_Servidor & ";Initial Catalog=" & bdempresa & ";Persist Security Info=True;User ID=" & usuario & ";Password=" & pass & ";Connect Timeout=100"
        If TypeOf report("RutEmpresa") Is String Then
            report("RutEmpresa") = rutempresa
        Else
            report("RutEmpresa") = CInt(rutempresa)
        End If
        Return report
    End Function

    ''' <summary>Renders report, its values all set, in a new viewer titled titulo.</summary>
    Public Shared Sub MostrarInforme(ByVal report As Stimulsoft.Report.StiReport, ByVal titulo As String)
        ' Every value is set, so the viewer must not prompt for parameters.
        report.RequestParameters = False
        report.Render()

        Dim visor As New FrmVisorStimulsoft
        visor.StiViewerControl1.Localize()
        visor.Text = titulo
        visor.StiViewerControl1.Zoom = 0.91
        visor.StiViewerControl1.Report = report
        visor.Show()
    End Sub

    ''' <summary>
    ''' F4 in a seller box of a report screen: the code of the seller picked in ayuVenVendedores
    ''' goes into the box.
    ''' </summary>
    Public Shared Sub BuscarVendedor(ByVal caja As Control, ByVal e As KeyEventArgs)
        If e.KeyCode <> Keys.F4 Then Exit Sub
        codigoven = 0
        ayuVenVendedores.ShowDialog()
        If codigoven <> 0 Then caja.Text = codigoven
    End Sub

    ''' <summary>F4 in the family or subfamily box of a report screen: the pick of ayuSubFamilias2 fills both.</summary>
    Public Shared Sub BuscarSubFamilia(ByVal familia As Control, ByVal subFamilia As Control, ByVal e As KeyEventArgs)
        If e.KeyCode <> Keys.F4 Then Exit Sub
        codigofam = ""
        codigosub = ""
        ayuSubFamilias2.ShowDialog()
        If codigofam <> "" Then
            familia.Text = codigofam
            subFamilia.Text = codigosub
        End If
    End Sub

    ''' <summary>F4 in an article box of a report screen: the code of the article picked in AyuConsultaArticulos.</summary>
    Public Shared Sub BuscarArticulo(ByVal caja As Control, ByVal e As KeyEventArgs)
        If e.KeyCode <> Keys.F4 Then Exit Sub
        codigobus = ""
        AyuConsultaArticulos.ShowDialog()
        If codigobus <> "" Then caja.Text = codigobus
    End Sub

    Private Sub BtnInfRankingClientes_Click(sender As Object, e As EventArgs) Handles BtnInfRankingClientes.Click
        Informe(1, 0)
    End Sub

    ''' <summary>Writes a downloaded PDF to ruta.</summary>
    Private Sub ObtenerDocPdf(ByVal ruta As String, ByVal datos As Task(Of Byte()))
        IO.File.WriteAllBytes(ruta, datos.Result)
    End Sub

    ''' <summary>
    ''' Warns at start-up of the active promotions that end within the next 7 days.
    ''' </summary>
    Private Sub RevisarPromocionesPorVencer()
        Try
            Dim datos As New DataTable
            Using cn As New SqlClient.SqlConnection(StrCon)
                Dim cmd As New SqlClient.SqlCommand("SELECT descripcion, fecfin FROM pvtpromociones WHERE activo = 1 AND fecfin >= @desde AND fecfin < @hasta ORDER BY fecfin", cn)
                cmd.Parameters.AddWithValue("@desde", Today)
                cmd.Parameters.AddWithValue("@hasta", Today.AddDays(8))
                Call New SqlClient.SqlDataAdapter(cmd).Fill(datos)
            End Using
            If datos.Rows.Count = 0 Then Exit Sub
            Dim texto As New Text.StringBuilder("Promociones por vencer:" & vbCrLf)
            For Each fila As DataRow In datos.Rows
                texto.AppendLine(CDate(fila("fecfin")).ToString("dd/MM/yyyy") & "  " & fila("descripcion").ToString)
            Next
            Info_Msgbox(texto.ToString, "Promociones")
        Catch ex As Exception
            MdlVariables.Log(dirdellog, "ERROR - RevisarPromocionesPorVencer", ex.Message, False, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
