''' <summary>
''' The other sales-document screens (guide invoicing, receipts register, ledger file, payments ...) driven
''' through their own members on the seeded demo database (BaseDemo, GrillasPuntoVentaTests.vb).
''' </summary>
Public Class DocumentosVariosTests

    <Fact>
    Public Sub FacturarGuias_DosGuiasEnUnaFactura_GuiasMarcadasYReferenciadas()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            ' A second pending guide of client 96555444 beside the demo's 2002, made as BtnGuias makes it.
            Dim guia = bd.Formulario("FrmDocumentos")
            guia.Tag = New String() {"2", Nothing, Nothing, Nothing}
            guia.Show()
            guia.NuevoDocumento()
            Campo(guia, "txtRutcte").Text = "96555444"
            guia.Consulta_Cte(False)
            guia.AgregarArticulo("0101001", 3D)
            Campo(guia, "txtNuminv").Text = "2004"
            Assert.True(guia.Grabar())
            guia.Close()

            Dim frm = bd.Formulario("FrmFacturarGuiasDespacho")
            frm.Show()
            Campo(frm, "TxtRutcte").Text = "96555444"
            frm.CargarGuias()
            Dim guias As Data.DataTable = Campo(frm, "DgvGuias").DataSource
            Assert.Equal(2, guias.Rows.Count)
            For Each fila As Data.DataRow In guias.Rows
                fila("Sel") = True
            Next
            Assert.True(frm.Facturar(1, "1005"), String.Join(" | ", avisos.Textos))

            Assert.Equal(0, CType(Campo(frm, "DgvGuias").DataSource, Data.DataTable).Rows.Count)
            ' 8 screwdrivers of 2002 and 3 hammers of 2004: 50000 net.
            Assert.Equal("59500", Valor(bd, "SELECT CAST(total AS int) FROM venEncabezado WHERE grudoc = 10 AND coddoc = 1 AND numinv = 1005"))
            Assert.Equal("2", Valor(bd, "SELECT COUNT(*) FROM venEncabezado WHERE grudoc = 50 AND numinv IN (2002, 2004) AND tip_con = 1 AND doc_con = 1005"))
            Assert.Equal("2", Valor(bd, "SELECT COUNT(*) FROM venReferencias WHERE codsii = 33 AND numinv = 1005 AND codsiiref = 52"))
        End Using
    End Sub

    <Fact>
    Public Sub FacturarGuias_SinGuiaElegida_NoGraba()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            Dim frm = bd.Formulario("FrmFacturarGuiasDespacho")
            frm.Show()
            Campo(frm, "TxtRutcte").Text = "96555444"
            frm.CargarGuias()
            Assert.False(frm.Facturar(1, "1005"))
            Assert.Single(avisos.Textos)
            Assert.Equal("0", Valor(bd, "SELECT COUNT(*) FROM venEncabezado WHERE grudoc = 10 AND numinv = 1005"))
        End Using
    End Sub

    Private Shared Function Valor(ByVal bd As BaseDemo, ByVal sql As String) As String
        Using cn As New Data.SqlClient.SqlConnection(bd.StrCon)
            cn.Open()
            Return Convert.ToString(New Data.SqlClient.SqlCommand(sql, cn).ExecuteScalar())
        End Using
    End Function

    Private Shared Function Campo(ByVal frm As Object, ByVal nombre As String) As Object
        Return frm.Controls.Find(nombre, True)(0)
    End Function

End Class
