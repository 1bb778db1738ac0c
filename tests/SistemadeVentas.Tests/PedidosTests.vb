Imports System.Windows.Forms

''' <summary>
''' The order screens (FrmNotaPedido and the forms around it) in-process on the demo database, driven
''' through their own controls and methods; a dialog they open is answered by a timer on the same thread.
''' </summary>
Public Class PedidosTests

    ''' <summary>
    ''' The dialogs' icons are pre-serialized resources read through System.Resources.Extensions, which the
    ''' program's config redirects to the copy beside it; the test host has no such redirect.
    ''' </summary>
    Shared Sub New()
        ' The resolver is registered in the shared constructor, so it is in place before any test
        ' body runs. It answers only requests whose name starts with System.Resources.Extensions.
        ' For every other assembly it returns Nothing, which leaves normal resolution to carry on.
        AddHandler AppDomain.CurrentDomain.AssemblyResolve,
            Function(s, e)
                If Not e.Name.StartsWith("System.Resources.Extensions,") Then Return Nothing
                ' First throws when no loaded assembly has that name, so this relies on the
                ' program's assembly already being in the domain when one of its resources is
                ' read.
                Dim programa = AppDomain.CurrentDomain.GetAssemblies().First(Function(a) a.GetName().Name = "Sistema de Ventas")
                ' The DLL is loaded from the folder the program's assembly was loaded from, not
                ' from the test host's folder.
                Return Reflection.Assembly.LoadFrom(Path.Combine(Path.GetDirectoryName(programa.Location), "System.Resources.Extensions.dll"))
            End Function
    End Sub

    ''' <summary>
    ''' Find with True searches every nested container, so controls inside panels or tabs are
    ''' reached. Indexing (0) throws when no control has that name, so a renamed control fails the
    ''' test right at the lookup. The result is returned as Object, and callers either assign it to
    ''' a typed variable or use its members late-bound.
    ''' </summary>
    Private Shared Function Control(ByVal f As Form, ByVal nombre As String) As Object
        Return f.Controls.Find(nombre, True)(0)
    End Function

    ''' <summary>Creates the program's form nombre as its start leaves the session, and shows it.</summary>
    Private Shared Function Abrir(ByVal bd As BaseDemo, ByVal nombre As String) As Form
        Dim f As Form = bd.Formulario(nombre)
        ' Show, not ShowDialog, returns at once, so the test keeps driving the form on its own
        ' thread.
        f.Show()
        Return f
    End Function

    ''' <summary>Saves the order on f under the number FrmNumeroDoctoNP proposes.</summary>
    Private Shared Function GrabarPedido(ByVal f As Form) As Boolean
        ' The responder must be armed before Grabar. Grabar blocks while FrmNumeroDoctoNP is open,
        ' and the timer ticks inside that dialog's message loop to click Aceptar, which accepts
        ' the proposed number.
        Responder("FrmNumeroDoctoNP", Sub(d) CType(Control(d, "BtnAceptar"), Button).PerformClick())
        ' Grabar is public, so GetMethod finds it without binding flags. Its Object result becomes
        ' the Boolean return value by late conversion.
        Return f.GetType().GetMethod("Grabar").Invoke(f, Nothing)
    End Function

    ''' <summary>When a form of type nombre opens, runs accion on it once.</summary>
    Private Shared Sub Responder(ByVal nombre As String, ByVal accion As Action(Of Form))
        ' This is the Windows Forms timer, so Tick runs on the UI thread inside whatever message
        ' loop is pumping, including one started by a modal dialog.
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   ' The match is on the form's type name, not its Name property.
                                   ' Forms that exist but are not yet visible are skipped.
                                   If f.GetType().Name = nombre AndAlso f.Visible Then
                                       ' The timer is stopped before accion runs, so a later tick
                                       ' cannot run it a second time. If no matching form ever
                                       ' opens, the timer keeps ticking.
                                       t.Stop()
                                       accion(f)
                                       Exit For
                                   End If
                               Next
                           End Sub
        ' Responder returns immediately; accion only runs once the caller's next blocking call
        ' pumps messages.
        t.Start()
    End Sub

    ''' <summary>
    ''' Each query opens its own connection with the demo database's connection string and disposes
    ''' it afterwards. ExecuteScalar returns the first column of the first row, or Nothing when
    ''' there is no row.
    ''' </summary>
    Private Shared Function Valor(ByVal bd As BaseDemo, ByVal sql As String) As Object
        Using cn As New SqlClient.SqlConnection(bd.StrCon)
            cn.Open()
            Return New SqlClient.SqlCommand(sql, cn).ExecuteScalar()
        End Using
    End Function

    ''' <summary>Adds a line as the user does: the code typed and Enter, then its quantity in the grid.</summary>
    Private Shared Sub Linea(ByVal f As Form, ByVal codbus As String, ByVal cantidad As Decimal)
        Dim codigo As TextBox = Control(f, "TxtCodigo")
        codigo.Text = codbus
        ' The KeyDown handler is private, so it is reached by reflection with NonPublic Or
        ' Instance. Passing Enter runs the article lookup for the typed code, exactly as a key
        ' press would.
        f.GetType().GetMethod("TxtCodigo_KeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {codigo, New KeyEventArgs(Keys.Enter)})
        Dim dgv As DataGridView = Control(f, "DgvDetalle")
        ' The last grid row is taken to be the line the Enter just added.
        Dim fila As Integer = dgv.Rows.Count - 1
        dgv.Rows(fila).Cells("cantidad").Value = cantidad
        ' Setting the cell value in code does not raise CellEndEdit. The handler is therefore
        ' invoked directly with the quantity column and that row, so the form recomputes the line.
        f.GetType().GetMethod("DgvDetalle_CellEndEdit", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            Invoke(f, {dgv, New DataGridViewCellEventArgs(dgv.Columns("cantidad").Index, fila)})
    End Sub

    <Fact>
    Public Sub NotaPedido_GrabaConNumeroPropuestoYReabre()
        Using bd As New BaseDemo()
            Dim f = Abrir(bd, "FrmNotaPedido")
            ' Only the Rut text is set; no client lookup is triggered here.
            Control(f, "TxtRut").Text = "77111222"
            Linea(f, "0101001", 2)
            Linea(f, "0101002", 3)
            Assert.True(GrabarPedido(f))
            f.Close()

            ' 27500 net (2 x 10000 + 3 x 2500 from list 1) + 5225 IVA, under the next number (203)
            Assert.Equal(32725D, CDec(Valor(bd, "SELECT precio FROM cotNotaPedido WHERE coddoc = 2 AND numdoc = 203")))
            ' Only the Rut was typed, so the stored client name shows the form resolved the client
            ' itself when it saved.
            Assert.Equal("FERRETERIA LOS ANDES LTDA", Valor(bd, "SELECT nomcte FROM cotNotaPedido WHERE coddoc = 2 AND numdoc = 203"))
            ' One detail row is expected for each Linea call.
            Assert.Equal(2, CInt(Valor(bd, "SELECT COUNT(*) FROM cotNotaPedidoDetalle WHERE coddoc = 2 AND numdoc = 203")))

            ' folio and abrirdoc are set before Abrir, so the new FrmNotaPedido opens order 203
            ' instead of a blank order.
            bd.Variable("folio") = "203"
            bd.Variable("abrirdoc") = True
            Dim g = Abrir(bd, "FrmNotaPedido")
            Assert.Equal("203", Control(g, "txtNuminv").Text)
            Assert.Equal("FERRETERIA LOS ANDES LTDA", Control(g, "LblNomcte").Text)
            ' DataSource is typed Object, so Rows is resolved late; it holds the reloaded detail
            ' lines.
            Assert.Equal(2, CType(Control(g, "DgvDetalle"), DataGridView).DataSource.Rows.Count)
            ' The total is compared as the decimal held in Tag.
            Assert.Equal(32725D, CDec(Control(g, "TxtTotal").Tag))
            g.Close()
        End Using
    End Sub

    <Fact>
    Public Sub NotaPedido_DesdeCotizacionTomaSusLineasYLaAcepta()
        Using bd As New BaseDemo()
            Dim f = Abrir(bd, "FrmNotaPedido")
            ' This is the Rut of the client that owns pending quote 101 in the demo data.
            Control(f, "TxtRut").Text = "12345678"
            ' "Desde Cotización" lists the client's pending quotes (101) in ayuDoctosCliente; a double click takes it
            Dim listadas As Integer
            Responder("ayuDoctosCliente", Sub(d)
                                              Dim dgv As DataGridView = Control(d, "dgvAyuda")
                                              listadas = dgv.Rows.Count
                                              ' When the list is empty the helper is closed, so
                                              ' the click returns and the count assertion fails
                                              ' instead of the test hanging. Otherwise a double
                                              ' click on cell (0, 0) takes the first listed quote.
                                              If listadas = 0 Then d.Close() Else d.GetType().GetMethod("dgvAyuda_CellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                                                  Invoke(d, {dgv, New DataGridViewCellEventArgs(0, 0)})
                                          End Sub)
            ' The assertion on listadas right after this depends on the click returning only once
            ' the helper has been answered.
            CType(Control(f, "BtnCotizacion"), Button).PerformClick()
            Assert.Equal(1, listadas)
            Assert.True(GrabarPedido(f))
            f.Close()
            ' coddoc 2 is the order and coddoc 1 is the quote; the new order 203 records quote 101
            ' as its source.
            Assert.Equal(101, CInt(Valor(bd, "SELECT cotizacion FROM cotNotaPedido WHERE coddoc = 2 AND numdoc = 203")))
            ' The quote's line arrives with its quantity of 10.
            Assert.Equal(10D, CDec(Valor(bd, "SELECT cantidad FROM cotNotaPedidoDetalle WHERE coddoc = 2 AND numdoc = 203")))
            ' The quote's estado becoming 1 is what the test takes as accepted.
            Assert.Equal(1, CInt(Valor(bd, "SELECT estado FROM cotNotaPedido WHERE coddoc = 1 AND numdoc = 101")))
        End Using
    End Sub

    <Fact>
    Public Sub NotaPedido_DesdeCotizacion_LaBusquedaPorNumeroListaSoloLasDelCliente()
        Using bd As New BaseDemo()
            Dim f = Abrir(bd, "FrmNotaPedido")
            Control(f, "TxtRut").Text = "12345678"
            ' Searched by number in ayuDoctosCliente: 104, pending for another client, is not offered; the client's 101 is
            Dim halladas As New List(Of Integer)
            Responder("ayuDoctosCliente", Sub(d)
                                              Dim dgv As DataGridView = Control(d, "dgvAyuda")
                                              Dim metodo = Function(nombre As String) d.GetType().GetMethod(nombre, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                              ' Putting the current cell in column 0 makes the
                                              ' document number the search field.
                                              dgv.CurrentCell = dgv.Rows(0).Cells(0)
                                              For Each numero In {"104", "101"}
                                                  ' Typing a character on the grid starts a search on
                                                  ' the current column, as a user's keystroke would.
                                                  ' The full number is then written into txtBuscar.
                                                  metodo("dgvAyuda_KeyPress").Invoke(d, {dgv, New KeyPressEventArgs(numero(0))})
                                                  Control(d, "txtBuscar").Text = numero
                                                  ' Character 13 is Enter, which runs the search.
                                                  metodo("txtBuscar_KeyPress").Invoke(d, {Nothing, New KeyPressEventArgs(ChrW(13))})
                                                  ' The row count is recorded after each search: 0 for
                                                  ' 104 and 1 for 101.
                                                  halladas.Add(dgv.Rows.Count)
                                              Next
                                              ' Neither search picks a row, so the helper is
                                              ' closed explicitly to let the click return.
                                              d.Close()
                                          End Sub)
            CType(Control(f, "BtnCotizacion"), Button).PerformClick()
            ' The expected list follows the order in which the numbers were searched.
            Assert.Equal({0, 1}, halladas)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub NotaPedido_DesdeCotizacion_LaBusquedaPorRutListaLasDelRut()
        Using bd As New BaseDemo()
            Dim f = Abrir(bd, "FrmNotaPedido")
            Control(f, "TxtRut").Text = "12345678"
            ' Searched by Rut (the third column) in ayuDoctosCliente: the client's pending quote 101, and no error box
            Dim halladas As Integer = -1
            Dim avisos As String = Nothing
            Responder("ayuDoctosCliente", Sub(d)
                                              Dim dgv As DataGridView = Control(d, "dgvAyuda")
                                              Dim metodo = Function(nombre As String) d.GetType().GetMethod(nombre, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                              ' Column index 2 makes the Rut the search field.
                                              dgv.CurrentCell = dgv.Rows(0).Cells(2)
                                              metodo("dgvAyuda_KeyPress").Invoke(d, {dgv, New KeyPressEventArgs("1"c)})
                                              Control(d, "txtBuscar").Text = "12345678"
                                              ' The search runs through
                                              ' EstacionamientoTests.Contestando, whose result is
                                              ' compared with an empty string to show that no
                                              ' message box appeared.
                                              avisos = EstacionamientoTests.Contestando(Sub() metodo("txtBuscar_KeyPress").Invoke(d, {Nothing, New KeyPressEventArgs(ChrW(13))}))
                                              halladas = dgv.Rows.Count
                                              d.Close()
                                          End Sub)
            CType(Control(f, "BtnCotizacion"), Button).PerformClick()
            Assert.Equal("", avisos)
            Assert.Equal(1, halladas)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub NotaPedido_TotalesConDescuentoDeLineaExentoEImpuestoAdicional()
        Using bd As New BaseDemo()
            Dim f = Abrir(bd, "FrmNotaPedido")
            Linea(f, "0101001", 2)
            Linea(f, "0101002", 4)
            Dim dgv As DataGridView = Control(f, "DgvDetalle")
            Dim dt As Data.DataTable = dgv.DataSource
            ' Tax type 27 at 10 % is written straight into the bound DataTable for the first line.
            ' The second line is marked exempt.
            dt.Rows(0)("tip_impadi") = 27 : dt.Rows(0)("porcadicional") = 10D
            dt.Rows(1)("Exento") = 1
            ' 10 % off the hammers, as the line dialog hands it back
            dgv.CurrentCell = dgv.Rows(0).Cells("codbus")
            ' porcdescuento 10 with descuento 0 asks for a percentage discount only.
            bd.Variable("adicional_detalle") = New Collections.Generic.Dictionary(Of String, String) From {{"porcdescuento", "10"}, {"descuento", "0"}}
            f.GetType().GetMethod("actualiza_linea").Invoke(f, {True})
            ' 20000 - 2000 net with 1800 of tax 27, 10000 exempt, 19 % IVA on the net only
            Assert.Equal(18000D, CDec(Control(f, "TxtNeto").Tag))
            Assert.Equal(10000D, CDec(Control(f, "TxtExento").Tag))
            Assert.Equal(3420D, CDec(Control(f, "TxtIva").Tag))
            Assert.Equal(33220D, CDec(Control(f, "TxtTotal").Tag))
            ' Imp_adicionales is a public field. Rows.Find(27) only works because the table has a
            ' primary key on the tax type.
            Dim impuestos As Data.DataTable = f.GetType().GetField("Imp_adicionales").GetValue(f)
            Assert.Equal(1800D, CDec(impuestos.Rows.Find(27)("monto")))
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub NotaPedido_ReferenciasMuestraLosDocumentosDelPedido()
        Using bd As New BaseDemo()
            ' Order 202 is opened as an existing document; the demo data has it already delivered.
            bd.Variable("folio") = "202"
            bd.Variable("abrirdoc") = True
            Dim f = Abrir(bd, "FrmNotaPedido")
            Dim documentos As New List(Of String)
            Responder("FrmReferencias", Sub(d)
                                              For Each r As DataGridViewRow In CType(Control(d, "DGVReferencias"), DataGridView).Rows
                                                  ' Cells 4 and 5 hold the document's name and number,
                                                  ' joined with a space.
                                                  documentos.Add(r.Cells(4).Value & " " & r.Cells(5).Value)
                                              Next
                                              d.Close()
                                          End Sub)
            CType(Control(f, "BtnReferencias"), Button).PerformClick()
            f.Close()
            ' Exactly one reference is expected, so any extra document fails the test.
            Assert.Equal({"GUIA DE DESPACHO ELECTRONICA 5001"}, documentos)
        End Using
    End Sub

    <Fact>
    Public Sub NotaPedido_SinLineasNoSeGraba()
        Using bd As New BaseDemo()
            Dim f = Abrir(bd, "FrmNotaPedido")
            Control(f, "TxtRut").Text = "77111222"
            Dim aviso As String = Nothing
            ' The box is found by its type name, and its caption is what gets captured.
            Responder("MessageBoxForm", Sub(m)
                                             aviso = m.Text
                                             m.Close()
                                         End Sub)
            ' Grabar with no lines warns and returns False.
            Assert.False(f.GetType().GetMethod("Grabar").Invoke(f, Nothing))
            f.Close()
            Assert.Equal("Nota de Pedido", aviso)
            ' The count stays at the demo's two existing orders, 201 and 202, so nothing was
            ' inserted.
            Assert.Equal(2, CInt(Valor(bd, "SELECT COUNT(*) FROM cotNotaPedido WHERE coddoc = 2")))
        End Using
    End Sub

    <Fact>
    Public Sub CambioDestino_ElDestinoElegidoSeGrabaEnLosPedidos()
        Using bd As New BaseDemo()
            ' ShowDialog blocks, so the responder is armed before it.
            Dim f As Form = bd.Formulario("FrmCambioDestino")
            Responder("FrmCambioDestino", Sub(d)
                                                CType(Control(d, "CmbDestino"), ComboBox).SelectedIndex = 1
                                                CType(Control(d, "BtnAceptar"), Button).PerformClick()
                                            End Sub)
            f.ShowDialog()
            Assert.True(bd.Variable("cambioDestinoNP"))
            ' The item at index 1 yields destination code 1.
            Assert.Equal(1, bd.Variable("codigoDestinoNP"))
            ' as the main window then saves it for each checked order
            Dim ped = bd.Nuevo("ClsPedido")
            ped.tipoVenta = bd.Variable("codigoDestinoNP")
            ped.numdoc = "201"
            ' ActualizaDestinoNP writes tipoVenta for the order number set on the instance.
            Assert.True(ped.ActualizaDestinoNP())
            Assert.Equal(1, CInt(Valor(bd, "SELECT tipoVenta FROM cotNotaPedido WHERE coddoc = 2 AND numdoc = 201")))

            ' The same form instance is shown again. Cancel must reset cambioDestinoNP to False.
            Responder("FrmCambioDestino", Sub(d) CType(Control(d, "BtnCancelar"), Button).PerformClick())
            f.ShowDialog()
            Assert.False(bd.Variable("cambioDestinoNP"))
        End Using
    End Sub

    <Fact>
    Public Sub CerrarNP_ElMotivoCierraElPedido()
        Using bd As New BaseDemo()
            Dim f As Form = bd.Formulario("FrmCerrarNP")
            ' The reason is read back from f.Tag after the dialog closes, so Tag starts empty.
            f.Tag = ""
            Responder("FrmCerrarNP", Sub(d)
                                           Control(d, "TextBoxX1").Text = "CLIENTE DESISTE"
                                           CType(Control(d, "BtnAceptar"), Button).PerformClick()
                                       End Sub)
            f.ShowDialog()
            Dim ped = bd.Nuevo("ClsPedido")
            ' estado 4 is stored together with the reason the dialog left in Tag.
            ped.coddoc = "2" : ped.numdoc = "201" : ped.estado = "4" : ped.motivo = f.Tag
            Assert.True(ped.Cerrar())
            Assert.Equal("CLIENTE DESISTE", Valor(bd, "SELECT motivo FROM cotNotaPedido WHERE coddoc = 2 AND numdoc = 201"))
        End Using
    End Sub

    <Fact>
    Public Sub Consolidacion_ConsolidaYDespachaHastaEntregarElPedido()
        Using bd As New BaseDemo()
            Dim f = Abrir(bd, "FrmConsolidacionPedidos")
            Dim dgv As DataGridView = Control(f, "DgvLineas")
            ' Single throws unless exactly one grid row belongs to order 201. The comparison with
            ' "201" is late-bound.
            Dim linea = dgv.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells("numdoc").Value = "201")
            Assert.Equal(5D, linea.Cells("saldo").Value)
            ' 3 and then the other 2 of the order's 5 hammers
            linea.Cells("consolidar").Value = 3D
            ' Consolidar returns 1, the number of lines consolidated.
            Assert.Equal(1, f.GetType().GetMethod("Consolidar").Invoke(f, Nothing))
            ' Cargar reloads the grid so that Despachar sees the quantity just consolidated.
            f.GetType().GetMethod("Cargar").Invoke(f, Nothing)
            ' 7001 and later 7002 are separate document numbers for the two dispatches.
            Assert.Equal(1, f.GetType().GetMethod("Despachar").Invoke(f, {"1", "7001"}))
            ' After 3 of 5 are dispatched, the order is still open with estado 0.
            Assert.Equal(0, CInt(Valor(bd, "SELECT estado FROM cotNotaPedido WHERE coddoc = 2 AND numdoc = 201")))

            f.GetType().GetMethod("Cargar").Invoke(f, Nothing)
            linea = dgv.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells("numdoc").Value = "201")
            ' 5 - 3 = 2 remain. Nothing is left in picking because the 3 were dispatched.
            Assert.Equal(2D, linea.Cells("saldo").Value)
            Assert.Equal(0D, linea.Cells("picking").Value)
            linea.Cells("consolidar").Value = 2D
            f.GetType().GetMethod("Consolidar").Invoke(f, Nothing)
            f.GetType().GetMethod("Cargar").Invoke(f, Nothing)
            Assert.Equal(1, f.GetType().GetMethod("Despachar").Invoke(f, {"1", "7002"}))
            f.Close()
            ' With all 5 dispatched, estado becomes 1.
            Assert.Equal(1, CInt(Valor(bd, "SELECT estado FROM cotNotaPedido WHERE coddoc = 2 AND numdoc = 201")))
            ' The references of type 1 add up to the two dispatches: 3 + 2 = 5.
            Assert.Equal(5D, CDec(Valor(bd, "SELECT SUM(Cantidad) FROM cotReferencias WHERE Num_NP = 201 AND Tip_ref = 1")))
        End Using
    End Sub

    <Fact>
    Public Sub Consolidacion_DosVecesConCantidadesDistintas_ElSaldoRestaLasDos()
        Using bd As New BaseDemo()
            Dim f = Abrir(bd, "FrmConsolidacionPedidos")
            Dim dgv As DataGridView = Control(f, "DgvLineas")
            ' The row is re-found through a function after each Cargar, since the grid is
            ' reloaded.
            Dim linea = Function() dgv.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells("numdoc").Value = "201")
            ' 3 of the order's 5 hammers, then 1 more: 1 is left
            linea().Cells("consolidar").Value = 3D
            Assert.Equal(1, f.GetType().GetMethod("Consolidar").Invoke(f, Nothing))
            f.GetType().GetMethod("Cargar").Invoke(f, Nothing)
            linea().Cells("consolidar").Value = 1D
            Assert.Equal(1, f.GetType().GetMethod("Consolidar").Invoke(f, Nothing))
            f.GetType().GetMethod("Cargar").Invoke(f, Nothing)
            ' 5 - 3 - 1 = 1 left, and 3 + 1 = 4 in picking, so both consolidations count.
            Assert.Equal(1D, linea().Cells("saldo").Value)
            Assert.Equal(4D, linea().Cells("picking").Value)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Pedido_DireccionConApostrofo_SeGrabaTalCual()
        ' Dialogos collects the text of any box shown; these texts form the failure message if
        ' Grabar fails.
        Using bd As New BaseDemo(), avisos As New Dialogos()
            ' The header as a web shop's order brings it, its shipping address as the customer wrote it.
            bd.Variable("StrCon") = bd.StrCon
            bd.Variable("login_id") = "DEMO"
            Dim pedido = bd.Nuevo("ClsPedido")
            pedido.coddoc = "2" : pedido.numdoc = "900"
            pedido.fecha_ingreso = Today.ToString("yyyyMMdd") : pedido.FechaValidez = Today.ToString("yyyyMMdd") : pedido.fechatermino = Today.ToString("yyyyMMdd")
            pedido.cliente = "77111222" : pedido.sucursal = 1 : pedido.vendedor = "0" : pedido.orden_compra = "0"
            ' Both the address and the commune contain an apostrophe and must come back unchanged.
            pedido.dir_despacho = "Av. O'Higgins 1234" : pedido.com_des = "O'Higgins" : pedido.ciu_des = "Rancagua"
            pedido.plazoentrega = "" : pedido.comentarios = "" : pedido.listaprecio = "1" : pedido.tipoVenta = "0"
            ' 11900 is 10000 net plus 1900 IVA at 19 %.
            pedido.precio = "11900" : pedido.mon_iva = "1900" : pedido.mon_exento = "0" : pedido.totimpadi = "0"
            pedido.descuentoglo = "0" : pedido.cantidad_dias = "0" : pedido.poriva = "19" : pedido.utm = "0" : pedido.estado = "0"
            Assert.True(pedido.Grabar(True), String.Join(" | ", avisos.Textos))
            ' Joining the two columns with '|' lets a single scalar query check both.
            Assert.Equal("Av. O'Higgins 1234|O'Higgins", Valor(bd, "SELECT dir_des + '|' + com_des FROM cotNotaPedido WHERE coddoc = 2 AND numdoc = 900"))
        End Using
    End Sub

    <Fact>
    Public Sub ImportarPedidos_UnPedidoPorOrdenDeCompraYRechazaLaYaUsada()
        Using bd As New BaseDemo()
            Dim archivo = Path.GetTempFileName()
            ' The file has a header and four data lines. OC-9 is two lines for 77111222. OC-1 is
            ' two lines for 96555444, one of them with an unknown article.
            File.WriteAllLines(archivo, {"rut;orden_compra;codbus;cantidad;precio",
                                         "77111222;OC-9;0101001;2;10000", "77111222;OC-9;0101002;4;2500",
                                         "96555444;OC-1;0101002;1;2500", "96555444;OC-1;NOEXISTE;1;100"})
            ' Order 201 is given client 77111222 and OC-7, so the line appended next reuses a
            ' purchase order that is already in use.
            bd.Ejecutar("UPDATE cotNotaPedido SET cliente = 77111222, orden_compra = 'OC-7' WHERE coddoc = 2 AND numdoc = 201")
            File.AppendAllLines(archivo, {"77111222;OC-7;0101001;1;10000"})
            Dim f = Abrir(bd, "FrmImportarPedidos")
            f.GetType().GetMethod("Leer").Invoke(f, {archivo})
            ' Only one order is created, the one for OC-9.
            Assert.Equal(1, f.GetType().GetMethod("Importar").Invoke(f, Nothing))
            ' The rows follow the file's data lines: index 0 is the first OC-9 line and index 4 is
            ' the OC-7 line. The rows stay readable after the form closes.
            Dim resultado = CType(Control(f, "DgvImportar"), DataGridView).DataSource.Rows
            f.Close()
            File.Delete(archivo)
            ' OC-9 is order 203 with both lines and its totals; the unknown article and the used purchase order stay out
            Assert.Equal("Pedido 203", resultado(0)("resultado"))
            Assert.StartsWith("Línea inválida", resultado(2)("resultado"))
            Assert.Equal("O.C. en uso en pedido 201", resultado(4)("resultado"))
            Assert.Equal(2, CInt(Valor(bd, "SELECT COUNT(*) FROM cotNotaPedidoDetalle WHERE coddoc = 2 AND numdoc = 203")))
            ' 2 x 10000 + 4 x 2500 = 30000 net, plus 5700 IVA at 19 %, gives 35700.
            Assert.Equal(35700D, CDec(Valor(bd, "SELECT precio FROM cotNotaPedido WHERE coddoc = 2 AND numdoc = 203")))
            ' Three orders means 201, 202 and the new 203.
            Assert.Equal(3, CInt(Valor(bd, "SELECT COUNT(*) FROM cotNotaPedido WHERE coddoc = 2")))
        End Using
    End Sub

    ''' <summary>The texts of every page of a rendered report.</summary>
    ''' <summary>The XML parts of an .xlsx workbook, as one text.</summary>
    Friend Shared Function TextoLibro(ByVal archivo As String) As String
        Dim xml As New Text.StringBuilder
        ' An .xlsx file is a zip archive. Only its .xml entries are concatenated, so cell and
        ' shared-string text can both be searched as one string.
        Using zip = IO.Compression.ZipFile.OpenRead(archivo)
            For Each parte In zip.Entries.Where(Function(z) z.FullName.EndsWith(".xml"))
                Using r As New StreamReader(parte.Open())
                    xml.Append(r.ReadToEnd())
                End Using
            Next
        End Using
        Return xml.ToString()
    End Function

    Private Shared Function Textos(ByVal report As Object) As String
        Dim s As New Text.StringBuilder
        For Each pagina In report.RenderedPages
            For Each c In pagina.Components
                ' Only components whose type is the text component are read, one line per
                ' component; the report object is walked late-bound.
                If c.GetType().Name = "StiText" Then s.AppendLine(c.Text)
            Next
        Next
        Return s.ToString()
    End Function

    ''' <summary>Opens a report form, asks for its report and closes the viewer it opened.</summary>
    Private Shared Function Informe(ByVal bd As BaseDemo, ByVal nombre As String, Optional ByVal tipo As Integer = 0) As String
        Dim f As Form = bd.Formulario(nombre)
        ' The public field tipo is set only when a positive tipo is passed, and that value selects
        ' the report variant.
        If tipo > 0 Then f.GetType().GetField("tipo").SetValue(f, tipo)
        f.Show()
        Dim report = f.GetType().GetMethod("Informe").Invoke(f, Nothing)
        ' ToList copies the viewer forms first, because closing a form changes OpenForms while it
        ' is being enumerated.
        For Each visor In Application.OpenForms.Cast(Of Form).Where(Function(v) v.Name = "FrmVisorStimulsoft").ToList()
            visor.Close()
        Next
        f.Close()
        ' The rendered pages are read only after the forms are closed.
        Return Textos(report)
    End Function

    <Fact>
    Public Sub InformesDePedidos_MuestranLasLineasDeLosPedidos()
        Using bd As New BaseDemo()
            ' pending balances: order 201 (pending) and not 202 (delivered)
            Dim pendientes = Informe(bd, "FrmInformeNPPendientes")
            Assert.Contains("MARTILLO CARPINTERO 16 OZ", pendientes)
            Assert.DoesNotContain("DESTORNILLADOR PALETA 6 MM", pendientes)
            Assert.Contains("DESTORNILLADOR PALETA 6 MM", Informe(bd, "FrmInformePedidos"))
            Assert.Contains("DESTORNILLADOR PALETA 6 MM", Informe(bd, "FrmPedidosporArticulo", 2))
            ' by article from quotes: a quote of screwdrivers made in FrmCotizacion, listed by its lines' delivery date
            Dim cot = Abrir(bd, "FrmCotizacion")
            Control(cot, "TxtRut").Text = "77111222"
            ' AgregaArticulo is private, so it is invoked by reflection with the article code.
            cot.GetType().GetMethod("AgregaArticulo", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(cot, {"0101002"})
            ' The responder is armed before the click, because saving opens FrmNumeroDoctoCot and
            ' blocks.
            Responder("FrmNumeroDoctoCot", Sub(d) CType(Control(d, "BtnAceptar"), Button).PerformClick())
            CType(Control(cot, "BtnGrabar"), Button).PerformClick()
            cot.Close()
            Assert.Contains("DESTORNILLADOR PALETA 6 MM", Informe(bd, "FrmPedidosporArticulo", 1))
            ' the year's orders, not its sales: 201's 50.000 + 202's 15.000 this month
            Assert.Contains("65.000", Informe(bd, "FrmResumenAnualPedidos"))
        End Using
    End Sub

    <Fact>
    Public Sub TrazaPedidos_ExportaLasLineasYSusDespachosAExcel()
        Using bd As New BaseDemo()
            ' A GUID in the file name keeps each run's workbook separate.
            Dim archivo = Path.Combine(Path.GetTempPath(), "traza-" & Guid.NewGuid().ToString("N") & ".xlsx")
            Dim f = Abrir(bd, "FrmTrazaPedidosExcel")
            Responder("DialogForm", Sub(d)
                                         ' The save dialog's file-name box is recognised by its
                                         ' proposed .xlsx name, and it is overwritten with the
                                         ' test's path.
                                         Dim nombre = d.Controls.OfType(Of ComboBox).First(Function(c) c.Text.EndsWith(".xlsx"))
                                         nombre.Text = archivo
                                         d.Controls.OfType(Of Button).First(Function(b) b.Text = "Save").PerformClick()
                                     End Sub)
            ' The click returns only after the save dialog has been answered.
            CType(Control(f, "BtnExcel"), Button).PerformClick()
            f.Close()
            Dim xml = TextoLibro(archivo)
            File.Delete(archivo)
            ' order 202's screwdrivers with the guide 5001 that dispatched them
            Assert.Contains("DESTORNILLADOR PALETA 6 MM", xml)
            Assert.Contains("5001", xml)
        End Using
    End Sub

End Class
