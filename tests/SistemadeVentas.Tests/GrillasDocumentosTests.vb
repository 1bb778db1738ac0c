''' <summary>
''' The filters of the main window's document and guide grids, as Filtrar_Documentos and
''' Filtrar_Guias hand them to the program's own ClsEncabezado (Lista_DocumentoS, Lista_Guias), on
''' the seeded demo database (BaseDemo, GrillasPuntoVentaTests.vb): dates as es-CL text, both bounds
''' at this instant for "today".
''' </summary>
Public Class GrillasDocumentosTests

    <Fact>
    Public Sub DocumentosDeHoy_EmitidosYPorEmitirSeparadosPorFlgImp()
        Using bd As New BaseDemo()
            Dim enc = bd.Nuevo("ClsEncabezado")
            Dim emitidos = Folios(enc.Lista_DocumentoS(Documentos("S")))
            Dim porEmitir = Folios(enc.Lista_DocumentoS(Documentos("N")))

            Assert.Contains("1001", emitidos)
            Assert.Contains("501", emitidos)
            Assert.DoesNotContain("1002", emitidos)
            Assert.Contains("1002", porEmitir)
            Assert.DoesNotContain("1001", porEmitir)
        End Using
    End Sub

    <Fact>
    Public Sub Guias_PendientesSinFacturaYFacturadasConSuFactura()
        Using bd As New BaseDemo()
            Dim enc = bd.Nuevo("ClsEncabezado")
            Dim pendientes = Folios(enc.Lista_Guias(Guias("2")))
            Dim facturadas As Data.DataTable = enc.Lista_Guias(Guias("3")).Tables(0)

            Assert.Contains("2002", pendientes)
            Assert.DoesNotContain("2001", pendientes)
            Assert.Equal("1001", facturadas.Select("numinv = 2001").Single()("docref").ToString())
            Assert.Empty(facturadas.Select("numinv = 2002"))
        End Using
    End Sub

    ' The keys Filtrar_Documentos fills when the tab opens on "today" with every combo on its
    ' "all" row; the business-unit combo has no selection, so unineg goes empty.
    Private Shared Function Documentos(ByVal flgimp As String) As Dictionary(Of String, String)
        Return New Dictionary(Of String, String) From {
            {"FecIni", Date.Now}, {"FecFin", Date.Now}, {"Rut", "0"}, {"GruDoc", "10"}, {"CodDoc", "0"}, {"Filtro", "1"},
            {"codloc", "0"}, {"FlgImp", flgimp}, {"puntoventa", "0"}, {"codpag", "0"}, {"login", "*"},
            {"vendedor", "0"}, {"cajero", "0"}, {"unineg", ""}, {"contab", "-1"}, {"numdoc", ""},
            {"origen", "-1"}, {"muestraCompra", "0"}}
    End Function

    ' Filtrar_Guias on "this month" (CheckUltMesGuia), every guide type and number.
    Private Shared Function Guias(ByVal filtro As String) As Dictionary(Of String, String)
        Return New Dictionary(Of String, String) From {
            {"FecIni", DateSerial(Year(Date.Now), Month(Date.Now), 1)}, {"FecFin", DateSerial(Year(Date.Now), Month(Date.Now) + 1, 0)},
            {"Rut", "0"}, {"GruDoc", "50"}, {"CodDoc", "0"}, {"Filtro", filtro}, {"codloc", "0"},
            {"solotraslado", "0"}, {"numguia", "0"}}
    End Function

    Private Shared Function Folios(ByVal lista As Data.DataSet) As String()
        Assert.True(lista.Tables.Count > 0, "la lista no devolvió tabla")
        Return lista.Tables(0).Rows.Cast(Of Data.DataRow)().Select(Function(f) f("numinv").ToString()).ToArray()
    End Function

End Class
