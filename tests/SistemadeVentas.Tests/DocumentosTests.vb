''' <summary>
''' FrmDocumentos as the ribbon opens it (Tag(0) 1 documents, 2 guides), driven through its own
''' members on the seeded demo database (BaseDemo, GrillasPuntoVentaTests.vb).
''' </summary>
Public Class DocumentosTests

    <Fact>
    Public Sub Factura_DosArticulos_TotalesConIvaGrabadaYEnLaGrillaDeDocumentos()
        Using bd As New BaseDemo()
            Dim frm = Abrir(bd, "1")
            Campo(frm, "txtRutcte").Text = "77111222"
            frm.Consulta_Cte(False)
            frm.AgregarArticulo("0101001", 2D)
            frm.AgregarArticulo("0101002", 4D)
            Assert.Equal("30000", Campo(frm, "TxtNeto").Text)
            Assert.Equal("5700", Campo(frm, "TxtIva").Text)
            Assert.Equal("35700", Campo(frm, "TxtTotal").Text)

            Campo(frm, "txtNuminv").Text = "1003"
            Assert.True(frm.Grabar())
            frm.Close()

            Dim filtro As New Dictionary(Of String, String) From {
                {"FecIni", Date.Now}, {"FecFin", Date.Now}, {"Rut", "0"}, {"GruDoc", "10"}, {"CodDoc", "0"}, {"Filtro", "1"},
                {"codloc", "0"}, {"FlgImp", "N"}, {"puntoventa", "0"}, {"codpag", "0"}, {"login", "*"},
                {"vendedor", "0"}, {"cajero", "0"}, {"unineg", ""}, {"contab", "-1"}, {"numdoc", ""},
                {"origen", "-1"}, {"muestraCompra", "0"}}
            Dim fila = CType(bd.Nuevo("ClsEncabezado").Lista_DocumentoS(filtro), Data.DataSet).Tables(0).Select("numinv = 1003").Single()
            Assert.Equal(35700D, Convert.ToDecimal(fila("total")))
        End Using
    End Sub

    ' The form as BtnIngresoDocumentos (modo "1") or BtnGuias ("2") opens it: shown, types loaded, a new document.
    Private Shared Function Abrir(ByVal bd As BaseDemo, ByVal modo As String) As Object
        Dim frm = bd.Formulario("FrmDocumentos")
        frm.Tag = New String() {modo, Nothing, Nothing, Nothing}
        frm.Show()
        frm.Carga_tipo_doc(True)
        frm.NuevoDocumento()
        Return frm
    End Function

    Private Shared Function Campo(ByVal frm As Object, ByVal nombre As String) As Object
        Return frm.Controls.Find(nombre, True)(0)
    End Function

End Class
