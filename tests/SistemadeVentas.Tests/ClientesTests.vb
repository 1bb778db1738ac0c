' The program's classes set up WinForms and drawing when first used, which under Mono aborted the test
' host now and then when two test classes did so at once: the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The client master FrmClientes on the seeded demo database (BaseDemo): the form's own Load, RUT
''' look-up and save, read back from conCtacte and its head-office branch.
''' </summary>
Public Class ClientesTests

    ''' <summary>
    ''' Instance members of any visibility, so the helpers below reach the form's controls and its
    ''' private handlers alike.
    ''' </summary>
    Private Const Miembros = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public

    ''' <summary>
    ''' Returns a control by reading it as an instance property of the form, late-bound as Object,
    ''' so callers set Text, SelectedValue or CurrentCell without casting; a misspelt name makes
    ''' GetProperty return Nothing and GetValue then throws NullReferenceException.
    ''' </summary>
    Private Shared Function Control(ByVal frm As Object, ByVal nombre As String) As Object
        Return frm.GetType().GetProperty(nombre, Miembros).GetValue(frm)
    End Function

    ''' <summary>
    ''' Invokes a method by name, public or not; argumentos is handed over as the parameter array,
    ''' so handlers receive (sender, e) and Grabar its single Boolean.
    ''' </summary>
    Private Shared Sub Llamar(ByVal frm As Object, ByVal metodo As String, ParamArray argumentos() As Object)
        frm.GetType().GetMethod(metodo, Miembros).Invoke(frm, argumentos)
    End Sub

    ' The form shows the company's name that the main window's Load read (its default instance).
    Private Shared Function Abrir(ByVal bd As BaseDemo) As Object
        ' A pooled connection may point at an earlier test's stand-in, stopped, whose port this one reuses.
        SqlClient.SqlConnection.ClearAllPools()
        ' The form instance is taken before its shared fields are reset, and OnLoad runs only at
        ' the end, once the record and the main window are ready.
        Dim frm = bd.Formulario("FrmClientes")
        ' The session's permissions and parameters that the form keeps for the program's life.
        For Each campo In {"permisosSesion", "parametrosSesion"}
            ' Static fields take Nothing as target; setting both to Nothing keeps what an earlier
            ' test in the same process left in them out of this test's Load.
            frm.GetType().GetField(campo, Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).SetValue(Nothing, Nothing)
        Next
        Dim registro = bd.Nuevo("Registro")
        ' Leer runs before the record is handed to the main window, so the window already holds a
        ' read record when the form's Load looks at it.
        registro.Leer()
        ' My.MyProject.Forms is a hidden shared property of the VB application framework, reached
        ' through the assembly that defines Registro; its FrmMenuPrincipal property returns the
        ' default instance, creating it on first access.
        Dim formularios = registro.GetType().Assembly.GetType("Sistema_de_Ventas.My.MyProject").GetProperty("Forms", Miembros Or Reflection.BindingFlags.Static).GetValue(Nothing)
        ' unRegistro is set late-bound, so a renamed member fails only here at run time with
        ' MissingMemberException.
        formularios.GetType().GetProperty("FrmMenuPrincipal", Miembros).GetValue(formularios).unRegistro = registro
        ' Calling OnLoad directly raises Load without showing the form.
        Llamar(frm, "OnLoad", EventArgs.Empty)
        Return frm
    End Function

    ''' <summary>
    ''' Opens a connection per query and disposes it on return; ExecuteScalar gives the first column
    ''' of the first row, Nothing when no row matches and DBNull for a SQL NULL.
    ''' </summary>
    Private Shared Function Valor(ByVal bd As BaseDemo, ByVal sql As String) As Object
        Using cn As New SqlClient.SqlConnection(bd.StrCon)
            cn.Open()
            Return New SqlClient.SqlCommand(sql, cn).ExecuteScalar()
        End Using
    End Function

    <Fact>
    Public Sub UnClienteDeLaBase_SeLeePorSuRutYSeGrabaEditado()
        Using bd As New BaseDemo()
            ' The form work runs inside the delegate passed to EnHiloSta; the database checks run
            ' after it returns.
            GrillasDocumentosTests.EnHiloSta(
                Sub()
                    Dim frm = Abrir(bd)
                    Control(frm, "txtRutcte").Text = "77111222"
                    ' The Leave handler is called by hand because setting Text moves no focus; the
                    ' form is passed as sender to fit the (sender, e) signature.
                    Llamar(frm, "txtRutcte_Leave", frm, EventArgs.Empty)
                    Assert.Equal("FERRETERIA LOS ANDES LTDA", Control(frm, "txtNomcte").Text)
                    ' The check digit was never typed: it comes from the client row the Leave
                    ' handler read.
                    Assert.Equal("6", Control(frm, "txtDigcte").Text)

                    Control(frm, "txtNomcte").Text = "FERRETERIA LOS ANDES SPA"
                    Control(frm, "TxtGircte").Text = "FERRETERIA"
                    Control(frm, "TxtCiudad").Text = "SANTIAGO"
                    Llamar(frm, "Grabar", False)
                End Sub)
            Assert.Equal("FERRETERIA LOS ANDES SPA", Valor(bd, "SELECT nomcte FROM conCtacte WHERE rutcte = 77111222"))
            ' codpag is not edited in this test, yet after the save it is expected to be 2.
            Assert.Equal(2, CInt(Valor(bd, "SELECT codpag FROM conCtacte WHERE rutcte = 77111222")))
            ' Saving an existing client is expected to leave branch 1 named CASA MATRIZ.
            Assert.Equal("CASA MATRIZ", Valor(bd, "SELECT nomsuc FROM ConSucursales WHERE rutcte = 77111222 AND codsuc = 1"))
        End Using
    End Sub

    <Fact>
    Public Sub UnClienteNuevo_PasaLaValidacionYSeGrabaConSuCasaMatrizContactoYDespacho()
        Using bd As New BaseDemo()
            GrillasDocumentosTests.EnHiloSta(
                Sub()
                    Dim frm = Abrir(bd)
                    Control(frm, "txtRutcte").Text = "15555555"
                    Llamar(frm, "txtRutcte_Leave", frm, EventArgs.Empty)
                    ' The digit is typed after the RUT's Leave and then gets its own Leave, the
                    ' order a user tabbing through the form produces.
                    Control(frm, "txtDigcte").Text = "6"
                    Llamar(frm, "txtDigcte_Leave", frm, EventArgs.Empty)
                    Control(frm, "txtNomcte").Text = "COMERCIAL TRES LTDA"
                    Control(frm, "TxtGircte").Text = "COMERCIO"
                    Control(frm, "txtDircte").Text = "Estado 33"
                    Control(frm, "TxtCiudad").Text = "SANTIAGO"
                    ' SelectedValue picks the combo item by its value, so 13101 has to be among
                    ' the values the combo holds after Load.
                    Control(frm, "CmbComcte").SelectedValue = 13101
                    Control(frm, "txtEmacte").Text = "tres@demo.cl"
                    ' txtCodcte is never typed; it is expected to show the RUT once both Leave
                    ' handlers ran.
                    Assert.Equal("15555555", Control(frm, "txtCodcte").Text)
                    ' Validaciones is checked before Grabar, so a rejected entry fails here rather
                    ' than later as missing rows.
                    Assert.True(frm.GetType().GetMethod("Validaciones", Miembros).Invoke(frm, Nothing))
                    Llamar(frm, "Grabar", False)
                End Sub)
            ' One save is expected to write the client, its branch 1, that branch's contact 1 with
            ' the typed e-mail, and a dispatch address with the typed street.
            Assert.Equal("COMERCIAL TRES LTDA", Valor(bd, "SELECT nomcte FROM conCtacte WHERE rutcte = 15555555 AND digcte = '6'"))
            Assert.Equal("CASA MATRIZ", Valor(bd, "SELECT nomsuc FROM ConSucursales WHERE rutcte = 15555555 AND codsuc = 1"))
            Assert.Equal("tres@demo.cl", Valor(bd, "SELECT emacon FROM conContactos WHERE rutcte = 15555555 AND codsuc = 1 AND codcon = 1"))
            Assert.Equal("Estado 33", Valor(bd, "SELECT dirdes FROM conDirecciones WHERE rutcte = 15555555"))
        End Using
    End Sub

    <Fact>
    Public Sub UnaSucursalNuevaConSuContacto_DaLosCorreosDteDeLaSucursal()
        Using bd As New BaseDemo()
            GrillasDocumentosTests.EnHiloSta(
                Sub()
                    ' The branch form takes its client from shared variables, so they are assigned
                    ' before the form is created and loaded.
                    bd.Variable("txtrutCliente_G") = "96555444"
                    bd.Variable("txtdircte_G") = "Los Leones 789"
                    bd.Variable("cmbcomcte_G") = 13123
                    Dim frm = bd.Formulario("FrmSucursalesCliente")
                    Llamar(frm, "OnLoad", EventArgs.Empty)
                    ' With these variables Load proposes branch code 1 and copies the address from
                    ' txtdircte_G.
                    Assert.Equal("1", Control(frm, "TxtCodsuc").Text)
                    Assert.Equal("Los Leones 789", Control(frm, "TxtDirsuc").Text)
                    Control(frm, "TxtNomsuc").Text = "BODEGA SUR"
                    ' The branch is saved first; both contacts below are entered afterwards on the
                    ' same form.
                    Llamar(frm, "BtnGrabar_Click", frm, EventArgs.Empty)
                    Control(frm, "TxtNomcon").Text = "JUAN SOTO"
                    Control(frm, "TxtCorreoDte").Text = "dte@sur.cl"
                    Llamar(frm, "BtnGrabarContacto_Click", frm, EventArgs.Empty)
                    Control(frm, "TxtNomcon").Text = "ANA DIAZ"
                    Control(frm, "TxtCorreoDte").Text = "facturas@sur.cl"
                    Llamar(frm, "BtnGrabarContacto_Click", frm, EventArgs.Empty)
                    ' Two grid rows show that the second contact was added instead of replacing
                    ' the first.
                    Assert.Equal(2, Control(frm, "DgvContactos").Rows.Count)
                    ' CorreosDte is invoked with a Nothing target, so it is a shared method; for
                    ' client 96555444, branch "1" and separator ";" it is expected to join both
                    ' DTE addresses in the order entered.
                    Assert.Equal("dte@sur.cl;facturas@sur.cl", frm.GetType().GetMethod("CorreosDte").Invoke(Nothing, {"96555444", "1", ";", True}))
                End Sub)
            Assert.Equal("BODEGA SUR", Valor(bd, "SELECT nomsuc FROM ConSucursales WHERE rutcte = 96555444 AND codsuc = 1"))
        End Using
    End Sub

    <Fact>
    Public Sub UnContactoLeido_GrabaSuDireccionCambiada()
        Using bd As New BaseDemo()
            ' No form here: the program's shared StrCon is pointed at the demo database before the
            ' contact class is used.
            bd.Variable("StrCon") = bd.StrCon
            Dim contacto = bd.Nuevo("ClsContactos")
            ' Keys are set as strings: client 77111222, branch 2, contact 1; Leer(1) must find
            ' that seeded row, and only dircon changes before Grabar.
            contacto.rutcte = "77111222" : contacto.codsuc = "2" : contacto.codcon = "1"
            Assert.True(contacto.Leer(1))
            contacto.dircon = "Av. Matta 1010"
            Assert.True(contacto.Grabar())
            ' Convert.ToString turns a DBNull into an empty string, so a lost address fails as a
            ' text mismatch.
            Assert.Equal("Av. Matta 1010", Convert.ToString(Valor(bd, "SELECT dircon FROM conContactos WHERE rutcte = 77111222 AND codsuc = 2 AND codcon = 1")))
        End Using
    End Sub

    <Fact>
    Public Sub LasDireccionesDeDespacho_SeAgreganEditanYBorran()
        Using bd As New BaseDemo()
            GrillasDocumentosTests.EnHiloSta(
                Sub()
                    bd.Variable("txtrutCliente_G") = "77111222"
                    Dim frm = bd.Formulario("FrmDirDespacho")
                    Llamar(frm, "OnLoad", EventArgs.Empty)
                    Control(frm, "TxtDirdes").Text = "Camino Lo Boza 100"
                    Control(frm, "CmbComdes").SelectedValue = 13123
                    Llamar(frm, "BtnGrabar_Click", frm, EventArgs.Empty)
                    ' The seeded client already had one dispatch address, so adding one gives two
                    ' grid rows.
                    Assert.Equal(2, Control(frm, "DgvDespachos").Rows.Count)

                    ' DataGridViewCellEventArgs takes column, then row: (0, 0) selects the first
                    ' row, whose seeded address loads into TxtDirdes.
                    Llamar(frm, "DgvDespachos_CellClick", frm, New Windows.Forms.DataGridViewCellEventArgs(0, 0))
                    Assert.Equal("Bodega Lo Espejo 55", Control(frm, "TxtDirdes").Text)
                    Control(frm, "TxtDirdes").Text = "Bodega Lo Espejo 57"
                    ' Saving while a row is selected is expected to rewrite that row instead of
                    ' adding a third.
                    Llamar(frm, "BtnGrabar_Click", frm, EventArgs.Empty)
                    ' Row 1 is the address added above; deleting it leaves only the edited one,
                    ' hence the count of 1 below.
                    Llamar(frm, "DgvDespachos_CellClick", frm, New Windows.Forms.DataGridViewCellEventArgs(0, 1))
                    Llamar(frm, "BtnEliminar_Click", frm, EventArgs.Empty)
                End Sub)
            Assert.Equal("Bodega Lo Espejo 57", Valor(bd, "SELECT dirdes FROM conDirecciones WHERE rutcte = 77111222"))
            Assert.Equal(1, CInt(Valor(bd, "SELECT COUNT(*) FROM conDirecciones WHERE rutcte = 77111222")))
        End Using
    End Sub

    <Fact>
    Public Sub ElMenuGenerarArchivo_ListaClientesBloqueadosContactosYDespachos()
        Using bd As New BaseDemo()
            ' Status 1 is set on one client before the form opens, so the listing run with 1 is
            ' expected to return only that client.
            bd.Ejecutar("UPDATE conCtacte SET status = 1 WHERE rutcte = 96555444")
            GrillasDocumentosTests.EnHiloSta(
                Sub()
                    Dim frm = Abrir(bd)
                    ' Runs a listing method, then reads each grid row's first cell as text,
                    ' skipping the new-row placeholder; every listing refills the same dgvdetalle.
                    Dim filas = Function(metodo As String, argumentos() As Object)
                                    Llamar(frm, metodo, argumentos)
                                    Return CType(Control(frm, "dgvdetalle").Rows, IEnumerable).Cast(Of Object)().Where(Function(f) Not f.IsNewRow).Select(Function(f) f.Cells(0).Value.ToString()).ToArray()
                                End Function
                    ' Listing 0 is expected to return the five seeded clients.
                    Assert.Equal(5, filas("Genera_Grid_Extendido", {0}).Length)
                    Assert.Equal({"96555444"}, filas("Genera_Grid_Extendido", {1}))
                    Assert.Equal({"77111222"}, filas("Genera_Grid_Contactos", {}))
                    Assert.Equal({"77111222"}, filas("Genera_Grid_Despachos", {}))
                End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub ElListadoDeClientes_SeExportaConSuCreditoVacioYLaGrillaLoConserva()
        ' GetTempFileName creates an empty file and returns its path, which the export then writes
        ' to.
        Dim archivo = IO.Path.GetTempFileName()
        Using bd As New BaseDemo()
            GrillasDocumentosTests.EnHiloSta(
                Sub()
                    Using avisos As New Dialogos()
                        ' Listado Clientes: the demo clients have no maximum credit (NULL in a decimal column).
                        Dim frm = Abrir(bd)
                        Llamar(frm, "Genera_Grid_Extendido", 0)
                        Dim grilla = Control(frm, "dgvdetalle")
                        Dim exportar = bd.Formulario("FrmExportar")
                        Control(exportar, "SaveFileDialog1").FileName = archivo
                        Llamar(exportar, "ToCsV", grilla, archivo)
                        ' After the export the NULL credit is still a DBNull in the cell.
                        Assert.IsType(Of DBNull)(grilla.Rows(0).Cells("credito_maximo").Value)
                    End Using
                End Sub)
        End Using
        ' The file is read once the STA work has finished.
        Dim lineas = IO.File.ReadAllLines(archivo)
        IO.File.Delete(archivo)
        ' Trimming ";" keeps lines made only of separators out of the count.
        Assert.Equal(6, lineas.Count(Function(l) l.Trim(";"c) <> ""))
        ' The seeded client's line begins with its RUT, digit, code and name and ends in an empty
        ' field followed by 0.
        Assert.Contains(lineas, Function(l) l.StartsWith("77111222;6;C001;FERRETERIA LOS ANDES LTDA;") AndAlso l.EndsWith(";;0"))
    End Sub

    <Fact>
    Public Sub LaAyudaDeClientes_FormateaSusColumnasPorNombreSinAviso()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            Dim ayuda = bd.Formulario("ayuClientes")
            ' Show runs the help form's Load, which fills dgvAyuda.
            ayuda.Show()
            ' FormatGrid hides the query's RUT column as "rut", its first
            Assert.False(Control(ayuda, "dgvAyuda").Columns(0).Visible, String.Join(" | ", avisos.Textos))
            ' No message may have been raised while the columns were formatted.
            Assert.Empty(avisos.Textos)
            ayuda.Close()
        End Using
    End Sub

    <Fact>
    Public Sub LaAyudaDeClientes_TrasUnaBusquedaSinResultadosBuscaDeNuevoPorNombre()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            Dim ayuda = bd.Formulario("ayuClientes")
            ayuda.Show()
            Dim grilla = Control(ayuda, "dgvAyuda")
            ' A name no customer has, searched from the name column; then typed again over the empty list.
            grilla.CurrentCell = grilla.Rows(0).Cells("nomcte")
            For Each nombre In {"XYZ", "FERRETERIA"}
                ' The first character goes through the grid's KeyPress, as when typing starts over
                ' the grid; the whole text is then put in txtBuscar and Enter, character 13, runs
                ' the search.
                Llamar(ayuda, "dgvAyuda_KeyPress", grilla, New Windows.Forms.KeyPressEventArgs(nombre(0)))
                Control(ayuda, "txtBuscar").Text = nombre
                Llamar(ayuda, "txtBuscar_KeyPress", Nothing, New Windows.Forms.KeyPressEventArgs(ChrW(13)))
            Next
            ' After the second search two names remain, in this order.
            Assert.Equal({"FERRETERIA DOS SPA", "FERRETERIA LOS ANDES LTDA"}, CType(grilla.Rows, IEnumerable).Cast(Of Object)().Select(Function(f) CStr(f.Cells("nomcte").Value)).ToArray())
            Assert.Empty(avisos.Textos)
            ayuda.Close()
        End Using
    End Sub

End Class
