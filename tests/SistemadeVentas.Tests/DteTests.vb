''' <summary>
''' The DTE screens (folio control, a DTE's SII state and history, RCOF, assignment) driven through
''' their own members on the seeded demo database (BaseDemo, GrillasPuntoVentaTests.vb).
''' </summary>
Public Class DteTests

    <Fact>
    Public Sub ControlFolio_CafDeBoletasCargadoYDosBoletasEmitidas_MuestraUsadosYDisponibles()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            Dim frm = bd.Formulario("FrmControlFolio")
            frm.CargarCaf(Caf(bd, 39, 1, 50))
            Emitir(bd, 4, "1") : Emitir(bd, 4, "2")
            frm.Listar()
            Dim fila = CType(Campo(frm, "DgvFolios").DataSource, Data.DataTable).Select("Tipo = 39").Single()
            Assert.Equal({"1", "50", "2", "2", "48"}, {"Desde", "Hasta", "Usados", "Ultimo", "Disponibles"}.Select(Function(c) fila(c).ToString()).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub ControlFolio_ArchivoSinRango_NoSeCarga()
        Using bd As New BaseDemo()
            Dim ruta = IO.Path.GetTempFileName()
            IO.File.WriteAllText(ruta, "<AUTORIZACION><CAF><DA><TD>39</TD></DA></CAF></AUTORIZACION>")
            Assert.ThrowsAny(Of Exception)(Sub() bd.Formulario("FrmControlFolio").CargarCaf(ruta))
            Assert.Equal("0", Valor(bd, "SELECT COUNT(*) FROM VENcaf WHERE codsii = 39"))
        End Using
    End Sub

    <Fact>
    Public Sub EstadoEHistorialSii_FacturaEmitidaYAceptada_MuestraEstadoYEventos()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            Emitir(bd, 1, "1004")
            bd.Ejecutar("UPDATE venEncabezado SET estado_sii = 3, fecmod = GETDATE() WHERE codsii = 33 AND numinv = 1004")
            Dim estado = bd.Formulario("AyuDTE")
            estado.Cargar("33", "1004")
            Dim filas = CType(Campo(estado, "DgvEstado").DataSource, Data.DataTable).Rows.Cast(Of Data.DataRow)().ToDictionary(Function(f) f(0).ToString(), Function(f) f(1).ToString())
            Assert.Equal("Aceptado", filas("Estado SII"))
            Assert.NotEqual("No generado", filas("DTE firmado"))
            Dim historial = bd.Formulario("AyuDteHistorialDocumentoSii")
            historial.Cargar("33", "1004")
            Dim eventos = CType(Campo(historial, "DgvHistorial").DataSource, Data.DataTable).Rows.Cast(Of Data.DataRow)().Select(Function(f) f("Evento") & ":" & f("Detalle")).ToList()
            Assert.Equal({"Documento grabado:", "DTE generado y firmado:", "Estado SII:Aceptado"}, eventos.OrderBy(Function(x) x).ToArray())
        End Using
    End Sub

    ' A CAF file of type tipo, folios desde to hasta: the demo invoice CAF with its type and range changed.
    Private Shared Function Caf(ByVal bd As BaseDemo, ByVal tipo As Integer, ByVal desde As Long, ByVal hasta As Long) As String
        Dim texto As String
        Using cn As New Data.SqlClient.SqlConnection(bd.StrCon)
            cn.Open()
            texto = Text.Encoding.GetEncoding("ISO-8859-1").GetString(CType(New Data.SqlClient.SqlCommand("SELECT caf FROM VENcaf WHERE codsii = 33", cn).ExecuteScalar(), Byte()))
        End Using
        texto = texto.Replace("<TD>33</TD>", "<TD>" & tipo & "</TD>").Replace("<D>1</D><H>99999</H>", "<D>" & desde & "</D><H>" & hasta & "</H>")
        Dim ruta = IO.Path.Combine(IO.Path.GetTempPath(), "CAF_" & tipo & "_" & Guid.NewGuid().ToString("N") & ".xml")
        IO.File.WriteAllText(ruta, texto, Text.Encoding.GetEncoding("ISO-8859-1"))
        Return ruta
    End Function

    ' A document of type coddoc (1 invoice, 4 receipt) of one hammer, saved and issued through FrmDocumentos.
    Friend Shared Sub Emitir(ByVal bd As BaseDemo, ByVal coddoc As Integer, ByVal folio As String)
        Dim frm = bd.Formulario("FrmDocumentos")
        frm.GetType().Assembly.GetType("Sistema_de_Ventas.My.DTE.Estructuras.Empresa.mdlEmpresa").GetMethod("Actualizar").Invoke(Nothing, {"76123456"})
        frm.Tag = New String() {"1", Nothing, Nothing, Nothing}
        frm.Show()
        frm.Carga_tipo_doc(True)
        frm.NuevoDocumento()
        Campo(frm, "Cmb_TipoDocto").SelectedValue = coddoc
        Campo(frm, "txtRutcte").Text = "77111222"
        frm.Consulta_Cte(False)
        frm.AgregarArticulo("0101001", 1D)
        Campo(frm, "txtNuminv").Text = folio
        Assert.True(frm.Grabar())
        Assert.True(frm.GenerarDTE(False, False, False, False))
        frm.Close()
    End Sub

    Friend Shared Function Valor(ByVal bd As BaseDemo, ByVal sql As String) As String
        Using cn As New Data.SqlClient.SqlConnection(bd.StrCon)
            cn.Open()
            Return Convert.ToString(New Data.SqlClient.SqlCommand(sql, cn).ExecuteScalar())
        End Using
    End Function

    Private Shared Function Campo(ByVal frm As Object, ByVal nombre As String) As Object
        Return frm.Controls.Find(nombre, True)(0)
    End Function

End Class
