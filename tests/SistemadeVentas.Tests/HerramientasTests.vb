''' <summary>
''' The tools and security screens (FrmParametros, FrmPerfiles, FrmUsuarios, FrmAbreCierraMes,
''' FrmRegistro, FrmActualizacion) driven through their own controls on the demo database.
''' </summary>
Public Class HerramientasTests

    Private Shared Function Control(ByVal frm As Object, ByVal nombre As String) As Object
        ' Searches all nested controls and returns the first match. It fails with an index error
        ' when no control has that name.
        Return frm.Controls.Find(nombre, True)(0)
    End Function

    Private Shared Sub Invocar(ByVal frm As Object, ByVal metodo As String)
        ' Calls a non-public instance handler with the form as sender and empty event arguments. A
        ' public or misspelled method name is not found, so the call fails on Nothing.
        frm.GetType().GetMethod(metodo, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, {frm, EventArgs.Empty})
    End Sub

    ''' <summary>Answers Yes to the next message box (ClsPerfilesModulos.Grabar_Perfil asks before it saves).</summary>
    Private Shared Sub ResponderSi()
        ' The Windows Forms timer ticks on the UI thread, and those ticks still run while a modal
        ' loop is pumping messages. So this must be started before the click that blocks on the
        ' question. Every 300 ms it looks through OpenForms for a modal form, answers the first
        ' one it finds with Yes, and stops.
        Dim t As New Windows.Forms.Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               For Each f As Windows.Forms.Form In Windows.Forms.Application.OpenForms
                                   If f.Modal Then
                                       t.Stop()
                                       f.DialogResult = Windows.Forms.DialogResult.Yes
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
    End Sub

    <Fact>
    Public Sub ConfiguracionProxy_SeAbreLeyendoLosParametros()
        Using bd As New BaseDemo()
            ' Adds the proxy columns to the Parametros table and fills some of them, so the form
            ' has values to read when it loads.
            bd.Ejecutar("ALTER TABLE PELDAREX.dbo.Parametros ADD proxy_activado varchar(10) NULL, proxy_ip varchar(50) NULL, proxy_puerto varchar(10) NULL, proxy_user varchar(50) NULL, proxy_pass varchar(50) NULL")
            bd.Ejecutar("UPDATE PELDAREX.dbo.Parametros SET proxy_activado = '1', proxy_ip = '10.0.0.1', proxy_puerto = '3128'")
            Dim frm As Windows.Forms.Form = bd.Formulario("FrmProxyConfig")
            frm.Show()
            ' The form counts as opened only if it was not disposed while loading and is visible.
            Assert.False(frm.IsDisposed)
            Assert.True(frm.Visible)
            frm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Parametros_LoGrabadoEsLoQueLeeElProximoInicio()
        Using bd As New BaseDemo()
            Dim frm = bd.Formulario("FrmParametros")
            frm.Show()
            ' The seeded tax rate shows in the box before anything is edited.
            Assert.Equal("19", Control(frm, "TxtIva").Text)
            Control(frm, "TxtIva").Text = "18"
            Control(frm, "ChkFechaFija").Checked = True
            Control(frm, "TxtLarArt").Text = "12"
            Control(frm, "TxtDiasVal").Text = "30"
            Control(frm, "TxtMesCon").Text = "11"
            Control(frm, "BtnGrabar").PerformClick()
            ' Last picks the newest BalloonInfo, so an older balloon left open cannot satisfy the
            ' check.
            Assert.Equal("Parámetros Grabados", Control(Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form).Last(Function(f) f.Name = "BalloonInfo"), "LblMensaje1").Text)
            frm.Close()

            ' Each edited box is read back through a different parameters class. TxtIva goes to
            ' ParametrosVen.moniva, the fixed-date check to fechafija as "1", TxtLarArt to
            ' ParametrosInv.larart, TxtDiasVal to ClsParamCot.dias_val, and TxtMesCon to
            ' ClsParametrosCon.Mes as the integer 11.
            Dim ven = bd.Nuevo("ParametrosVen")
            Assert.True(ven.Leer())
            Assert.Equal("18", CStr(ven.moniva))
            Assert.Equal("1", CStr(ven.fechafija))
            Dim inv = bd.Nuevo("ParametrosInv")
            inv.Leer()
            Assert.Equal("12", CStr(inv.larart))
            Dim cot = bd.Nuevo("ClsParamCot")
            cot.Leer()
            Assert.Equal("30", CStr(cot.dias_val))
            Dim con = bd.Nuevo("ClsParametrosCon")
            con.Leer()
            Assert.Equal(11, con.Mes)
        End Using
    End Sub

    <Fact>
    Public Sub ParametrosDeCuentas_LoGrabadoEsLoQueLeeLaProximaLectura()
        Using bd As New BaseDemo()
            ' Creates and seeds the cobParametros table that ClsParametro reads and writes.
            bd.Ejecutar("CREATE TABLE cobParametros (fechaincorp varchar(10), codconciliacion int, ctaexcedentes int, ctacliente int, corredeposito int, contaAuto int, cenxdetalle varchar(1), permitirDecimales bit)")
            bd.Ejecutar("INSERT INTO cobParametros VALUES ('01/01/2020', 1, 1101, 1102, 0, 0, 'N', 0)")
            ' Sets the shared connection-string variable before ClsParametro is created.
            bd.Variable("StrCon") = bd.StrCon
            Dim par = bd.Nuevo("ClsParametro")
            Assert.True(par.Leer())
            par.fechaincorp = "01/03/2026"
            par.ctacliente = 1105
            ' Grabar shows a message box, so it runs under Contestando. A second, fresh instance
            ' then reads the saved row.
            EstacionamientoTests.Contestando(Sub() par.Grabar())
            Dim otro = bd.Nuevo("ClsParametro")
            Assert.True(otro.Leer())
            Assert.Equal("01/03/2026", otro.fechaincorp)
            Assert.Equal(1105, otro.ctacliente)
        End Using
    End Sub

    <Fact>
    Public Sub Parametros_CorreoGrabadoCifradoSeLeeAlAbrirDeNuevo()
        Using bd As New BaseDemo()
            Dim frm = bd.Formulario("FrmParametros")
            frm.Show()
            Assert.Equal("localhost", Control(frm, "TxtSmtpServidor").Text)
            Control(frm, "TxtSmtpServidor").Text = "smtp.demo.cl"
            Control(frm, "TxtSmtpPuerto").Text = "587"
            Control(frm, "TxtSmtpUsuario").Text = "avisos@demo.cl"
            Control(frm, "TxtSmtpClave").Text = "clave-secreta"
            Control(frm, "BtnGrabar").PerformClick()
            frm.Close()
            ' The stored password must be neither NULL nor the typed text. Yet when the form is
            ' opened again it shows the typed text, so the form turns the stored value back into
            ' plain text when it loads.
            Assert.Equal("cifrada", DocumentosTests.Valor(bd, "SELECT CASE WHEN Smtp_clave IS NULL THEN 'nula' WHEN CONVERT(varchar(100), Smtp_clave) = 'clave-secreta' THEN 'plana' ELSE 'cifrada' END FROM PRIXUS.dbo.Parametros"))

            Dim otra = bd.Formulario("FrmParametros")
            otra.Show()
            Assert.Equal("smtp.demo.cl", Control(otra, "TxtSmtpServidor").Text)
            Assert.Equal("587", Control(otra, "TxtSmtpPuerto").Text)
            Assert.Equal("avisos@demo.cl", Control(otra, "TxtSmtpUsuario").Text)
            Assert.Equal("clave-secreta", Control(otra, "TxtSmtpClave").Text)
            otra.Close()
        End Using
    End Sub

    <Fact>
    Public Sub PerfilSinCotizaciones_SuUsuarioNuevoNoVeLosBotonesDeCotizacion()
        Using bd As New BaseDemo()
            Dim perfiles = bd.Formulario("FrmPerfiles")
            ' Set before Show, since the profile form is loaded only after this.
            bd.Variable("idContrato") = 1
            perfiles.Show()
            Control(perfiles, "TxtCodigo").Text = "VENTAS"
            ' Setting Text does not raise Validated, so the handler is called directly. It loads
            ' the profile and fills the permissions grid.
            Invocar(perfiles, "TxtCodigo_Validated")
            Control(perfiles, "TxtNombre").Text = "Vendedor sin cotizaciones"
            For Each fila As Data.DataRow In CType(Control(perfiles, "DgvPermisos").DataSource, Data.DataTable).Rows
                ' Gives read permission on every module except NODO001.
                fila("Lectura") = fila("CodModulo") <> "NODO001"
            Next
            ' Armed before the click, because Grabar_Perfil asks for confirmation before it saves.
            ResponderSi()
            Control(perfiles, "BtnGrabar").PerformClick()
            ' This button opens FrmUsuarios, which is then found by name in OpenForms.
            Control(perfiles, "BtnUsuarios").PerformClick()
            perfiles.Close()

            Dim usuarios = Windows.Forms.Application.OpenForms("FrmUsuarios")
            Control(usuarios, "txtLogin").Text = "VENDEDOR1"
            Control(usuarios, "TxtNombre").Text = "Vendedor Uno"
            Control(usuarios, "CmbPerfil").SelectedValue = "VENTAS"
            Control(usuarios, "BtnGrabar").PerformClick()
            usuarios.Close()

            ' As the start does for the login of its session: the main window (which wants a thread of
            ' its own apartment) reads the login's permissions and enables its ribbon.
            Dim botones As Boolean() = Nothing
            ' Any exception on the worker thread is kept here and checked after Join. Otherwise it
            ' would never reach the test's own thread.
            Dim fallo As Exception = Nothing
            Dim hilo As New Threading.Thread(
                Sub()
                    Try
                    Dim menu = bd.Formulario("FrmMenuPrincipal")
                    bd.Variable("login_id") = "VENDEDOR1"
                    ' Confirma_Menu reads permissions through this field, so it must be set first.
                    menu.GetType().GetField("IngModulos", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(menu, bd.Nuevo("ClsIngModulos"))
                    menu.Confirma_Menu()
                    Dim item = Function(nombre As String) menu.GetType().GetProperty(nombre, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(menu)
                    botones = {item("BtnCotAceptadas").Enabled, item("RibbonTabItemCot").Visible, item("BtnPedido").Enabled}
                    menu.Dispose()
                    Catch ex As Exception
                        fallo = ex
                    End Try
                End Sub)
            ' The apartment state must be set before Start.
            hilo.SetApartmentState(Threading.ApartmentState.STA)
            hilo.Start()
            hilo.Join()
            Assert.Null(fallo)
            ' The new user's profile hides the quotes ribbon tab and disables the accepted quotes
            ' button, but the order button stays enabled.
            Assert.Equal({False, False, True}, botones)
        End Using
    End Sub

    <Fact>
    Public Sub CierreDeMes_QuedaCerradoAlVolverAAbrirLaPantalla()
        Using bd As New BaseDemo()
            Dim frm = bd.Formulario("FrmAbreCierraMes")
            frm.Show()
            ' Month 03 is closed for the first system in the combo, then month 07 for the system
            ' at index 1. Each is saved separately.
            Control(frm, "ChkMes03").Checked = True
            Control(frm, "BtnGrabar").PerformClick()
            Control(frm, "CmbSistema").SelectedIndex = 1
            Control(frm, "ChkMes07").Checked = True
            Control(frm, "BtnGrabar").PerformClick()
            frm.Close()

            Dim ven = bd.Nuevo("ParametrosVen")
            ven.año = Date.Now.Year
            ' The periods are read for the current year. Month 03 is closed and month 04 is not.
            Assert.True(ven.Leer_Periodo())
            Assert.True(ven.mes03)
            Assert.False(ven.mes04)
            frm = bd.Formulario("FrmAbreCierraMes")
            frm.Show()
            ' After reopening and choosing the system at index 1, only 07 shows as closed. Month
            ' 03 belongs to the other system, so each system keeps its own months.
            Control(frm, "CmbSistema").SelectedIndex = 1
            Assert.True(Control(frm, "ChkMes07").Checked)
            Assert.False(Control(frm, "ChkMes03").Checked)
            frm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Actualizacion_DiceQueVersionInstalarYSeCierra()
        Using bd As New BaseDemo()
            Dim frm = bd.Formulario("FrmActualizacion")
            ' Set after the form is created and before Show, where the labels are built.
            bd.Variable("version_Sistema") = "2.0.0.0"
            frm.sistema = 4
            frm.Show()
            Assert.Contains("Versión requerida por la base de datos: 2.0.0.0", Control(frm, "LblVersiones").Text)
            Assert.Contains("instalar la versión 2.0.0.0", Control(frm, "LblOrigen").Text)
            Control(frm, "BtnCerrar").PerformClick()
            ' Closing a form that was shown without a modal loop disposes it.
            Assert.True(frm.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub Registro_EmpresaSinRegistroQuedaRegistrada()
        Using bd As New BaseDemo()
            ' With no registered company, the form opens for a new registration. The tax-ID box
            ' comes already filled in.
            bd.Ejecutar("DELETE FROM Prixus.dbo.Empresas")
            Dim frm = bd.Formulario("FrmRegistro")
            bd.Variable("idContrato") = 1
            frm.Show()
            Assert.Equal("76123456", Control(frm, "TxtRut").Text)
            Control(frm, "TxtDigito").Text = "0"
            Control(frm, "TxtEmpresa").Text = "Comercial Nueva SpA"
            ' The chosen commune is saved, and Registro reads its name back.
            Control(frm, "CmbComuna").SelectedValue = 13101
            Control(frm, "BtnGrabar").PerformClick()

            Dim registro = bd.Nuevo("Registro")
            Assert.True(registro.Leer())
            Assert.Equal("Comercial Nueva SpA", registro.empresa)
            Assert.Equal("Santiago", registro.comuna)
        End Using
    End Sub

    <Fact>
    Public Sub Usuario_SinLoginNoSeGraba()
        Using bd As New BaseDemo()
            Dim frm = bd.Formulario("FrmUsuarios")
            frm.Show()
            Control(frm, "TxtNombre").Text = "Sin Login"
            ' No login is entered, and ResponderSi answers any question the save raises. The count
            ' of users with this name must stay 0.
            Control(frm, "CmbPerfil").SelectedValue = "1"
            ResponderSi()
            Control(frm, "BtnGrabar").PerformClick()
            frm.Close()
            Using cn As New SqlClient.SqlConnection(bd.StrCon)
                cn.Open()
                Assert.Equal(0, CInt(New SqlClient.SqlCommand("SELECT COUNT(*) FROM Prixus.dbo.Usuarios WHERE nombre = 'Sin Login'", cn).ExecuteScalar()))
            End Using
        End Using
    End Sub

End Class
