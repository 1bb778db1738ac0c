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
            Boleta(bd, "1") : Boleta(bd, "2")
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

    ' An electronic receipt (coddoc 4, SII 39) of one hammer, saved and issued through FrmDocumentos.
    Friend Shared Sub Boleta(ByVal bd As BaseDemo, ByVal folio As String)
        bd.Nuevo("Registro").GetType().Assembly _
            .GetType("Sistema_de_Ventas.My.DTE.Estructuras.Empresa.mdlEmpresa").GetMethod("Actualizar").Invoke(Nothing, {"76123456"})
        Dim frm = bd.Formulario("FrmDocumentos")
        frm.Tag = New String() {"1", Nothing, Nothing, Nothing}
        frm.Show()
        frm.Carga_tipo_doc(True)
        frm.NuevoDocumento()
        Campo(frm, "Cmb_TipoDocto").SelectedValue = 4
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
