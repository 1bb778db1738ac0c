' Runs the startup of the main sales ribbon form. It checks for the INI file and takes the temp
' table, server, user and encrypted password from the command line. From these it sets the company
' database name and retries the database connection, then builds the data-access objects on the
' shared StrCon. It reads the company record to choose Chile or Panama regional settings, forces
' an exit when the server version differs from the assembly version, and takes a per-company named
' mutex. It then sets up reports and grids. Every failure in the first Try logs and exits, while
' the later blocks start background workers, check INI flags, the certificate expiry and the local
' document service, mostly showing messages and carrying on.
Imports System.Net
Imports System.Net.NetworkInformation
Imports System.Threading
Imports DevComponents.DotNetBar
Imports Stimulsoft.Report
Imports EncDec

Partial Public Class FrmMenuPrincipal
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    ''' <summary>
    ''' Each fatal check sets salir or modoexit and then calls Application.Exit, followed by Exit
    ''' Sub so that no later step of Load runs against a half-configured state.
    ''' </summary>
    Private Sub FrmMenuPrincipal_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        Elog("*****************L O A D  V E N T A S****************")

        ' Stores this instance in MenuPrincipalInstancia before anything else runs, so the
        ' reference is already set when any later step of Load is called.
        MenuPrincipalInstancia = Me
        Dim arg(10) As String
        RibbonBar2.Text = "Caja"

        Try


            ' The first log entry of the session records the Windows user and OS version, and
            ' passes the application directory as its extra detail.
            Log(dirdellog, String.Format("INFO – ‘{0}’", "Inicio Aplicación - Equipo Cliente " & Environment.UserName & "  " & Environment.OSVersion.ToString), My.Application.Info.DirectoryPath, False, MessageBoxIcon.Warning, "Inicio Aplicación", False)
            Log(dirdellog, String.Format("INFO – ‘{0}’", "Culture Establecida es-CL"), Nothing, False, MessageBoxIcon.Warning, "", False)


            LabelItem5.Text = "CARGANDO APLICACIÓN ."
            ' Load runs on the UI thread, so without this Refresh the progress text would not be
            ' painted until Load returned.
            Me.Bar1.Refresh()

            Miproceso = Process.GetCurrentProcess
            RibbonControl1.SelectedRibbonTabItem = RibbonTabItemCot

            Me.Text = "PRIXUS ONE VENTAS Y DISTRIBUCIÓN"
            RibbonControl1.TitleText = "<b>" + Me.Text + "</b>"

            ' The same keyed Clase_EncDec instance is used later to decrypt both the password
            ' argument and valor, so it must be set up before either is read.
            Dim ec As New Clase_EncDec
            ec.a("<CLAVE_ENCRIPTACION>")

            ' Every later setting comes from this INI file through CargaVariablesINI, so startup
            ' stops before that call when the file is absent.
            If Not System.IO.File.Exists(dirini) Then
                MessageBoxEx.Show("Falta Archivo de configuración", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                salir = True
                Application.Exit()
                Exit Sub
            End If
            'rescatamosp pass y servidor

            CargaVariablesINI()
            Actualiza_Botones_Addons()
            LabelItem5.Text = "CARGANDO APLICACIÓN .."
            Me.Bar1.Refresh()

            Dim linev() As String

            ' Interaction.Command returns the whole command line as a single string, and "&&&"
            ' separates the positional arguments. For example, "tmp&&&srv&&&sa&&&X9" gives
            ' tablatemp "tmp", mi_Servidor "srv" and usuario "sa", and pass is the decryption of
            ' "X9". Parts after the fourth are ignored, and fewer than four means the app was
            ' started without arguments.
            linev = Split(Interaction.Command(), "&&&")  'separador de argumentos
            If linev.Length >= 4 Then
                tablatemp = linev(0)
                mi_Servidor = linev(1)
                usuario = linev(2)
                passencryp = linev(3)
                ' passencryp keeps the encrypted form as received, while pass holds the plain text
                ' used for connections.
                pass = ec.DecryptText(linev(3))
                Log(dirdellog, String.Format("INFO– ‘{0}’", "Argumentos OK "), Nothing, False, MessageBoxIcon.Information, "", False)
            Else
                Log(dirdellog, String.Format("ERROR - {0}", "Sin Argumentos"), Nothing, False, MessageBoxIcon.Information, "", False)
                Alerta_Msgbox("Ejecute la Aplicación desde Menú Principal", "Alerta")
                salir = True
                Application.Exit()
                Exit Sub
            End If

            Dim num As Integer = 0
            Dim opcion As Integer = 0

            'CARGA DE COMPANIA logueada 
            Dim args As String = Interaction.Command()
            If num = 0 Then

                'Modo Prog  DESKTOP-DEV01
#If DEBUG Then
                ' In Debug builds on the listed machines, or with a debugger attached, fixed
                ' development connection values replace the arguments and the temp table is not
                ' read. Release builds compile only the leer_tablatemp check.
                If My.Computer.Name = "DESKTOP-DEV01" Or My.Computer.Name = "SERVIDOR-DEV" Or System.Diagnostics.Debugger.IsAttached Then  ' cuando esta en modo programacion
                    omiteControlUsuario = True
                    login_id = "USUARIO.DEV@EMPRESA.EXAMPLE"
                    pass = "<PASSWORD>"
                    mi_Servidor = "sqlserver.example,63143"
                    rutempresa = "99999999"
                    usuario = "sa"
                Else
#End If


                    ' When leer_tablatemp returns False, DoEvents first lets pending window
                    ' messages run, and the app then exits with modoexit = 1.
                    If leer_tablatemp(tablatemp) Then

                    Else
                        Application.DoEvents()
                        modoexit = 1
                        Application.Exit()
                        Exit Sub
                    End If

#If DEBUG Then
                End If
#End If

            Else  'si trae r como parametro abre la empresa de la r

                'Modo Prog  
#If DEBUG Then
                If My.Computer.Name = "PC-DEV2" And System.Diagnostics.Debugger.IsAttached Then  ' cuando esta en modo programacion
                    tablatemp = "alremex"
                    rutempresa = "76377910"
                    login_id = "USUARIO_DEV"


                Else
#End If


                    ' leer_tablatemp2 leaves an encrypted process id in valor.
                    ' Process.GetProcessById throws when no process with that id is running, and
                    ' the Catch then shows the alert and requests exit.
                    If leer_tablatemp2(tablatemp) Then

                        Try


                            valor = ec.DecryptText(valor)
                            Dim p As Process = Process.GetProcessById(valor)

                        Catch ex As Exception
                            Alerta_Msgbox("Ejecute la Aplicación desde Menu Principal", "Alerta")
                            modoexit = 1
                            Application.Exit()
                        End Try

                    Else
                        Application.DoEvents()
                        modoexit = 1
                        Application.Exit()
                        Exit Sub

                    End If
#If DEBUG Then
                End If
#End If

            End If
            ' In offline DTE mode, the connection string from ObtenerCadenaConexion replaces
            ' StrCon, and server, user, password and company RUT switch to their offline values.
            ' An empty result means no local connection was obtained, so the user chooses between
            ' the global database and giving up.
            If DteOffiline Then
                Dim _strCon = ObtenerCadenaConexion()
                If _strCon <> "" Then
                    StrCon = _strCon
                    mi_Servidor = instanciaOffline
                    usuario = userOffiline
                    pass = passOffiline
                    rutempresa = RutEmpresaOffiline
                    bdempresa = "Prixus_" & RutEmpresaOffiline
                Else
                    ' Manejar el caso en que la cadena de conexión no se pudo obtener (p. ej. no hay servidores alcanzables o el usuario canceló toda la Db offline)
                    Dim result = MessageBox.Show("La cadena de conexión local es inválida. ¿Desea entrar a la base global para corregirla?",
                                 "Advertencia", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)

                    ' Verifica si el usuario hizo clic en "Sí"
                    If result = DialogResult.Yes Then
                        bdempresa = "Prixus_" & rutempresa
                    Else
                        ' El usuario hizo clic en "No" o presionó "Cancelar", mostrar un mensaje informativo
                        MessageBox.Show("No se configuró ninguna conexión.", "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ' The disposed form is caught by the IsDisposed check just before the
                        ' connection loop, which ends Load there.
                        Me.Dispose()

                    End If

                    bdempresa = "Prixus_" & rutempresa
                End If
            Else
                ' The company database name is the fixed prefix plus the RUT, so rutempresa
                ' "12345678" gives the prefix followed by 12345678.
                bdempresa = "Prixus_" & rutempresa
            End If


            LabelItem5.Text = "CARGANDO APLICACIÓN ..."
            Me.Bar1.Refresh()
            If IsDisposed Then
                Exit Sub

            Else
                ' Tag = True marks the first pass of the retry loop, so the log entry and the
                ' Yes/No prompt appear only after the first failed attempt. Tag is cleared after
                ' every pass.
                Me.Tag = True
            End If
            Dim intento As Integer = 0
            ' ConexionOK(False) is retried with a 250 ms pause after each failure. On attempt 1
            ' the user is asked, and Yes ends the process. If No, the next attempts run silently.
            ' If attempt 16 also fails, after sixteen pauses (about 4 s), the form is disposed and
            ' Load ends.
            While Not ConexionOK(False) 'verificamos si hay conexion a la base
                intento += 1
                If Me.Tag = True Then
                    If intento < 2 Then
                        Log(dirdellog, String.Format("Error– '{0}’", "No se puede iniciar " & Me.Name.ToString), Nothing, False, MessageBoxIcon.Warning, "Error al Conectar", False)
                    End If
                    Dim rta As String = MessageBoxEx.Show("Verifique Conexión a  " & mi_Servidor &
                                " ¿Desea Salir?", "Error de Conexión", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
                    Select Case rta
                        ' The result is held as a string, so "6" is compared: the numeric value of
                        ' DialogResult.Yes. End then stops the process at once, without running
                        ' any further form code.
                        Case "6"
                            salir = True
                            Application.Exit()
                            End
                    End Select

                End If
                Me.Tag = False
                System.Threading.Thread.Sleep(250)
                If intento = 16 Then
                    MessageBoxEx.Show("Verifique Conexión y vuelva Ingresar  " & mi_Servidor,
                                      "Error de Conexión - Intentos de conexión agotados", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Me.Dispose()
                    Me.Close()
                    Exit Sub
                End If

            End While
            If IsDisposed Then Exit Sub
            LabelItem5.Text = ""
            Label2.Text = ""
            LblServidor.Text = "" 'muestra base del servidor california 2014

            ' Points the shared connection object at the company database chosen above, before any
            ' data class is created.
            oConexión.BDD_(bdempresa)


            'Cargamos la data
            Dim habiaParametrosVen = Not ParametrosVen Is Nothing
            ' These flags record whether ParametrosVen and unRegistro existed before Load.
            ' Existing objects are reused without being read again, which is why the later checks
            ' use OrElse in front of Leer.
            Dim habiaRegistro = Not unRegistro Is Nothing
            ' Read here, because the user label below shows the fixed date (fechafija) before the version check reads them.
            If Not habiaParametrosVen Then ParametrosVen = New ParametrosVen(StrCon) : ParametrosVen.Leer()
            If Not habiaRegistro Then unRegistro = New Registro(StrCon)
            unusuario = New Usuarios(StrCon)
            IngModulos = New ClsIngModulos(StrCon)
            unEncabezado = New ClsEncabezado(StrCon)
            unEncabezadoCot = New ClsPedido(StrCon)
            undocumento = New ClsMDocumentos(StrCon)
            unArticulo = New Articulos(StrCon)
            ' ParametrosVentas is a second ParametrosVen instance, separate from ParametrosVen. It
            ' is read below only for the decimal-quantity flag and later for the shop flag.
            ParametrosVentas = New ParametrosVen(StrCon)

            ' If Leer fails, the company row was not found; the alert is shown and the app exits.
            If habiaRegistro OrElse unRegistro.Leer Then
                Me.Text = "PRIXUS ONE VENTAS Y DISTRIBUCIÓN - " & unRegistro.empresa.ToUpper & "   " & "[ " & unRegistro.rutemp & "-" & unRegistro.digemp & " ]"
                RibbonControl1.TitleText = "<b>" + Me.Text + "</b>"
                nomfantasia = unRegistro.empresa
                empresaPais = unRegistro.Pais
                empresaNumLegal = unRegistro.NumeroLegal
                ' Country "507" selects the Panama settings and shows the DGI report button. Any
                ' other country gets es-CL with comma decimals, dot grouping and two digits, so
                ' 1234.5 formats as "1.234,50". That culture is set on both thread cultures before
                ' ConfigurarRegionalChile runs.
                If empresaPais <> "507" Then
                    'Formato regional Chile
                    culture = New Globalization.CultureInfo("es-CL")
                    culture.NumberFormat.CurrencyDecimalSeparator = ","
                    culture.NumberFormat.CurrencyGroupSeparator = "."
                    culture.NumberFormat.NumberDecimalSeparator = ","
                    culture.NumberFormat.NumberGroupSeparator = "."
                    culture.NumberFormat.NumberDecimalDigits = 2
                    culture.NumberFormat.CurrencyDecimalDigits = 2
                    ' the short date that ConfigurarRegionalChile's script sets, where no such script runs (Mono)
                    culture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
                    Threading.Thread.CurrentThread.CurrentCulture = culture
                    Threading.Thread.CurrentThread.CurrentUICulture = culture
                    ConfigurarRegionalChile()
                    ' When ValidaCulture rejects the resulting settings, the form is closed with
                    ' modoexit = 1.
                    If Not ValidaCulture() Then
                        modoexit = 1
                        Me.Close()
                        Exit Sub
                    End If
                Else

                    'Formato regional Panama
                    BtnInformeDGI.Visible = True
                    ConfigurarRegionalPanama()
                End If
            Else
                'no encuentra la empresa por un error intenso si el RUT de la empresa no se cargo correctamente
                Alerta_Msgbox("Empresa no registrada. Verifique que la Prixus.dbo.Empresas.comuna exista en PriComuna.idComuna.", "Alerta")
                salir = True
                Application.Exit()
                Exit Sub
            End If
            If ParametrosVentas.Leer() Then  'PERMITE DECIMALES PORCANTIDAD
                ' When decimal quantities are allowed, ButtonItem72 stops opening its submenu.
                If ParametrosVentas.PermitirDecimales Then
                    ButtonItem72.ShowSubItems = False
                End If
            End If
            LabelItem5.Text = "Versión " & My.Application.Info.Version.ToString   '16-06-2014
            Fecha_Server() 'coloca fecha login y servidor 2014 california
            Label2.Text = " "
            LblServidor.Text = "Servidor -> " & mi_Servidor

            ' fechafija = 1 appends the fixed date from ParametrosVen to the user label. This is
            ' why ParametrosVen is read earlier than the version check.
            If ParametrosVen.fechafija = 1 Then
                LabelItem7.Text = " Usuario -> " & login_id & "   " & ParametrosVen.fecha
            Else
                LabelItem7.Text = " Usuario -> " & login_id & "   "
            End If

            ' Loads the contract and company ids, then the token for this login. The same pair of
            ' calls runs again near the end of Load.
            CargarIdContrato_IdEmpresa()
            obtenerToken(idContrato, login_id) 'CARGA EL TOKEN EN GLOBAL

            cargaLoad = True
            ' The user-sensor worker is skipped when user control is bypassed (the development
            ' branch sets that) and in offline mode.
            If Not omiteControlUsuario AndAlso Not DteOffiline Then
                BackgroundWorkerSensorUsuario.RunWorkerAsync()
            End If
            BackgroundWorker2.RunWorkerAsync()
            If habiaParametrosVen OrElse ParametrosVen.Leer Then
                version_Sistema = ParametrosVen.version

                If ParametrosVen.version <> My.Application.Info.Version.ToString Then 'valida version

                    If My.Computer.Name = "PC-DEV" Then
                        MsgBox(" Actualizar " + Me.ProductVersion + " (Aplicación) -> " + ParametrosVen.version)
                    Else
                        MessageBoxEx.OwnerStartPosition =
                            FormStartPosition.CenterParent
                        Dim respuesta As String = MessageBoxEx.Show("Debe actualizar el Sistema. ¿Desea Descargar e Instalar Ahora?",
                                                      "Actualizar " + Me.ProductVersion +
                                                      " (Aplicación) -> " + ParametrosVen.version +
                                                      " (Servidor SQL)", MessageBoxButtons.YesNo,
                                                      MessageBoxIcon.Warning)
                        ' salir is set before the question, so either answer is treated as a
                        ' deliberate shutdown.
                        salir = True
                        ' respuesta is a String holding the numeric DialogResult.
                        If respuesta = DialogResult.Yes Then
                            Log(dirdellog, String.Format("INFO – ‘{0}’",
                                                         "Actualización " + Me.ProductVersion + " > " +
                                                         ParametrosVen.version), Nothing, False, MessageBoxIcon.Information,
                                "",
                                False)
                            FrmActualizacion.sistema = 4 'Ventas
                            FrmActualizacion.ShowDialog()
                            salir = True
                            Application.Exit()
                            Exit Sub
                        End If
                        salir = True
                        Application.Exit()
                        Exit Sub
                    End If
                End If
                ' AutoServicio = 1 shows the self-service mode button. Any other value hides it.
                If ParametrosVen.AutoServicio = 1 Then
                    BtnModoAutoServicio.Visible = True
                    RibbonBar10.Refresh()
                Else
                    BtnModoAutoServicio.Visible = False
                    RibbonBar10.Refresh()
                End If

            Else
                ' When ParametrosVen cannot be read, mensaje_ex is shown as the reason before
                ' exiting.
                Alerta_Msgbox(mensaje_ex, "Problemas al leer Parametros ")
                salir = True
                Application.Exit()
                Exit Sub
            End If
            Log(dirdellog, String.Format("INFO – ‘{0}’", "Parametros  OK "), Nothing, False, MessageBoxIcon.Information, "",
                False)

            Dim creadoNuevo As Boolean

            ' The per-company mutex is skipped under a debugger. The "Local\" prefix scopes the
            ' name to the current session. creadoNuevo False means another process in that session
            ' already created the mutex for this RUT, so the company is refused. Any exception
            ' while creating the mutex is swallowed and startup continues.
            If Debugger.IsAttached Then
            Else
                If rutempresa.ToString.Trim <> "" Then
                    Try
                        creadoNuevo = False
                        mtxEmpresa = New Mutex(True,
                                                          "Local\PrixusVentas_" & rutempresa.ToString.Trim,
                                                          creadoNuevo)
                        'Verifica si el objeto Mutex se creó de manera nueva o ya existía.
                        If Not creadoNuevo Then
                            MessageBox.Show("Empresa ya se encuentra Abierta")
                            salir = True
                            Application.Exit()
                            Exit Sub
                        End If

                    Catch
                    End Try
                End If
            End If


            ' #2 'Asignaciones algunos parametros
            porcentaje_iva = ParametrosVen.moniva
            ' The report engine loads Spanish localization from es.xml next to the executable. A
            ' missing file only writes an alert to the log.
            Dim rutaSTI = My.Application.Info.DirectoryPath
            rutaSTI = System.IO.Path.Combine(rutaSTI, "es.xml")
            If System.IO.File.Exists(rutaSTI) Then
                StiConfig.LoadLocalization(rutaSTI)
                Log(dirdellog, String.Format("INFO – ‘{0}’", "Lenguaje STI OK "), Nothing, False, MessageBoxIcon.Warning,
               "",
                False)

            Else
                Log(dirdellog, String.Format("ALERTA – ‘{0}’", "No Existe Archivo STI "), Nothing, False,
                    MessageBoxIcon.Warning, "",
                    False)

            End If
            cargar_layout()  'Carga Layout 
            Insertar_Log(True)
            ' The sensor worker starts only when carga_sensor is positive.
            If carga_sensor > 0 Then
                Me.BackgroundWorkerSensor.RunWorkerAsync()
            End If


            Bar1.Refresh()

            Me.Text = "PRIXUS ONE VENTAS Y DISTRIBUCIÓN - " + unRegistro.empresa.ToUpper + "   " + "[ " + unRegistro.rutemp + "-" & unRegistro.digemp & " ]"
            Confirma_Menu()
            If My.Computer.Name = "PC-DEV" Then
                MsgBox("Conexión Establecida " & mi_Servidor)
            Else
                Mensaje_Balloom(Me, Me.ProductName & "- " & Me.ProductVersion, "Conexión Establecida " & mi_Servidor, 1,
                                1)
            End If
            CargarDocumentos()
            ' The report viewer keeps viewing and printing, but its page add and delete, open,
            ' editor and design buttons are hidden.
            StiOptions.Viewer.Windows.ShowPageNewButton = False
            StiOptions.Viewer.Windows.ShowPageDeleteButton = False
            StiOptions.Viewer.Windows.ShowOpenButton = False
            StiOptions.Viewer.Windows.ShowEditorTool = False
            StiOptions.Viewer.Windows.ShowPageDesignButton = False

            ' All five document grids share one context menu.
            DgvListaCotizaciones.ContextMenuStrip = ContextMenuGrillas
            DgvListaDoc.ContextMenuStrip = ContextMenuGrillas
            DgvListaGuias.ContextMenuStrip = ContextMenuGrillas
            DgvListaPedidos.ContextMenuStrip = ContextMenuGrillas
            DgvListaBoletas.ContextMenuStrip = ContextMenuGrillas
            Log(dirdellog,
                String.Format("INFO – ‘{0}’",
                              "Conexión establecida " & My.Computer.Name & " > " & mi_Servidor & " - " &
                              server_version), Nothing, False, MessageBoxIcon.Warning, "", False)

        Catch ex As Exception
            ' Any exception in the startup block logs its message and stack trace and then exits.
            ' Code after this Try runs only when no Exit Sub path was taken.
            Log(dirdellog,
                            String.Format("ERROR INICIO – ‘{0}’", "Problemas al Iniciar Aplicacion  " & ex.Message), ex.StackTrace,
                            True, MessageBoxIcon.Warning, "", False)
            salir = True
            Application.Exit()
            Exit Sub
        Finally
        End Try

        BackgroundWorker1.RunWorkerAsync()

        ' FrmRescateVales is reached through its default instance. Cancellation support is enabled
        ' on worker 1 before any of its workers start.
        FrmRescateVales.Activate()
        FrmRescateVales.BackgroundWorker1.WorkerSupportsCancellation = True

        If capturavales = True Then
            Dim claseini As New CIniClass
            With claseini
                .Archivo = MdlVariables.dirini
                ' TWS = "1" in the PUNTO VENTA section starts worker 3 and clears bgw3Detenido.
                ' Any other value starts workers 1 and 2 instead.
                If .LeeIni("PUNTO VENTA", "TWS", "0") = "1" Then
                    FrmRescateVales.BackgroundWorker3.RunWorkerAsync()
                    bgw3Detenido = False
                Else
                    FrmRescateVales.BackgroundWorker1.RunWorkerAsync()
                    FrmRescateVales.BackgroundWorker2.RunWorkerAsync()
                End If

            End With
        End If
        Try

            ' idpc is domain name plus host name plus the MAC of the first listed interface. For
            ' example, "corp" + "caja1" + "001A2B3C4D5E" gives "corpcaja1001A2B3C4D5E". With no
            ' interfaces, nics(0) throws, the exception is swallowed, and idpc keeps only the
            ' names.
            Dim myIPGlobalProperties = IPGlobalProperties.GetIPGlobalProperties()
            idpc = myIPGlobalProperties.DomainName & myIPGlobalProperties.HostName

            Dim nics() As NetworkInterface
            nics = NetworkInterface.GetAllNetworkInterfaces()

            nics(0).GetPhysicalAddress().ToString()

            idpc += nics(0).GetPhysicalAddress().ToString

        Catch ex As Exception
        End Try

        hostname = Dns.GetHostName

        ' Adds a 27-pixel check column named "Sel" to DgvListaDoc after the startup block.
        chek.Width = 27
        chek.HeaderText = ""
        chek.Name = "Sel"
        DgvListaDoc.Columns.Add(chek)

        FrmRescateVales.Eliminar_Bloqueos()
        FrmIngresoBoleta.Eliminar_Bloqueos()

        BackgroundWorker3.RunWorkerAsync()
        BackgroundWorker4.RunWorkerAsync()
        ' The WooCommerce poll loops without pause while the shop is off, so it runs only when it is on.
        If ParametrosVentas.woocomhabilitar Then BackgroundWorker5_WooCommerce.RunWorkerAsync()

        ' The parameters form is never shown. It is created only so its Load handler and
        ' BorrarBuffer can be run directly, and it is then disposed.
        Dim parametrospuntoventa As New FrmParametrosPuntoVenta
        parametrospuntoventa.FrmParametros_Load(parametrospuntoventa, New EventArgs())
        parametrospuntoventa.BorrarBuffer()
        parametrospuntoventa.Dispose()

        My.DTE.Estructuras.Empresa.mdlEmpresa.Actualizar(rutempresa)

        ' The certificate check runs when DTE is enabled and NotiVenci is non-zero. The
        ' certificate is read from venParametros and opened with the stored password, and a
        ' failure leaves cert Nothing, which also produces the no-certificate message. With
        ' NotiVenci 30: VigentePor 12 warns of 12 days left, 0 or less reports it expired, and 45
        ' says nothing.
        If Me.ParametrosVen.DteHab And Me.ParametrosVen.NotiVenci <> 0 Then
            Dim cert As SIMPLE_API.CertificadoX509.X509 = Nothing
            Try
                Dim baseDatos As New BD(StrCon)
                Dim s_cert = baseDatos.obtenerValor("SELECT dteCertificado FROM venParametros")
                cert = New SIMPLE_API.CertificadoX509.X509(SIMPLE_API.CertificadoX509.X509Handler.ObtenerX509(s_cert, "<CERT_PASSWORD>"))
            Catch ex As Exception
                MsgBox("Error al cargar certificado digital.")
            End Try


            If Not IsNothing(cert) AndAlso cert.VigentePor <= Me.ParametrosVen.NotiVenci Then
                'Si ya esta cercana al vencimiento y el proximo vencer
                If cert.VigentePor > 0 Then
                    MsgBox($"Estimado usuario, su certificado esta próximo a vencer. Especificamente en ({cert.VigentePor}) dias.")
                Else
                    MsgBox("Estimado usuario, su certificado digital esta vencido.")
                End If
            End If
            If IsNothing(cert) Then
                MsgBox("Estimado usuario, usted no tiene cargado un certificado digital.")
            End If
        End If

        RevisarPromocionesPorVencer()
        'Inicializar DteOffline
        Try
            Dim cini As New CIniClass
            With cini
                .Archivo = MdlVariables.dirini
                ' CBool accepts "0", "1", "True" or "False". Any other text throws, and the Catch
                ' shows that message. Every problem in this block is raised as an exception and
                ' shown with MsgBox, so none of them stops the app.
                If CBool(.LeeIni("DTE_PRIXUS", "OFFLINE", "0")) Then
                    'Instalacion ElraRa
                    Dim v As String = ""
                    If ElraRaInstalled(v) = False Then
                        Throw New Exception("Estimado usuario. El servicio ElraRa no esta instalado correctamente. La emisión de documentos electrónicos no se efecturá efectivamente.")
                    Else
                        Dim k = ""
                        SendCommandElraRa("ESTADO", k)

                        ' An empty status reply means the local service executable is not running,
                        ' so it is started from the 32-bit Program Files folder. WaitForInputIdle
                        ' then waits until its message loop is ready. "Detenido" means it is
                        ' running but stopped.
                        If k = "" Then

                            Process.Start(
                                        IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ProgramFilesX86),
                                        "Alremex\ElraRa\ElraRa.exe")).WaitForInputIdle()
                        ElseIf k.Equals("Detenido") Then
                            Throw New Exception("Estimado usuario. El servicio ElraRa esta instalado y ejecutandose correctamente. Pero, esta detenido. Para iniciarlo hagalo con click derecho en el icono de Prixus en la barra de tareas de Windows.")
                        End If

                        'Verificar si existe un documento en proceso die envio por más de 24 hrs
                        k = ""
                        ' A "true" reply means a document has been waiting more than 24 hours to
                        ' be sent, and only a warning is shown.
                        SendCommandElraRa("ESTADO_DTE_EN_PROCESO", k)
                        If k.Equals("true") Then
                            Throw New Exception("Estimado usuario. Un DTE tiene más de 24 horas sin poder enviarse al SII por falta de conexión a internet.")
                        End If
                    End If


                End If


            End With

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


        Dim sp_ventas_fecha As Boolean = False


        'Solicitamos token del Contrato y obtener idContrato, idEmpresa


        Dim parametro As Boolean

        ' The return value of CargarIdContrato_IdEmpresa is kept in parametro this time, and the
        ' token is loaded again for the same login.
        parametro = CargarIdContrato_IdEmpresa()   'cargar IdContrato e Idempresa de los servicios DTE API
        obtenerToken(idContrato, login_id) 'CARGA EL TOKEN EN GLOBAL

        Dim clsdte As New clsParametrosDTE


        myBD = New BD(StrCon)
        UseWaitCursor = True

        ' The business unit, client RUT, admin flag, logged user and salesperson are fetched only
        ' when a login id is set. The wait cursor is shown while these queries run.
        If login_id <> "" Then
            unidadNegocio = unidad()
            rutcliente = Rut_cliente()
            administrador = admin()
            usuariolog = usuariologeado()
            vendedorUsuario = vendedor_Usuario()

        End If
        cmsSeleccionar = New ContextMenuStrip()
        SeleccionarTodosToolStripMenuItem = New ToolStripMenuItem("Seleccionar todos")
        DesmarcarTodosToolStripMenuItem = New ToolStripMenuItem("Desmarcar todos")
        CopiarToolStripMenuItem = New ToolStripMenuItem("Copiar")

        ' The select-all, deselect-all and copy items are held in fields, and the menu that holds
        ' them is attached to dgvDocumRecib.
        cmsSeleccionar.Items.AddRange(New ToolStripItem() {SeleccionarTodosToolStripMenuItem, DesmarcarTodosToolStripMenuItem, CopiarToolStripMenuItem})
        dgvDocumRecib.ContextMenuStrip = cmsSeleccionar
        UseWaitCursor = False

    End Sub

End Class
