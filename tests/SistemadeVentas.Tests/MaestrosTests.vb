Imports System.Reflection
Imports System.Windows.Forms

''' <summary>
''' The master screens on the demo database (BaseDemo): each one adds, edits and deletes through its own
''' buttons and its first-commit class, and refuses what its code refuses (an empty field, a code in use).
''' </summary>
Public Class MaestrosTests

    ''' <summary>
    ''' Types the "Control=text" pairs given into the form's text boxes, then runs the form's handler of
    ''' the button named, answering every message box it opens with the box's first button (Sí /
    ''' Aceptar); returns the texts of the boxes, one a line.
    ''' </summary>
    Private Shared Function Pulsar(ByVal form As Form, ByVal boton As String, ByVal ParamArray campos() As String) As String
        ' Each pair splits at its first "=": the text before it names the control and everything
        ' after it becomes the text. For example, "TxtNombre=" empties the box, and a value that
        ' itself holds "=" is kept whole.
        For Each campo In campos
            ' The name is looked up only among the form's direct children, so a box inside a
            ' container would not be found here.
            form.Controls(campo.Split("="c)(0)).Text = campo.Substring(campo.IndexOf("="c) + 1)
        Next
        ' The handler runs inside Contestando, so any message box it opens is answered, and its
        ' text comes back as the result.
        Return EstacionamientoTests.Contestando(Sub() form.GetType().GetMethod(boton & "_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, {Nothing, EventArgs.Empty}))
    End Function

    Private Shared Function Abrir(ByVal bd As BaseDemo, ByVal nombre As String) As Form
        ' Shows the form so that its Load runs and fills its lists before any field is typed or
        ' button pressed.
        Dim form = CType(bd.Formulario(nombre), Form)
        form.Show()
        Return form
    End Function

    <Fact>
    Public Sub Familias_AltaEdicionBajaYEnUso()
        Using bd As New BaseDemo()
            Dim form = Abrir(bd, "FrmFamilia")
            Dim familia = bd.Nuevo("Familias")
            ' This folder is not created here. The log assertion below expects exactly one file in
            ' it, written by the save.
            Dim registro = Path.Combine(Path.GetTempPath(), "maestros-log-" & Guid.NewGuid().ToString("N"))
            bd.Variable("dirdellog") = registro
            ' Clears the session token so that the save takes the "not configured" branch whatever
            ' an earlier test left.
            bd.Variable("token") = Nothing   ' no session token for the sync service (another test may have left one)
            ' Pressing Grabar with both boxes empty must be refused with the message naming code
            ' and name.
            Assert.Contains("código y nombre", Pulsar(form, "BtnGrabar"))
            Pulsar(form, "BtnGrabar", "TxtCodigo=02", "TxtNombre=PINTURAS")
            CType(form.Controls("ChkExento"), CheckBox).Checked = True
            ' Saving code 02 again, with the exempt box checked, updates that family rather than
            ' adding another.
            Pulsar(form, "BtnGrabar", "TxtCodigo=02", "TxtNombre=PINTURAS Y BARNICES")
            familia.codfam = "02"
            Assert.True(familia.Leer())
            Assert.Equal("PINTURAS Y BARNICES", familia.nomfam)
            Assert.Equal(1L, familia.exento)
            ' The sync service has no address or token here: its own log line, and the save stands.
            Assert.Contains("[SYNC] URL o token no configurados; se omite la notificacion de familia", File.ReadAllText(Directory.GetFiles(registro).Single()))
            ' Family 01 is seeded and in use, so its delete is refused; the check at the end
            ' confirms it is still there.
            Assert.Contains("no se puede eliminar", Pulsar(form, "BtnEliminar", "TxtCodigo=01"))
            Pulsar(form, "BtnEliminar", "TxtCodigo=02")
            Assert.False(familia.Leer())
            familia.codfam = "01"
            Assert.True(familia.Leer())
            form.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Familias_CentralQueNoResponde_LaGrabacionNoLoEspera()
        Using bd As New BaseDemo()
            Dim form = Abrir(bd, "FrmFamilia")
            ' This base as the central (PriSyncConfig EsMaestro = 1), publishing to a server that takes the connection and never answers.
            form.GetType().Assembly.GetType("Sistema_de_Ventas.ClsSyncMaestros").GetField("_rolCache", BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, 1)
            ' The listener is started but nothing accepts from it: connections are queued and
            ' never answered, which stands in for a central that hangs.
            Dim central As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
            central.Start()
            Dim url = bd.Variable("urlApiSync")
            bd.Variable("urlApiSync") = "http://127.0.0.1:" & CType(central.LocalEndpoint, Net.IPEndPoint).Port
            bd.Variable("token") = "demo"
            Dim reloj = Diagnostics.Stopwatch.StartNew()
            Pulsar(form, "BtnGrabar", "TxtCodigo=02", "TxtNombre=PINTURAS")
            ' The save must return within 10 seconds even though the publish request gets no
            ' answer.
            Assert.InRange(reloj.Elapsed.TotalSeconds, 0, 10)
            ' Restores the shared URL and token so that later tests do not publish to this
            ' listener.
            bd.Variable("urlApiSync") = url : bd.Variable("token") = Nothing
            central.Stop()
            form.Close()
        End Using
    End Sub

    <Fact>
    Public Sub SubFamilias_AltaEdicionBajaYEnUso()
        Using bd As New BaseDemo()
            Dim form = Abrir(bd, "FrmSubFamilia")
            Dim subfamilia = bd.Nuevo("SubFamilias")
            ' A subfamily under a family code that does not exist (09) is refused before any row
            ' is written.
            Assert.Contains("La familia no existe", Pulsar(form, "BtnGrabar", "TxtFamilia=09", "TxtCodigo=02", "TxtNombre=ELECTRICAS"))
            Pulsar(form, "BtnGrabar", "TxtFamilia=01", "TxtCodigo=02", "TxtNombre=ELECTRICAS")
            Pulsar(form, "BtnGrabar", "TxtFamilia=01", "TxtCodigo=02", "TxtNombre=HERRAMIENTAS ELECTRICAS")
            subfamilia.codfam = "01" : subfamilia.codsub = "02"
            Assert.True(subfamilia.Leer())
            Assert.Equal("HERRAMIENTAS ELECTRICAS", subfamilia.nomsub)
            ' Subfamily 01 of family 01 is seeded and in use, so deleting it is refused.
            Assert.Contains("no se puede eliminar", Pulsar(form, "BtnEliminar", "TxtFamilia=01", "TxtCodigo=01"))
            Pulsar(form, "BtnEliminar", "TxtFamilia=01", "TxtCodigo=02")
            Assert.False(subfamilia.Leer())
        End Using
    End Sub

    <Fact>
    Public Sub Unidades_AltaEdicionBajaYEnUso()
        Using bd As New BaseDemo()
            Dim form = Abrir(bd, "FrmUniMedida")
            Dim unidad = bd.Nuevo("Unidades")
            ' A non-numeric code such as "CJ" is refused with the numeric-code message.
            Assert.Contains("código numérico", Pulsar(form, "BtnGrabar", "TxtCodigo=CJ", "TxtNombre=CAJA"))
            Pulsar(form, "BtnGrabar", "TxtCodigo=3", "TxtNombre=CAJA", "TxtAbreviatura=CJ")
            Pulsar(form, "BtnGrabar", "TxtCodigo=3", "TxtNombre=CAJA 12", "TxtAbreviatura=CJ")
            unidad.coduni = "3"
            Assert.True(unidad.Leer())
            Assert.Equal("CAJA 12", unidad.nomuni)
            ' Unit 1 is in use, and the refusal names the inventory system.
            Assert.Contains("Sistema de Inventario", Pulsar(form, "BtnEliminar", "TxtCodigo=1"))
            Pulsar(form, "BtnEliminar", "TxtCodigo=3")
            Assert.False(unidad.Leer())
        End Using
    End Sub

    <Fact>
    Public Sub Unidades_CodigoGrabadoSinLeerlo_GrabarDevuelveFalse()
        Using bd As New BaseDemo()
            ' Copies the demo connection into the program's StrCon variable, since the class is
            ' used here with no form open.
            bd.Variable("StrCon") = bd.StrCon
            Dim unidad = bd.Nuevo("Unidades")
            unidad.coduni = "1" : unidad.nomuni = "CAJA"
            Dim grabada As Boolean = True
            ' Code 1 already exists, so saving it without reading it first tries a second insert.
            ' The key error is shown in a box, and Grabar returns False.
            Assert.Contains("PRIMARY KEY", EstacionamientoTests.Contestando(Sub() grabada = unidad.Grabar()))
            Assert.False(grabada)
        End Using
    End Sub

    <Fact>
    Public Sub UnidadesDeNegocio_AltaEdicionBajaYEnUso()
        Using bd As New BaseDemo()
            Dim form = Abrir(bd, "FrmCentroCosto")
            Dim unidad = bd.Nuevo("UniNeg")
            Assert.Contains("nombre de la unidad", Pulsar(form, "BtnGrabar", "TxtCodigo=3", "TxtNombre="))
            Pulsar(form, "BtnGrabar", "TxtCodigo=3", "TxtNombre=ARRIENDOS")
            Pulsar(form, "BtnGrabar", "TxtCodigo=3", "TxtNombre=ARRIENDOS Y LEASING", "TxtComentario=SUR")
            unidad.codcen = "3"
            Assert.True(unidad.Leer())
            Assert.Equal("ARRIENDOS Y LEASING", unidad.nomcen)
            Assert.Equal("SUR", unidad.coment)
            ' Points every quotation at business unit 1, so deleting unit 1 is refused with a
            ' message naming quotations.
            bd.Ejecutar("UPDATE cotNotaPedido SET unineg = 1")
            Assert.Contains("Cotizaciones", Pulsar(form, "BtnEliminar", "TxtCodigo=1"))
            Pulsar(form, "BtnEliminar", "TxtCodigo=3")
            Assert.False(unidad.Leer())
        End Using
    End Sub

    <Fact>
    Public Sub Motivos_AltaEdicionBaja()
        Using bd As New BaseDemo()
            Dim form = Abrir(bd, "FrmMotivos")
            Dim motivo = bd.Nuevo("ClsMotivo")
            ' An empty code is refused as a non-numeric one.
            Assert.Contains("código numérico", Pulsar(form, "BtnGrabar", "TxtCodigo=", "TxtNombre=STOCK"))
            Pulsar(form, "BtnGrabar", "TxtCodigo=3", "TxtNombre=STOCK")
            Pulsar(form, "BtnGrabar", "TxtCodigo=3", "TxtNombre=SIN STOCK")
            motivo.codmotivo = "3"
            Assert.True(motivo.Leer())
            Assert.Equal("SIN STOCK", motivo.descripcion)
            Pulsar(form, "BtnEliminar", "TxtCodigo=3")
            Assert.False(motivo.Leer())
        End Using
    End Sub

    <Fact>
    Public Sub Zonas_AltaEdicionBaja()
        Using bd As New BaseDemo()
            Dim form = Abrir(bd, "FrmZonas")
            Dim zona = bd.Nuevo("Zona")
            Assert.Contains("nombre de la zona", Pulsar(form, "BtnGrabar", "TxtCodigo=3", "TxtNombre="))
            Pulsar(form, "BtnGrabar", "TxtCodigo=3", "TxtNombre=BARRA")
            ' The active box is unchecked before the second save, so the edit stores Activo as 0.
            CType(form.Controls("ChkActivo"), CheckBox).Checked = False
            Pulsar(form, "BtnGrabar", "TxtCodigo=3", "TxtNombre=BARRA ALTA")
            zona.id = 3
            Assert.True(zona.Leer())
            Assert.Equal("BARRA ALTA", zona.nombre)
            Assert.Equal(0, zona.Activo)
            Pulsar(form, "BtnEliminar", "TxtCodigo=3")
            Assert.False(zona.Leer())
        End Using
    End Sub

    <Fact>
    Public Sub Cobradores_AltaEdicionBaja()
        Using bd As New BaseDemo()
            Dim form = Abrir(bd, "FrmCobradores")
            Dim cobrador = bd.Nuevo("Cobradores")
            Assert.Contains("nombre del cobrador", Pulsar(form, "BtnGrabar", "TxtCodigo=2", "TxtNombre="))
            Pulsar(form, "BtnGrabar", "TxtCodigo=2", "TxtNombre=LUIS DIAZ")
            Pulsar(form, "BtnGrabar", "TxtCodigo=2", "TxtNombre=LUIS DIAZ MORA")
            cobrador.codcob = "2"
            Assert.True(cobrador.Leer())
            Assert.Equal("LUIS DIAZ MORA", cobrador.nomcob)
            Pulsar(form, "BtnEliminar", "TxtCodigo=2")
            Assert.False(cobrador.Leer())
        End Using
    End Sub

    <Fact>
    Public Sub ImpuestosAdicionales_ListaAltaEdicionBaja()
        Using bd As New BaseDemo()
            Dim form = Abrir(bd, "FrmImpAdicional")
            Dim impuesto = bd.Nuevo("ClsImpuestos")
            Dim lista = CType(form.Controls("DgvImpuestos"), DataGridView)
            ' The demo database starts with two additional taxes in the list. Adding code 25 makes
            ' three, and deleting it brings the list back to two.
            Assert.Equal(2, lista.Rows.Count)
            Assert.Contains("valor del impuesto", Pulsar(form, "BtnGrabar", "TxtCodigo=25", "TxtNombre=VINOS", "TxtValor="))
            Pulsar(form, "BtnGrabar", "TxtCodigo=25", "TxtNombre=VINOS", "TxtValor=20.5")
            Assert.Equal(3, lista.Rows.Count)
            Pulsar(form, "BtnGrabar", "TxtCodigo=25", "TxtNombre=VINOS Y CHICHAS", "TxtValor=20.5")
            impuesto.codigo = "25"
            Assert.True(impuesto.Leer())
            Assert.Equal("VINOS Y CHICHAS", impuesto.descripcion)
            Pulsar(form, "BtnEliminar", "TxtCodigo=25")
            Assert.False(impuesto.Leer())
            Assert.Equal(2, lista.Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub Bodegas_ListaAltaEdicionBajaYEnUso()
        Using bd As New BaseDemo()
            Dim form = Abrir(bd, "FrmBodegas")
            Dim bodega = bd.Nuevo("Bodega")
            Dim lista = CType(form.Controls("DgvBodegas"), DataGridView)
            ' A save with an empty name is refused with the message naming name and branch.
            Assert.Contains("nombre y sucursal", Pulsar(form, "BtnGrabar", "TxtCodigo=2", "TxtNombre="))
            Pulsar(form, "BtnGrabar", "TxtCodigo=2", "TxtNombre=BODEGA SUR")
            Assert.Equal(2, lista.Rows.Count)
            Pulsar(form, "BtnGrabar", "TxtCodigo=2", "TxtNombre=BODEGA SUR 2")
            bodega.codbod = "2"
            Assert.True(bodega.Leer())
            Assert.Equal("BODEGA SUR 2", bodega.nombod)
            ' Branch 1 is stored although no branch was typed into the form.
            Assert.Equal(1, bodega.CodSuc)
            Assert.Contains("Sistema de Inventario", Pulsar(form, "BtnEliminar", "TxtCodigo=1"))
            Pulsar(form, "BtnEliminar", "TxtCodigo=2")
            Assert.False(bodega.Leer())
            Assert.Equal(1, lista.Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub Bodega_BorradaYGrabadaOtraVez_QuedaGrabada()
        Using bd As New BaseDemo()
            bd.Variable("StrCon") = bd.StrCon
            Dim bodega = bd.Nuevo("Bodega")
            bodega.codbod = "2" : bodega.nombod = "BODEGA SUR" : bodega.CodSuc = 1
            ' Save, delete and save again must each succeed, and the final read shows the row
            ' present after the second save.
            Assert.True(bodega.Grabar())
            Assert.True(bodega.Borrar())
            Assert.True(bodega.Grabar())
            Assert.Equal("BODEGA SUR", DocumentosTests.Valor(bd, "SELECT nombod FROM InvBodega WHERE codbod = 2"))
        End Using
    End Sub

    <Fact>
    Public Sub Analisis_BorradoYGrabadoOtraVez_QuedaGrabado()
        Using bd As New BaseDemo()
            bd.Variable("StrCon") = bd.StrCon
            Dim analisis = bd.Nuevo("Analisis")
            ' Code 3 under analysis type 1, followed by the same save, delete and save cycle on a
            ' type (2) and on a sales analysis (code 4).
            analisis.tipo = "1" : analisis.codana = "3" : analisis.nomana = "WEB"
            Assert.True(analisis.Grabar())
            Assert.True(analisis.Borrar())
            Assert.True(analisis.Grabar())
            Assert.Equal("WEB", DocumentosTests.Valor(bd, "SELECT descripcion FROM conAnalisis WHERE codigoAnalisis = '3'"))
            Dim tipo = bd.Nuevo("Analisis")
            tipo.tipo = "2" : tipo.nomana = "COMPRAS"
            Assert.True(tipo.GrabarTipo())
            Assert.True(tipo.BorrarTipo())
            Assert.True(tipo.GrabarTipo())
            Assert.Equal("COMPRAS", DocumentosTests.Valor(bd, "SELECT descripcion FROM conTipoAnalisis WHERE tipoanalisis = '2'"))
            Dim venta = bd.Nuevo("AnalisisVenta")
            venta.codana = "4" : venta.nomana = "TIENDA"
            Assert.True(venta.Grabar())
            Assert.True(venta.Borrar())
            Assert.True(venta.Grabar())
            Assert.Equal("TIENDA", DocumentosTests.Valor(bd, "SELECT descripcion FROM conAnalisis WHERE codigoAnalisis = '4'"))
        End Using
    End Sub

    <Fact>
    Public Sub Analisis_LeidoPorNombreEnOtroTipo_GrabaYBorraSoloSuFila()
        Using bd As New BaseDemo()
            bd.Variable("StrCon") = bd.StrCon
            ' Adds a second row with code 1, under type 2 and named BODEGA, beside the existing
            ' code 1 row named MESON.
            bd.Ejecutar("INSERT INTO conAnalisis (tipoAnalisis, codigoAnalisis, descripcion) VALUES ('2', '1', 'BODEGA')")
            Dim analisis = bd.Nuevo("Analisis")
            ' Reading by name loads the type 2 row, so the update and delete below must touch only
            ' that row.
            Assert.True(analisis.LeerNombre("BODEGA"))
            analisis.nomana = "BODEGA NORTE"
            Assert.True(analisis.Grabar())
            Assert.Equal("BODEGA NORTE", DocumentosTests.Valor(bd, "SELECT descripcion FROM conAnalisis WHERE tipoAnalisis = '2'"))
            ' Both code 1 rows still exist after the update, so the save did not match on code
            ' alone.
            Assert.Equal("2", DocumentosTests.Valor(bd, "SELECT COUNT(*) FROM conAnalisis WHERE codigoAnalisis = '1'"))
            Assert.True(analisis.Borrar())
            ' After the delete, the only code 1 row left is the original MESON.
            Assert.Equal("MESON", DocumentosTests.Valor(bd, "SELECT descripcion FROM conAnalisis WHERE codigoAnalisis = '1'"))
        End Using
    End Sub

    <Fact>
    Public Sub AnalisisVenta_LeidoPorNombreOGrabadoSinCodigo_ActualizaSuFila()
        Using bd As New BaseDemo()
            bd.Variable("StrCon") = bd.StrCon
            Dim venta = bd.Nuevo("AnalisisVenta")
            ' The seeded sale analysis named TERRENO has code 2; renaming it must update that row.
            Assert.True(venta.LeerNombre("TERRENO"))
            venta.nomana = "TERRENO SUR"
            ' Run under Contestando, so that any box the save opens is answered.
            EstacionamientoTests.Contestando(Sub() venta.Grabar())
            Assert.Equal("TERRENO SUR", DocumentosTests.Valor(bd, "SELECT descripcion FROM conAnalisis WHERE codigoAnalisis = '2'"))
            Dim nueva = bd.Nuevo("AnalisisVenta")
            nueva.nomana = "TIENDA"
            ' Saved with no code and True, the new analysis gets code 3, as the read below shows.
            Assert.True(nueva.Grabar(True))
            nueva.nomana = "TIENDA WEB"
            ' The second save, on the same object, renames code 3 rather than inserting another
            ' row.
            Assert.True(nueva.Grabar())
            Assert.Equal("TIENDA WEB", DocumentosTests.Valor(bd, "SELECT descripcion FROM conAnalisis WHERE codigoAnalisis = '3'"))
        End Using
    End Sub

    <Fact>
    Public Sub RegionesYCiudades_CargaCombo_DejaLaTablaLeidaYFallaSinTabla()
        Using bd As New BaseDemo()
            ' Opens the connection class first, as the region class is used directly here.
            bd.Formulario("ClsConexión")
            Dim region = bd.Nuevo("ClsRegion")
            ' The Region table is created only by this test, with one row (13, METROPOLITANA).
            bd.Ejecutar("CREATE TABLE Region (Id int, Region varchar(50))")
            bd.Ejecutar("INSERT INTO Region VALUES (13, 'METROPOLITANA')")
            Assert.True(region.CargaComboRegion())
            Assert.Equal("METROPOLITANA", region.Tabla.Rows(0)("Region"))
            Dim cargada As Boolean = True
            ' With no Ciudad table, loading cities shows an error naming it and returns False.
            Assert.Contains("Ciudad", EstacionamientoTests.Contestando(Sub() cargada = region.CargaComboCiudad()))
            Assert.False(cargada)
            bd.Ejecutar("CREATE TABLE Ciudad (Id int, Id_Region int, Ciudad varchar(50))")
            bd.Ejecutar("INSERT INTO Ciudad VALUES (1, 13, 'SANTIAGO')")
            ' Cities are filtered by this region id, so SANTIAGO (region 13) is the row returned.
            region.Id_Region = "13"
            Assert.True(region.CargaComboCiudad())
            Assert.Equal("SANTIAGO", region.Tabla.Rows(0)("Ciudad"))
        End Using
    End Sub

    <Fact>
    Public Sub Analisis_TiposYCodigosAltaEdicionBajaYEnUso()
        Using bd As New BaseDemo()
            Dim form = Abrir(bd, "FrmAnalisis")
            Dim analisis = bd.Nuevo("Analisis")
            ' Type 2 is created first, so codes can then be saved under it, while type 9 is
            ' refused.
            Pulsar(form, "BtnGrabarTipo", "TxtTipo=2", "TxtNomTipo=COMPRAS")
            Assert.Contains("El tipo de análisis no existe", Pulsar(form, "BtnGrabar", "TxtTipo=9", "TxtCodigo=3", "TxtNombre=WEB"))
            Pulsar(form, "BtnGrabar", "TxtTipo=2", "TxtCodigo=3", "TxtNombre=WEB")
            Pulsar(form, "BtnGrabar", "TxtTipo=2", "TxtCodigo=3", "TxtNombre=TIENDA WEB")
            analisis.tipo = "2" : analisis.codana = "3"
            Assert.True(analisis.Leer())
            Assert.Equal("TIENDA WEB", analisis.nomana)
            ' The grid shows the analysis codes, three after the new one.
            Assert.Equal(3, CType(form.Controls("DgvAnalisis"), DataGridView).Rows.Count)
            ' Every quotation now uses analysis 1, so code 1 of type 1 is in use and its delete is
            ' refused.
            bd.Ejecutar("UPDATE cotNotaPedido SET analisis = 1")
            Assert.Contains("Cotizaciones", Pulsar(form, "BtnEliminar", "TxtTipo=1", "TxtCodigo=1"))
            Pulsar(form, "BtnEliminar", "TxtTipo=2", "TxtCodigo=3")
            Assert.False(analisis.Leer())
            ' Type 2 is deleted after its only code has gone, while type 1 stays readable.
            Pulsar(form, "BtnEliminarTipo", "TxtTipo=2")
            Assert.False(analisis.LeerTipo())
            analisis.tipo = "1"
            Assert.True(analisis.LeerTipo())
        End Using
    End Sub

    <Fact>
    Public Sub CondicionesDePago_ListaAltaEdicionBaja()
        Using bd As New BaseDemo()
            Dim form = Abrir(bd, "FrmCondicionesDePago")
            Dim condicion = bd.Nuevo("ClsCondicionPago")
            Dim lista = CType(form.Controls("DgvCondiciones"), DataGridView)
            ' A save with an empty name is refused with the message naming name and days.
            Assert.Contains("nombre y días", Pulsar(form, "BtnGrabar", "TxtCodigo=3", "TxtNombre=", "TxtDias=60"))
            Pulsar(form, "BtnGrabar", "TxtCodigo=3", "TxtNombre=CREDITO 60", "TxtDias=60")
            Pulsar(form, "BtnGrabar", "TxtCodigo=3", "TxtNombre=CREDITO 60 DIAS", "TxtDias=60")
            Assert.Equal(3, lista.Rows.Count)
            condicion.codpag = "3"
            Assert.True(condicion.Leer())
            Assert.Equal("CREDITO 60 DIAS", condicion.nompag)
            ' The days value comes back as the text "60".
            Assert.Equal("60", condicion.candia)
            Pulsar(form, "BtnEliminar", "TxtCodigo=3")
            Assert.False(condicion.Leer())
            Assert.Equal(2, lista.Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub Monedas_AltaEdicionParidadYBaja()
        Using bd As New BaseDemo()
            Dim form = Abrir(bd, "FrmMonedas")
            Dim moneda = bd.Nuevo("Monedas")
            Assert.Contains("nombre de la moneda", Pulsar(form, "BtnGrabar", "TxtCodigo=3", "TxtNombre="))
            Pulsar(form, "BtnGrabar", "TxtCodigo=3", "TxtNombre=DOLAR")
            ' The parity is typed with a decimal comma (950,25).
            Pulsar(form, "BtnGrabar", "TxtCodigo=3", "TxtNombre=DOLAR USA", "TxtParidad=950,25")
            ' Pressed with no fields, so the parity is saved from what the boxes still hold: code
            ' 3 and 950,25.
            Pulsar(form, "BtnGrabarParidad")
            moneda.codmon = 3 : moneda.fecpar = Date.Today
            Assert.True(moneda.LeerParidad())
            ' The stored parity parses with the invariant culture as 950.25, so it is stored with
            ' a decimal point.
            Assert.Equal(950.25D, Decimal.Parse(moneda.monpar, Globalization.CultureInfo.InvariantCulture))
            ' A parity for a code with no currency (9) is refused.
            Assert.Contains("moneda existente", Pulsar(form, "BtnGrabarParidad", "TxtCodigo=9", "TxtParidad=1"))
            Pulsar(form, "BtnEliminar", "TxtCodigo=3")
            ' The code box still holds 3 after the delete, so a second delete finds no currency.
            Assert.Contains("La moneda no existe", Pulsar(form, "BtnEliminar"))
        End Using
    End Sub

    <Fact>
    Public Sub Ubicaciones_AyudaBuscaPorBodega()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            ' A second warehouse, NORTE, is added, and location B-02 is moved into it.
            bd.Ejecutar("INSERT INTO InvBodega (codbod, nombod, tipo, codSuc) VALUES (2, 'BODEGA NORTE', 1, 1)")
            bd.Ejecutar("UPDATE invUbicaciones SET codbod = 2 WHERE codigo = 'B-02'")
            Dim ayuda = Abrir(bd, "ayuUbicacion")
            Dim grilla = CType(ayuda.Controls.Find("dgvAyuda", True)(0), DataGridView)
            Dim metodo = Function(nombre As String) ayuda.GetType().GetMethod(nombre, BindingFlags.NonPublic Or BindingFlags.Instance)
            ' NORTE typed over the Bodega column (the third) and searched with Enter: only the location kept there.
            grilla.CurrentCell = grilla.Rows(0).Cells("bodega")
            ' A key pressed on the grid starts the search text in txtBuscar, and Enter there runs
            ' the search.
            metodo("dgvAyuda_KeyPress").Invoke(ayuda, {grilla, New KeyPressEventArgs("N"c)})
            ayuda.Controls.Find("txtBuscar", True)(0).Text = "NORTE"
            metodo("txtBuscar_KeyPress").Invoke(ayuda, {Nothing, New KeyPressEventArgs(ChrW(13))})
            ' No dialog may open, and only the location in warehouse NORTE is left in the grid.
            Assert.Empty(avisos.Textos)
            Assert.Equal({"B-02"}, grilla.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("codigo").Value)))
        End Using
    End Sub

    <Fact>
    Public Sub Monedas_AyudaSinResultados_EscapeLaCierraSinElegir()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            bd.Variable("codigomon") = ""
            Dim ayuda = Abrir(bd, "ayuMonedas")
            Dim grilla = CType(ayuda.Controls.Find("dgvAyuda", True)(0), DataGridView)
            Dim metodo = Function(nombre As String) ayuda.GetType().GetMethod(nombre, BindingFlags.NonPublic Or BindingFlags.Instance)
            ' A name no currency has, typed over the list and searched with Enter; then typed again over the empty list.
            grilla.CurrentCell = grilla.Rows(0).Cells(1)
            For Each letra In {"X"c, "Z"c}
                metodo("dgvAyuda_KeyPress").Invoke(ayuda, {grilla, New KeyPressEventArgs(letra)})
                ' Each key typed on the grid replaces the search text with that one letter.
                Assert.Equal(CStr(letra), ayuda.Controls.Find("txtBuscar", True)(0).Text)
                metodo("txtBuscar_KeyPress").Invoke(ayuda, {Nothing, New KeyPressEventArgs(ChrW(13))})
                Assert.Equal(0, grilla.Rows.Count)
            Next
            ' Escape hides the help and leaves codigomon as the empty string set above.
            metodo("dgvAyuda_KeyDown").Invoke(ayuda, {grilla, New KeyEventArgs(Keys.Escape)})
            Assert.False(ayuda.Visible)
            Assert.Equal("", bd.Variable("codigomon"))
        End Using
    End Sub

    <Fact>
    Public Sub CentroCosto_AyudaSinResultados_BuscaDeNuevoYEligeConEnter()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            bd.Variable("codigocen") = ""
            Dim ayuda = Abrir(bd, "ayuCentroCosto")
            Dim grilla = CType(ayuda.Controls.Find("dgvAyuda", True)(0), DataGridView)
            Dim metodo = Function(nombre As String) ayuda.GetType().GetMethod(nombre, BindingFlags.NonPublic Or BindingFlags.Instance)
            ' A name no business unit has, searched from the name column; Enter on the empty list leaves it open.
            grilla.CurrentCell = grilla.Rows(0).Cells(1)
            metodo("dgvAyuda_KeyPress").Invoke(ayuda, {grilla, New KeyPressEventArgs("X"c)})
            metodo("txtBuscar_KeyPress").Invoke(ayuda, {Nothing, New KeyPressEventArgs(ChrW(13))})
            Assert.Equal(0, grilla.Rows.Count)
            ' Enter on an empty list chooses nothing, and the help stays open.
            metodo("dgvAyuda_KeyDown").Invoke(ayuda, {grilla, New KeyEventArgs(Keys.Enter)})
            Assert.True(ayuda.Visible)
            ' Typed again over the empty list: the name is searched again, and the list keeps its headers.
            metodo("dgvAyuda_KeyPress").Invoke(ayuda, {grilla, New KeyPressEventArgs("S"c)})
            ayuda.Controls.Find("txtBuscar", True)(0).Text = "SERV"
            metodo("txtBuscar_KeyPress").Invoke(ayuda, {Nothing, New KeyPressEventArgs(ChrW(13))})
            ' After a new search the name column keeps its "Nombre" header.
            Assert.Equal("Nombre", grilla.Columns("descripcion").HeaderText)
            grilla.CurrentCell = grilla.Rows(0).Cells(1)
            ' Enter on the first row of the SERV results closes the help and puts that row's code,
            ' 2, into codigocen.
            metodo("dgvAyuda_KeyDown").Invoke(ayuda, {grilla, New KeyEventArgs(Keys.Enter)})
            Assert.False(ayuda.Visible)
            Assert.Equal("2", bd.Variable("codigocen"))
            Assert.Empty(avisos.Textos)
        End Using
    End Sub

    <Fact>
    Public Sub Vendedores_CajeroSupervisorTarjetaYEnUso()
        Using bd As New BaseDemo()
            Dim form = Abrir(bd, "FrmVendedores")
            Dim vendedor = bd.Nuevo("ClsVendedores")
            Assert.Contains("nombre del vendedor", Pulsar(form, "BtnGrabar", "TxtCodigo=3", "TxtNombre="))
            CType(form.Controls("ChkCajero"), CheckBox).Checked = True
            ' The first save is in lower case with the cashier box checked; the second, typed in
            ' upper case, also marks the seller as supervisor.
            Pulsar(form, "BtnGrabar", "TxtCodigo=3", "TxtNombre=maria lopez", "TxtComision=2")
            CType(form.Controls("ChkSupervisor"), CheckBox).Checked = True
            Pulsar(form, "BtnGrabar", "TxtCodigo=3", "TxtNombre=MARIA LOPEZ", "TxtComision=2")
            vendedor.codigo = "3"
            Assert.True(vendedor.Leer())
            Assert.Equal("MARIA LOPEZ", vendedor.nombre)
            Assert.Equal("1", vendedor.supervisor)
            ' The card button opens the report viewer, and exactly one viewer form must be open
            ' afterwards.
            Pulsar(form, "BtnTarjeta", "TxtCodigo=3")
            Dim visor = Application.OpenForms.Cast(Of Form)().Single(Function(f) f.GetType().Name = "FrmVisorStimulsoft")
            ' Reads the viewer's non-public control property and takes its report, whose rendered
            ' pages are then walked for text components.
            Dim informe = visor.GetType().GetProperty("StiViewerControl1", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(visor).Report
            Dim textos As New List(Of String)
            For Each pagina In informe.RenderedPages
                For Each componente In pagina.Components
                    If componente.GetType().Name = "StiText" Then textos.Add(componente.Text)
                Next
            Next
            Assert.Contains("SUPERVISOR", textos)
            Assert.Contains("MARIA LOPEZ", textos)
            Assert.Contains("CODIGO: 3", textos)
            visor.Close()
            ' Seller 1 is used by quotations, so its delete is refused.
            Assert.Contains("Cotizaciones", Pulsar(form, "BtnEliminar", "TxtCodigo=1"))
            Pulsar(form, "BtnEliminar", "TxtCodigo=3")
            Assert.False(vendedor.Leer())
        End Using
    End Sub

    <Fact>
    Public Sub Vendedores_ElComboDeVendedoresListaLosVendedores()
        Using bd As New BaseDemo()
            Dim cmb As New ComboBox()
            ' Vendedores fills the combo and returns True. Its DataSource is a table whose display
            ' and value members give each seller's name and code.
            Assert.True(bd.Formulario("ClsCargaCombos").Vendedores(cmb))
            Dim tabla = CType(cmb.DataSource, Data.DataTable)
            Assert.Contains("PEDRO SOTO", tabla.Rows.Cast(Of Data.DataRow)().Select(Function(r) CStr(r(cmb.DisplayMember))))
            ' PEDRO SOTO's value is code 2.
            Assert.Equal("2", CStr(tabla.Select("nomven = 'PEDRO SOTO'")(0)(cmb.ValueMember)))
        End Using
    End Sub

End Class
