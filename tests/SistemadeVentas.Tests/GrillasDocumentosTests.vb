''' <summary>
''' The main window's document grid through its own ribbon button and filter (FrmMenuPrincipal), and
''' the guide filters as Filtrar_Guias hands them to the program's own ClsEncabezado (Lista_Guias), on
''' the seeded demo database (BaseDemo, GrillasPuntoVentaTests.vb).
''' </summary>
Public Class GrillasDocumentosTests

    <Fact>
    Public Sub DocumentosEmitidos_ElBotonDeLaCintaListaLosDeHoyConSusFiltros()
        Using bd As New BaseDemo()
            EnHiloSta(Sub()
                Dim menu = bd.Formulario("FrmMenuPrincipal")
                Dim miembro = Function(nombre As String) menu.GetType().GetProperty(nombre, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(menu)
                Dim grilla = Function() CType(miembro("DgvListaDoc").Rows, IEnumerable).Cast(Of Object)().Select(Function(f) f.Cells("numinv").Value.ToString()).ToArray()
                ' What the window's Load sets up for the grid: the session's classes and the check column.
                Dim campos = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public
                For Each campo In {"unusuario:Usuarios", "unEncabezado:ClsEncabezado", "ParametrosVen:ParametrosVen"}
                    menu.GetType().GetField(campo.Split(":"c)(0), campos).SetValue(menu, bd.Nuevo(campo.Split(":"c)(1)))
                Next
                menu.GetType().GetField("chek", campos).GetValue(menu).Name = "Sel"
                ' A click as the window's hidden buttons take it.
                Dim pulsar = Sub(nombre As String) miembro(nombre).GetType().GetMethod("OnClick", campos).Invoke(miembro(nombre), {EventArgs.Empty})
                pulsar("BtnDocumentosEmitidos")
                Dim emitidos = grilla()
                Assert.Contains("1001", emitidos)
                Assert.Contains("501", emitidos)
                Assert.DoesNotContain("1002", emitidos)
                ' The row's DTE button reads its document's name (no url: nothing opens).
                Dim lista = miembro("DgvListaDoc")
                lista.GetType().GetMethod("OnCellContentClick", campos).Invoke(lista, {New System.Windows.Forms.DataGridViewCellEventArgs(lista.Columns("BotonWeb").Index, 0)})

                miembro("txtDocumentosNumDocFiltro").Text = "1001"
                pulsar("BtnFiltrarDoc")
                Assert.Equal({"1001"}, grilla())
                miembro("txtDocumentosNumDocFiltro").Text = ""
                miembro("CheckContab").Checked = True
                pulsar("BtnFiltrarDoc")
                Assert.Empty(grilla())

                ' F4 on the business-unit filter, SERVICIOS double-clicked in the look-up: the filter shows it.
                EstacionamientoTests.Responder("ayuCentroCosto", Sub(f)
                                                                      Dim ayuda = CType(f.Controls.Find("dgvAyuda", True).Single(), System.Windows.Forms.DataGridView)
                                                                      Dim fila = ayuda.Rows.Cast(Of System.Windows.Forms.DataGridViewRow)().Single(Function(r) CStr(r.Cells(1).Value) = "SERVICIOS")
                                                                      ayuda.CurrentCell = fila.Cells(1)
                                                                      ayuda.GetType().GetMethod("OnCellDoubleClick", campos).Invoke(ayuda, {New System.Windows.Forms.DataGridViewCellEventArgs(1, fila.Index)})
                                                                  End Sub)
                menu.GetType().GetMethod("cmbNegocioDocumentos_KeyDown", campos).Invoke(menu, {Nothing, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F4)})
                Assert.Equal("SERVICIOS", miembro("cmbNegocioDocumentos").Text)
            End Sub)
        End Using
    End Sub

    ''' <summary>
    ''' A click of the mouse in the middle of the cell where the grid shows it, as the grid takes it from its window:
    ''' button down, click and up at that one point.
    ''' </summary>
    Friend Shared Sub Clic(ByVal grilla As Object, ByVal columna As String, ByVal fila As Integer)
        Dim celda As Drawing.Rectangle = grilla.GetCellDisplayRectangle(grilla.Columns(columna).Index, fila, False)
        Dim e As New System.Windows.Forms.MouseEventArgs(System.Windows.Forms.MouseButtons.Left, 1, celda.X + celda.Width \ 2, celda.Y + celda.Height \ 2, 0)
        For Each metodo In {"OnMouseDown", "OnMouseClick", "OnMouseUp"}
            GetType(System.Windows.Forms.DataGridView).GetMethod(metodo, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(grilla, {e})
        Next
    End Sub

    ' The main window asks for a single-threaded apartment on the thread that creates it, as the
    ' program's own start thread is. Mono's WinForms keeps to one such thread: every test's windows
    ' are made on the same one.
    Private Shared ReadOnly trabajos As New Concurrent.BlockingCollection(Of Action)
    Private Shared hiloVentanas As Threading.Thread

    Friend Shared Sub EnHiloSta(ByVal cuerpo As Action)
        SyncLock trabajos
            If hiloVentanas Is Nothing Then
                hiloVentanas = New Threading.Thread(Sub()
                                                        For Each trabajo In trabajos.GetConsumingEnumerable()
                                                            trabajo()
                                                        Next
                                                    End Sub) With {.IsBackground = True}
                hiloVentanas.SetApartmentState(Threading.ApartmentState.STA)
                hiloVentanas.Start()
            End If
        End SyncLock
        Dim fallo As Exception = Nothing
        Dim hecho As New Threading.ManualResetEventSlim()
        trabajos.Add(Sub()
                         Try
                             cuerpo()
                         Catch ex As Exception
                             fallo = ex
                         Finally
                             hecho.Set()
                         End Try
                     End Sub)
        Assert.True(hecho.Wait(120000), "the form waits on a window (a message box?)")
        If fallo IsNot Nothing Then Throw New Exception(fallo.Message, fallo)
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
