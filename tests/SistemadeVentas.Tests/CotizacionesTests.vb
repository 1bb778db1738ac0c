''' <summary>
''' Quotes (FrmCotizacion on ClsPedido coddoc 1) and the CRM screens, driven through their own controls
''' on the seeded demo database; dialogs that the screens open are answered from a second thread.
''' </summary>
Public Class CotizacionesTests

    ''' <summary>
    ''' The program's .resx resources name the resource reader of System.Resources.Extensions 4.0.0.0,
    ''' which the program's configuration redirects to the 8.0.0.0 beside it; the test host has no such
    ''' redirect, so it is given that assembly here.
    ''' </summary>
    Shared Sub New()
        AddHandler AppDomain.CurrentDomain.AssemblyResolve,
            Function(s, e)
                If Not e.Name.StartsWith("System.Resources.Extensions,") Then Return Nothing
                Return Reflection.Assembly.LoadFrom(Path.Combine(BaseDemo.Raiz(), "020_SistemadeVentas", "src", "bin", "Debug", "System.Resources.Extensions.dll"))
            End Function
    End Sub

    Private Const Flags As Reflection.BindingFlags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic

    ''' <summary>A control or field of a form by name (the designer's Friend WithEvents members).</summary>
    Private Shared Function Miembro(formulario As Object, nombre As String) As Object
        Dim p = formulario.GetType().GetProperty(nombre, Flags)
        If p IsNot Nothing Then Return p.GetValue(formulario)
        Return formulario.GetType().GetField(nombre, Flags).GetValue(formulario)
    End Function

    Private Shared Function Invocar(formulario As Object, metodo As String, ParamArray args As Object()) As Object
        Dim tipo As Type = formulario.GetType()
        While tipo.GetMethod(metodo, Flags) Is Nothing
            tipo = tipo.BaseType
        End While
        Return tipo.GetMethod(metodo, Flags).Invoke(formulario, args)
    End Function

    Private Shared Function Abiertas() As IEnumerable
        Return CType(Type.GetType("System.Windows.Forms.Application, System.Windows.Forms, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089") _
            .GetProperty("OpenForms").GetValue(Nothing), IEnumerable)
    End Function

    ''' <summary>
    ''' When a window whose name or class is <paramref name="nombre"/> opens (within 30 s), runs
    ''' <paramref name="accion"/> on it in its own thread of the window.
    ''' </summary>
    Private Shared Sub AlAbrirse(nombre As String, accion As Action(Of Object))
        Dim hilo As New Threading.Thread(
            Sub()
                For i = 1 To 300
                    Threading.Thread.Sleep(100)
                    Dim ventana As Object = Nothing
                    Try
                        ventana = Abiertas().Cast(Of Object).FirstOrDefault(Function(f) f.Name = nombre OrElse f.GetType().Name = nombre)
                    Catch ex As InvalidOperationException
                    End Try
                    If ventana IsNot Nothing AndAlso ventana.IsHandleCreated Then
                        ventana.BeginInvoke(New Action(Sub() accion(ventana)))
                        Return
                    End If
                Next
            End Sub)
        hilo.IsBackground = True
        hilo.Start()
    End Sub

    ''' <summary>Enter typed in the window <paramref name="nombre"/> when it opens: the key goes to its control holding the keys.</summary>
    Private Shared Sub Enter(nombre As String)
        AlAbrirse(nombre, Sub(f)
                              Dim foco = f.ActiveControl
                              If foco Is Nothing OrElse Not foco.Focused Then Enter(nombre) : Return
                              Dim tecla = Windows.Forms.Message.Create(foco.Handle, &H100, New IntPtr(Windows.Forms.Keys.Enter), IntPtr.Zero)
                              foco.PreProcessMessage(tecla)
                          End Sub)
    End Sub

    Private Shared Function Celda(columna As Integer, fila As Integer) As Object
        Return Activator.CreateInstance(Type.GetType("System.Windows.Forms.DataGridViewCellEventArgs, System.Windows.Forms, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089"), columna, fila)
    End Function

    Private Shared Function Escalar(bd As BaseDemo, sql As String) As Object
        Using cn As New SqlClient.SqlConnection(bd.StrCon)
            cn.Open()
            Return New SqlClient.SqlCommand(sql, cn).ExecuteScalar()
        End Using
    End Function

    ''' <summary>A new quote for the demo customer with two articles, numbered by FrmNumeroDoctoCot.</summary>
    Private Shared Function NuevaCotizacion(bd As BaseDemo) As Object
        Dim frm = bd.Formulario("FrmCotizacion")
        frm.Show()
        Miembro(frm, "TxtRut").Text = "77111222"
        Invocar(frm, "AgregaArticulo", "0101001")
        Invocar(frm, "AgregaArticulo", "0101002")
        AlAbrirse("FrmNumeroDoctoCot", Sub(f) Miembro(f, "BtnAceptar").PerformClick())
        Miembro(frm, "BtnGrabar").PerformClick()
        Return frm
    End Function

    <Fact>
    Public Sub Cotizacion_SeGrabaConSusLineasYSeReabreDesdeLaGrilla()
        Using bd As New BaseDemo()
            Dim frm = NuevaCotizacion(bd)
            ' the next number after the demo's 104; neto 12.500 + IVA 2.375
            Assert.Equal("105", Miembro(frm, "txtNuminv").Text)
            Assert.Equal(14875D, Convert.ToDecimal(Escalar(bd, "SELECT precio FROM cotNotaPedido WHERE coddoc = 1 AND numdoc = 105")))
            Assert.Equal("FERRETERIA LOS ANDES LTDA", Escalar(bd, "SELECT nomcte FROM cotNotaPedido WHERE coddoc = 1 AND numdoc = 105"))
            Assert.Equal(2, Convert.ToInt32(Escalar(bd, "SELECT COUNT(*) FROM cotNotaPedidoDetalle WHERE coddoc = 1 AND numdoc = 105")))
            frm.Close()

            ' the pending-quotes grid opens it through abrirdoc and folio
            bd.Variable("abrirdoc") = True
            bd.Variable("folio") = "105"
            Dim otra = bd.Formulario("FrmCotizacion")
            otra.Show()
            Assert.Equal("FERRETERIA LOS ANDES LTDA", Miembro(otra, "LblNomcte").Text)
            Dim grilla = Miembro(otra, "DgvDetalle")
            Assert.Equal(2, grilla.Rows.Count)
            grilla.Rows(1).Cells("cantidad").Value = 3D
            otra.CalculaTotales(False, False, False)
            Miembro(otra, "BtnGrabar").PerformClick()
            Assert.Equal(3D, Convert.ToDecimal(Escalar(bd, "SELECT cantidad FROM cotNotaPedidoDetalle WHERE coddoc = 1 AND numdoc = 105 AND numlin = 2")))
            Assert.Equal(20825D, Convert.ToDecimal(Escalar(bd, "SELECT precio FROM cotNotaPedido WHERE coddoc = 1 AND numdoc = 105")))
            Assert.Equal(2, Convert.ToInt32(Escalar(bd, "SELECT COUNT(*) FROM cotNotaPedidoDetalle WHERE coddoc = 1 AND numdoc = 105")))
            otra.Close()
        End Using
    End Sub

    ''' <summary>Enter in the folio box that Grabar opens accepts the proposed number.</summary>
    <Fact>
    Public Sub Cotizacion_EnterEnLaCajaDelFolioGrabaConElNumeroPropuesto()
        Using bd As New BaseDemo()
            Dim frm = bd.Formulario("FrmCotizacion")
            frm.Show()
            Miembro(frm, "TxtRut").Text = "77111222"
            Invocar(frm, "AgregaArticulo", "0101001")
            Enter("FrmNumeroDoctoCot")
            Miembro(frm, "BtnGrabar").PerformClick()
            Assert.Equal("105", Miembro(frm, "txtNuminv").Text)
            frm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Cotizacion_LineaDesdeLaConsultaDeArticulos()
        Using bd As New BaseDemo()
            Dim frm = bd.Formulario("FrmCotizacion")
            frm.Show()
            AlAbrirse("AyuConsultaArticulos", Sub(f)
                                                  Miembro(f, "txtFiltroDescripcion").Text = "DESTORN"
                                                  f.FILTRAR()
                                                  Invocar(f, "dgvAyuda_CellDoubleClick", Nothing, Celda(1, 0))
                                              End Sub)
            Miembro(frm, "BtnArticulo").PerformClick()
            Dim grilla = Miembro(frm, "DgvDetalle")
            Assert.Equal(1, grilla.Rows.Count)
            Assert.Equal("DESTORNILLADOR PALETA 6 MM", grilla.Rows(0).Cells("nomart").Value)
            Assert.Equal(2500D, grilla.Rows(0).Cells("precio").Value)
            Assert.Equal("2.975", Miembro(frm, "TxtTotal").Text)
            frm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Cotizacion_SeEliminaConSusLineas()
        Using bd As New BaseDemo()
            bd.Variable("abrirdoc") = True
            bd.Variable("folio") = "101"
            Dim frm = bd.Formulario("FrmCotizacion")
            frm.Show()
            Assert.Equal(1, Miembro(frm, "DgvDetalle").Rows.Count)
            ' the question is answered Yes
            AlAbrirse("MessageBoxForm", Sub(f) f.DialogResult = 6)
            Miembro(frm, "BtnEliminar").PerformClick()
            Assert.Equal(0, Convert.ToInt32(Escalar(bd, "SELECT COUNT(*) FROM cotNotaPedido WHERE coddoc = 1 AND numdoc = 101")))
            Assert.Equal(0, Convert.ToInt32(Escalar(bd, "SELECT COUNT(*) FROM cotNotaPedidoDetalle WHERE coddoc = 1 AND numdoc = 101")))
            Assert.Equal("", Miembro(frm, "txtNuminv").Text)
            frm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Cotizacion_SinClienteNoSeGraba()
        Using bd As New BaseDemo()
            Dim frm = bd.Formulario("FrmCotizacion")
            frm.Show()
            Invocar(frm, "AgregaArticulo", "0101001")
            Dim aviso As String = Nothing
            AlAbrirse("MessageBoxForm", Sub(f)
                                            aviso = f.Text
                                            f.Close()
                                        End Sub)
            Miembro(frm, "BtnGrabar").PerformClick()
            Assert.Equal(0, Convert.ToInt32(Escalar(bd, "SELECT COUNT(*) FROM cotNotaPedido WHERE coddoc = 1 AND numdoc > 104")))
            Assert.Equal("Cotización", aviso)
            frm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Cotizacion_SeImprimeConElInforme002()
        Using bd As New BaseDemo()
            Dim frm = NuevaCotizacion(bd)
            Miembro(frm, "BtnImprimir").PerformClick()
            Dim visor = Abiertas().Cast(Of Object).Single(Function(f) f.Name = "FrmVisorStimulsoft")
            Dim reporte = Miembro(visor, "StiViewerControl1").Report
            Dim textos As New List(Of String)
            For Each pagina In reporte.RenderedPages
                For Each componente In pagina.Components
                    If componente.GetType().Name = "StiText" Then textos.Add(componente.Text)
                Next
            Next
            Assert.Contains("COTIZACION 105", textos)
            Assert.Contains("MARTILLO CARPINTERO 16 OZ", textos)
            Assert.Contains("DESTORNILLADOR PALETA 6 MM", textos)
            Assert.Contains("FERRETERIA LOS ANDES LTDA", textos)
            ' the template's footer prints the subtotal, and the quote's IVA and total
            Assert.Contains("12500", textos)
            Assert.Contains("2375,00", textos)
            Assert.Contains("14875,00", textos)
            visor.Close()
            frm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub CotizacionDesdeOportunidad_LaConvierte()
        Using bd As New BaseDemo()
            Dim frm = bd.Formulario("FrmCotizacion")
            frm.idOportunidad = 1
            frm.rutOportunidad = "77111222"
            frm.Show()
            Assert.Equal("FERRETERIA LOS ANDES LTDA", Miembro(frm, "LblNomcte").Text)
            Invocar(frm, "AgregaArticulo", "0101002")
            AlAbrirse("FrmNumeroDoctoCot", Sub(f) Miembro(f, "BtnAceptar").PerformClick())
            Miembro(frm, "BtnGrabar").PerformClick()
            Assert.Equal(105L, Convert.ToInt64(Escalar(bd, "SELECT idCotizacion FROM crmOportunidad WHERE id = 1")))
            frm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Oportunidades_MarcarUnaFilaHabilitaActividadYCotizar()
        Using bd As New BaseDemo()
            GrillasDocumentosTests.EnHiloSta(
                Sub()
                    Dim menu = bd.Formulario("FrmMenuPrincipal")
                    ' what the window's Load sets up: the session's user, database and parameters
                    For Each campo In {"unusuario:Usuarios", "myBD:BD", "ParametrosVen:ParametrosVen"}
                        menu.GetType().GetField(campo.Split(":"c)(0), Flags).SetValue(menu, bd.Nuevo(campo.Split(":"c)(1)))
                    Next
                    Invocar(menu, "btnOportunidades_Click", Nothing, EventArgs.Empty)
                    Dim grilla = Miembro(menu, "dgvListaOportunidades")
                    Assert.False(Miembro(menu, "btnActividadOpor").Enabled)
                    ' a click on the first row's check box, as the grid takes it from the mouse
                    grilla.CurrentCell = grilla.Rows(0).Cells("check")
                    Invocar(grilla, "OnCellContentClick", Celda(0, 0))
                    Assert.True(Miembro(menu, "btnActividadOpor").Enabled)
                    Assert.True(Miembro(menu, "btnCotizaOpor").Enabled)
                    menu.Dispose()
                End Sub)
        End Using
    End Sub

    ''' <summary>
    ''' Picks row <paramref name="fila"/> of AyuMaestrosCRM with a double click when it opens; its check of
    ''' the connection needs the program's own process, which the start sets.
    ''' </summary>
    Private Shared Sub ElegirEnMaestro(bd As BaseDemo, fila As Integer)
        bd.Variable("Miproceso") = Process.GetCurrentProcess()
        AlAbrirse("AyuMaestrosCRM", Sub(f)
                                        Dim grilla = Miembro(f, "dgvAyuda")
                                        grilla.CurrentCell = grilla.Rows(fila).Cells(0)
                                        Invocar(f, "dgvAyuda_CellDoubleClick", grilla, Nothing)
                                    End Sub)
    End Sub

    <Fact>
    Public Sub Oportunidad_SeCreaYSeReabrePorSuId()
        Using bd As New BaseDemo()
            Dim frm = bd.Formulario("FrmOportunidad")
            frm.Show()
            Miembro(frm, "TxtNombreContacto").Text = "MUEBLES CUATRO LTDA"
            ElegirEnMaestro(bd, 1)
            Miembro(frm, "BtnCanal").PerformClick()
            Assert.Equal("SITIO WEB", Miembro(frm, "LblCanal").Text)
            Miembro(frm, "BtnGrabar").PerformClick()
            Assert.Equal("3", Miembro(frm, "TxtId").Text)
            Assert.Equal(2, Convert.ToInt32(Escalar(bd, "SELECT canal FROM crmOportunidad WHERE id = 3 AND nombreContacto = 'MUEBLES CUATRO LTDA' AND estadoSeguimiento = 1")))

            Dim otra = bd.Formulario("FrmOportunidad")
            otra.Tag = New String() {"3"}
            otra.Show()
            Assert.Equal("MUEBLES CUATRO LTDA", Miembro(otra, "TxtNombreContacto").Text)
            Assert.Equal("EN SEGUIMIENTO", Miembro(otra, "LblEstado").Text)
            otra.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Actividad_SeAgregaALaOportunidad()
        Using bd As New BaseDemo()
            Dim frm = bd.Formulario("FrmActividad")
            Miembro(frm, "TxtIdOportunidad").Text = "1"
            frm.desdeOportunidad = True
            frm.codven = 1
            frm.Show()
            ElegirEnMaestro(bd, 1)
            Miembro(frm, "BtnTipo").PerformClick()
            Miembro(frm, "TxtResumen").Text = "ENVIAR CATALOGO"
            Miembro(frm, "BtnGrabar").PerformClick()
            Assert.Equal(2, Convert.ToInt32(Escalar(bd, "SELECT tipo FROM crmActividad WHERE idOportunidad = 1 AND resumen = 'ENVIAR CATALOGO' AND estado = 1 AND codven = 1")))
        End Using
    End Sub

    <Fact>
    Public Sub CambioEstado_VolverASeguimientoLiberaLaCotizacion()
        Using bd As New BaseDemo()
            Dim frm = bd.Formulario("FrmCambioEstado")
            frm.id = 2
            frm.Show()
            Assert.Equal("GANADA", Miembro(frm, "LblEstado").Text)
            ElegirEnMaestro(bd, 0)
            Miembro(frm, "BtnEstado").PerformClick()
            Miembro(frm, "BtnAceptar").PerformClick()
            Assert.Equal("1|0", Escalar(bd, "SELECT CONVERT(varchar, estadoSeguimiento) + '|' + CONVERT(varchar, idCotizacion) FROM crmOportunidad WHERE id = 2"))
        End Using
    End Sub

    <Fact>
    Public Sub Canales_SeAgregaYSeRenombra()
        Using bd As New BaseDemo()
            Dim frm = bd.Formulario("FrmCanales")
            frm.Show()
            Miembro(frm, "TxtDescripcion").Text = "feria"
            Miembro(frm, "BtnGrabar").PerformClick()
            Assert.Equal("FERIA", Escalar(bd, "SELECT descripcion FROM crmCanales WHERE id = 3"))
            Dim grilla = Miembro(frm, "DgvMaestro")
            Assert.Equal(3, grilla.Rows.Count)
            Invocar(frm, "DgvMaestro_CellClick", grilla, Celda(1, 2))
            Miembro(frm, "TxtDescripcion").Text = "Feria del hogar"
            Miembro(frm, "BtnGrabar").PerformClick()
            Assert.Equal("FERIA DEL HOGAR", Escalar(bd, "SELECT descripcion FROM crmCanales WHERE id = 3"))
            Assert.Equal(3, Convert.ToInt32(Escalar(bd, "SELECT COUNT(*) FROM crmCanales")))
            frm.Close()
        End Using
    End Sub

End Class
