''' <summary>
''' The order reports of the Informes menu (FrmMenuPrincipal.Informe 17 to 22) rendered from the Informes
''' folder over the seeded demo database (BaseDemo), with the fields that Informe and its parameter
''' dialog set: the issued orders of today and the pending ones.
''' </summary>
Public Class InformesMenuTests

    ' Informe's fixed fields (tipo or Coddoc) and the dialog's (today, every branch, client, seller ...),
    ' each where the report has it.
    Private Shared Function Paginas(ByVal bd As BaseDemo, ByVal archivo As String, ByVal tipo As Integer) As String
        Return String.Join("|", Impresos(bd, archivo, tipo).Select(Function(t) CStr(t.Text)))
    End Function

    ''' <summary>The rendered texts of the report (StiText, with their place on the page).</summary>
    Private Shared Function Impresos(ByVal bd As BaseDemo, ByVal archivo As String, ByVal tipo As Integer) As List(Of Object)
        ' A pooled connection may point at an earlier test's stand-in, stopped, whose port this one reuses.
        SqlClient.SqlConnection.ClearAllPools()
        Dim exe = bd.Nuevo("Registro").GetType().Assembly.Location
        Dim ruta = Path.Combine(Path.GetDirectoryName(exe), "Informes", archivo & ".dll")
        Dim motor = Reflection.Assembly.LoadFrom(Path.Combine(Path.GetDirectoryName(exe), "Stimulsoft.dll")).GetType("Stimulsoft.Report.StiReport")
        Dim informe = motor.GetMethod("GetReportFromAssembly", {GetType(String), GetType(Boolean)}).Invoke(Nothing, {ruta, False})
        Dim valores As New Dictionary(Of String, Object) From {{"FecIni", Date.Today}, {"FecFin", Date.Today}, {"tipo", tipo}, {"Coddoc", tipo}}
        For Each campo In {"codsuc", "Sucursales", "Cliente", "Vendedores", "Npini", "Npfin", "unineg", "Unidad", "analisis", "MostrarRotulo"}
            valores(campo) = 0
        Next
        For Each valor In valores
            For Each nombre In {valor.Key, valor.Key.ToUpper()}
                If informe.GetType().GetField(nombre) IsNot Nothing Then informe(nombre) = valor.Value
            Next
        Next
        informe("RutEmpresa") = If(TypeOf informe("RutEmpresa") Is String, CObj("76123456"), CObj(76123456))
        informe.Dictionary.Databases(0).ConnectionString = bd.StrCon
        informe.RequestParameters = False
        informe.Render()
        Dim textos As New List(Of Object)
        For Each pagina In informe.RenderedPages
            For Each componente In pagina.Components
                If componente.GetType().Name = "StiText" Then textos.Add(componente)
            Next
        Next
        Return textos
    End Function

    <Theory>
    <InlineData("CotInformePorUnidad", 1, "101")>
    <InlineData("ReportEstadistjicaPorVendedor", 0, "ANA ROJAS")>
    <InlineData("VenLibro_VentaExtendido", 0, "FERRETERIA LOS ANDES LTDA")>
    <InlineData("VenDespachosPendientesCliente", 1, "FERRETERIA DOS SPA")>
    <InlineData("VenDespachosPendientesArticulo", 1, "DESTORNILLADOR PALETA 6 MM")>
    <InlineData("VenDespachosPendientesUniNeg_Analisis", 1, "DESTORNILLADOR PALETA 6 MM")>
    <InlineData("ventasAnalisis", 1, "MARTILLO CARPINTERO 16 OZ")>
    Public Sub CadaInformeDelMenu_MuestraLasFilasDeLaBase(ByVal archivo As String, ByVal tipo As Integer, ByVal texto As String)
        Using bd As New BaseDemo()
            Assert.Contains(texto, Paginas(bd, archivo, tipo))
        End Using
    End Sub

    <Fact>
    Public Sub Informe19_LaUNegocioYElAnalisisDeUnaLineaBajoSusTitulos()
        Using bd As New BaseDemo()
            Dim textos = Impresos(bd, "VenDespachosPendientesArticulo", 1)
            ' order 202's line, business unit 2 and analysis 1, read at the columns of its titles
            Dim fila = textos.First(Function(t) t.Text = "202").ClientRectangle.Y
            Dim valor = Function(titulo As String) textos.First(Function(t) t.ClientRectangle.X = textos.First(Function(c) c.Text = titulo).ClientRectangle.X AndAlso
                                                                    t.ClientRectangle.Y > fila AndAlso t.ClientRectangle.Y < fila + 1).Text
            Assert.Equal("2", valor("U.Neg."))
            Assert.Equal("1", valor("Ana."))
        End Using
    End Sub

    <Fact>
    Public Sub Informe17_PedidosEmitidosYPendientesPorUNegocio_ConLasLineasDeLaBase()
        Using bd As New BaseDemo()
            Dim emitidos = Paginas(bd, "VenPedidosUniNeg", 1)
            Assert.Contains("MARTILLO CARPINTERO 16 OZ", emitidos)
            Assert.Contains("DESTORNILLADOR PALETA 6 MM", emitidos)
            Dim pendientes = Paginas(bd, "VenPedidosUniNeg", 2)
            Assert.Contains("MARTILLO CARPINTERO 16 OZ", pendientes)
            Assert.DoesNotContain("DESTORNILLADOR PALETA 6 MM", pendientes)
        End Using
    End Sub

End Class
