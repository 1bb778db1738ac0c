''' <summary>
''' The order reports of the Informes menu (FrmMenuPrincipal.Informe 17 to 22) rendered from the Informes
''' folder over the seeded demo database (BaseDemo), with the fields that Informe and its parameter
''' dialog set: the issued orders of today and the pending ones.
''' </summary>
<Collection("Ventanas del programa")>
Public Class InformesTests

    Private Shared Function Paginas(ByVal bd As BaseDemo, ByVal tipo As Integer) As String
        Dim exe = bd.Nuevo("Registro").GetType().Assembly.Location
        Dim ruta = Path.Combine(Path.GetDirectoryName(exe), "Informes", "VenPedidosUniNeg.dll")
        Dim motor = Reflection.Assembly.LoadFrom(Path.Combine(Path.GetDirectoryName(exe), "Stimulsoft.dll")).GetType("Stimulsoft.Report.StiReport")
        Dim informe = motor.GetMethod("GetReportFromAssembly", {GetType(String), GetType(Boolean)}).Invoke(Nothing, {ruta, False})
        For Each campo In {"codsuc", "Cliente", "Vendedores", "Npini", "Npfin", "unineg", "analisis"}
            informe(campo) = 0
        Next
        informe("FecIni") = Date.Today
        informe("FecFin") = Date.Today
        informe("tipo") = tipo
        informe("RutEmpresa") = "76123456"
        informe.Dictionary.Databases(0).ConnectionString = bd.StrCon
        informe.RequestParameters = False
        informe.Render()
        Dim textos As New List(Of String)
        For Each pagina In informe.RenderedPages
            For Each componente In pagina.Components
                If componente.GetType().Name = "StiText" Then textos.Add(componente.Text)
            Next
        Next
        Return String.Join("|", textos)
    End Function

    <Fact>
    Public Sub Informe17_PedidosEmitidosYPendientesPorUNegocio_ConLasLineasDeLaBase()
        Using bd As New BaseDemo()
            Dim emitidos = Paginas(bd, 1)
            Assert.Contains("MARTILLO CARPINTERO 16 OZ", emitidos)
            Assert.Contains("DESTORNILLADOR PALETA 6 MM", emitidos)
            Dim pendientes = Paginas(bd, 2)
            Assert.Contains("MARTILLO CARPINTERO 16 OZ", pendientes)
            Assert.DoesNotContain("DESTORNILLADOR PALETA 6 MM", pendientes)
        End Using
    End Sub

End Class
