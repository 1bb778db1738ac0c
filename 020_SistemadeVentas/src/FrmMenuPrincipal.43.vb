''' <summary>
''' Members the other FrmMenuPrincipal parts use and none declares: the per-company mutex, the
''' PC and user ids, the bulk-download cancellation, Informe and RevisarPromocionesPorVencer.
''' </summary>
Partial Public Class FrmMenuPrincipal

    ''' <summary>Held while the program is open, one per company (2.vb).</summary>
    Private mtxEmpresa As Threading.Mutex
    Public idpc As String = ""
    Public usuariolog As String = ""
    Public sucdefault As String = ""
    ''' <summary>The central database (users, sessions), as the other queries name it.</summary>
    Private ReadOnly con_prixusnube As String = "PELDAREX"
    ''' <summary>The parking ticket selected in the parking grid (38.vb).</summary>
    Private codestacionamiento As String = ""
    ''' <summary>Cancels the bulk XML/PDF downloads (39.vb, 40.vb, 42.vb).</summary>
    Private cancellationTokenSource As Threading.CancellationTokenSource
    Private cancellationToken As Threading.CancellationToken
    ''' <summary>The DTE web service of the bulk PDF download (40.vb).</summary>
    Private ReadOnly moServiceDTE As New LibreDte.Rest.ServiceDTE(MdlVariables.urlApiSync)

    ''' <summary>
    ''' Opens report number tipo (variant subtipo, 0 when it has none) from the Informes folder
    ''' beside the program: Informes\Informe&lt;tipo&gt;.dll, or Informe&lt;tipo&gt;_&lt;subtipo&gt;.dll
    ''' (a .mrt of the same name is compiled instead when there is no .dll). The report reads the
    ''' company database; RutEmpresa is set and the report asks for its other parameters.
    ''' </summary>
    Public Sub Informe(ByVal tipo As Integer, ByVal subtipo As Integer)
        Dim nombre As String = "Informe" & tipo & If(subtipo > 0, "_" & subtipo, "")
        Try
            Dim dirInformes = IO.Path.Combine(My.Application.Info.DirectoryPath, "Informes")
            Dim rutaInforme = IO.Path.Combine(dirInformes, nombre & ".dll")
            If Not IO.File.Exists(rutaInforme) Then rutaInforme = IO.Path.Combine(dirInformes, nombre & ".mrt")
            If Not IO.File.Exists(rutaInforme) Then
                Alerta_Msgbox("No se encontró el informe " & nombre & " en " & dirInformes)
                Exit Sub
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
            report.Render()

            Dim visor As New FrmVisorStimulsoft
            visor.StiViewerControl1.Localize()
            visor.Text = nombre
            visor.StiViewerControl1.Zoom = 0.91
            visor.StiViewerControl1.Report = report
            visor.Show()
        Catch ex As Exception
            Alerta_Msgbox(ex.Message)
        End Try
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
