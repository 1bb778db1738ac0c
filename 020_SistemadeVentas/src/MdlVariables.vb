' Holds the application's shared state as module-wide fields, plus the helpers the forms call:
' connection strings, the current company and user, document codes and the flags one screen sets
' and another reads. Server names and folders come from environment variables, with built-in
' defaults. Log and ErrorLog write a daily text file under dirdellog, and most helpers here turn
' failures into a log line or a message box instead of rethrowing. Insertar_Log registers the
' process in a shared Log table, and ConexionOK joins that table against sys.sysprocesses to pick
' up a shutdown order or a message, so Miproceso, login_id, rutempresa and StrCon must be set
' before either runs. The other helpers filter key presses, check plates and e-mail addresses,
' compute RUT check digits, show reports, talk over a local named pipe and make random codes.
Imports DevComponents.DotNetBar

Module MdlVariables
    ''' <summary>
    ''' Production invoice database. The server comes from VENTAS_SERVIDOR_FACTURAS, falling back to
    ''' the built-in host,port pair only when the variable is not defined. Only Initial Catalog
    ''' differs from cnxGlobalCertificacion.
    ''' </summary>
    Public cnxGlobalProducion As String = "Data Source = " & If(Environment.GetEnvironmentVariable("VENTAS_SERVIDOR_FACTURAS"), "db1.example,5001") & " ;Initial Catalog= facturas;Persist Security Info=True;User ID= <user>; Password= <password>;Connect Timeout=40"

    Public cnxGlobalCertificacion As String = "Data Source = " & If(Environment.GetEnvironmentVariable("VENTAS_SERVIDOR_FACTURAS"), "db1.example,5001") & " ;Initial Catalog= facturasCert;Persist Security Info=True;User ID= <user>; Password= <password>;Connect Timeout=40"

    ''' <summary>
    ''' These three strings share the server named by VENTAS_SERVIDOR_MAESTROS, with the same
    ''' fallback rule, and differ only in the catalog they open.
    ''' </summary>
    Public stringConnectionAdmin As String = "Data Source = " & If(Environment.GetEnvironmentVariable("VENTAS_SERVIDOR_MAESTROS"), "db2.example,57209") & ";Initial Catalog=AutoServicio;Persist Security Info=True;User ID= <user>; Password= <password>;Connect Timeout=40"

    Public stringConnectionAdminMaster As String = "Data Source = " & If(Environment.GetEnvironmentVariable("VENTAS_SERVIDOR_MAESTROS"), "db2.example,57209") & ";Initial Catalog=Maestros;Persist Security Info=True;User ID= <user>; Password= <password>;Connect Timeout=40"

    Public stringConnectionKlap As String = "Data Source = " & If(Environment.GetEnvironmentVariable("VENTAS_SERVIDOR_MAESTROS"), "db2.example,57209") & ";Initial Catalog=Klap_Api;Persist Security Info=True;User ID= <user>; Password= <password>;Connect Timeout=40"

    ''' <summary>
    ''' Evaluated on every read, so changing FrmMenuPrincipal.ParametrosVen.DtePro sends later
    ''' invoice queries to the other database without a restart. True selects production; any other
    ''' value selects certification.
    ''' </summary>
    Public ReadOnly Property ConexionFacturaGlobal() As String
        Get
            If FrmMenuPrincipal.ParametrosVen.DtePro = True Then
                Return cnxGlobalProducion
            Else
                Return cnxGlobalCertificacion
            End If

        End Get
    End Property
    Public MenuPrincipalInstancia As System.Windows.Forms.Form



    ''' <summary>
    ''' Shared mutable fields visible to every form. Whatever one caller stores stays there until
    ''' another caller overwrites it.
    ''' </summary>
    Public codigobus, codigobar, artnomart As String
    Public codigofam, codigosub, codigoart, codigoart2, codigobod As String
    Public codigoZona, codigocen, codigomon, codigoban As String
    Public codigoana, codigosuc, codigocon As String
    Public numerodoc, numerodoc1, numerodoc2, codigocte As String
    Public rutCliente As String
    Public codigodoc2, codigouni, codigopag, codigodoc1 As String
    Public codigodoc As String
    Public codigodocRef As String
    Public codDocu As Integer
    Public codigoloc As String
    Public codigolis As String
    Public descripcion As String
    Public codigocob As String
    Public grupodoc As String
    Public codigo As String
    Public codigoven As String ' codigo vendedor
    Public nomven As String ' nombre vendedor
    Public conerror As Boolean
    Public pantallactual As String

    Public login_id As String

    ''' <summary>
    ''' Connection used by Insertar_Log, Fecha_Server, the user lookups, Insertar_Bloqueo and
    ''' RevisaEstadoFactura. It must be assigned before any of them runs.
    ''' </summary>
    Public StrCon As String

    Public perfil As String
    Public cant_old As Double
    ''' <summary>
    ''' Last server time read by Fecha_Server. It keeps its default Date value until one of those
    ''' calls succeeds.
    ''' </summary>
    Public FechaSrv As Date

    ''' <summary>
    ''' Server, login and password that ConexionOK and Conn2 combine with the master catalog, and
    ''' that Imprimir_Listado combines with bdempresa.
    ''' </summary>
    Public mi_Servidor, usuario, pass, puerto As String
    Public carga_inicial As String
    Public uni_export, uni_import As String
    Public carga_sensor As Integer
    Public time_sensor As Integer
    ''' <summary>
    ''' Overwritten with the SQL Server version string on each successful ConexionOK.
    ''' </summary>
    Public server_version As String = ""
    Public glosa_detalle As String
    Public glosa_detalle_con As String
    Public codglosa As String
    Public mensaje_ex As String = ""
    ''' <summary>
    ''' An upper bound of -1 gives a first dimension of length zero, so arraypagos and arraycartola
    ''' start empty with 6 columns and arrayexcedentes with 3. arraydepositos instead starts with 2
    ''' rows and 5 columns.
    ''' </summary>
    Public arraypagos(-1, 5) As String
    Public arraycartola(-1, 5) As String
    Public arrayexcedentes(-1, 2) As String
    Public arraydepositos(1, 4) As String
    Public mensajes_exp As String()
    Public sErrorTime As String
    Public sLogFormat As String
    Public logfile As String
    ''' <summary>
    ''' Both paths sit under the executable's folder. dirdellog is the folder every Log call in this
    ''' module passes, and ErrorLog creates it on the first write.
    ''' </summary>
    Public dirini As String = My.Application.Info.DirectoryPath & "\config.ini"
    Public dirdellog As String = System.IO.Path.Combine(My.Application.Info.DirectoryPath, "Log")
    Public version_Sistema As String = ""
    Public porcentaje_iva As Integer
    Public number_ex As Integer
    Public monto As Decimal
    Public serie As String
    Public fpago As Integer
    Public fechav As Date
    Public banco As Integer
    Public montosugerido As Decimal
    Public fechamov As Date
    Public fechadoc As Date
    Public fechaven As Date
    Public fecharec As Date
    Public rut As Integer
    Public dvrut As String
    Public exan As Integer
    ''' <summary>
    ''' Holds only the balloon most recently created by Mensaje_Balloom; each call with a known tipo
    ''' replaces it.
    ''' </summary>
    Private m_AlertOnLoad As DevComponents.DotNetBar.Balloon
    Public tit_ballon, msj_ballon1, msj_ballon2 As String

    Public Ruta_default As String
    Public ultnumdoc As String


    ' Tabla para Detalles Globales
    ''' <summary>
    ''' Tabla Detalle Genérica para Grilla de Detalles
    ''' </summary>
    ''' <remarks>Se utiliza para rescatar los datos de la grilla de detalles y 
    ''' completar la tabla temporal </remarks>
    Public tabladetalle_G As DataTable
    Public datatsetdetalle_G As DataSet


    ''' <summary>
    ''' Declared without As, so with Option Strict off (which the late-bound installer calls below
    ''' also need) its type is Object holding True.
    ''' </summary>
    Public trae_datos = True
    Public nuevo_registro As Boolean = False
    Public nuevo_registro_ok As Boolean = False
    Public edicion_rapida As Boolean = False
    Public edicion_rapida_ok As Boolean = False
    '----------------------------
    '-----------Clientes---------
    '----------------------------
    Public txtdircte_G As String = String.Empty
    Public txtfoncte_G As String = String.Empty
    Public txtfaxcte_G As String = String.Empty
    Public txtCiudad_G As String = String.Empty
    Public txtRegion_G As String = String.Empty
    Public txtrutCliente_G As String = String.Empty
    Public cmbregcte_G As Integer = 0
    Public cmbciucte_G As Integer = 0
    Public cmbcomcte_G As Integer = 0

    '-----------------------------------------------
    '------------Detalle Global Usuario------------
    '-----------------------------------------------

    Public codigodoc_con As String
    Public codigoadi As String

    Public exep_bd As String
    Public exep_server As String
    Public msjballoon1 As String
    Public msjballoon2 As String

    Public default_printer As String
    Public imp_doc_elec As String
    Public imp_bol_elec As String
    Public imp_Estacionamiento As String
    Public imp_comandas As String
    Public informar_errores As Boolean = True

    Public dic_documento As New Dictionary(Of String, String)

    Public titulo_progress As String = "Espere un Momento ..."
    Public titulo_reporte As String = "Impresión de Documentos"

    Public abrirdoc As Boolean = False

    Public dgvdetalle_g As New DataGridView
    Public msg_error_bd As Boolean = True


    Public hosts As Integer
    Public cont_consultas As Integer
    Public impresion_ok As Boolean = False
    Public abrir_ruta As String
    Public piking As String = ""
    Public folio As String = ""
    Public folioPedido As String = ""
    Public folio2 As String = ""
    Public codigogru As String

    Public adicional_detalle As Dictionary(Of String, String) = New Dictionary(Of String, String)

    Public datos_lookup As Boolean = True
    Public proxy As Boolean = False

    Public lsttxtpattra As New List(Of String)
    Public lsttxtruttra As New List(Of String)

    Public nombre_bodega As String = ""

    Public documento_exento As String


    Public afecto As String


    Public bdempresa As String

    Public abrir_comprobante As Boolean = False


    Public rutempresa As String
    Public ruta_addon1 As String
    Public ruta_addon2 As String
    Public ruta_addon3 As String
    Public ruta_addon4 As String
    Public ruta_addon5 As String

    Public desc_addon1 As String
    Public desc_addon2 As String
    Public desc_addon3 As String
    Public desc_addon4 As String
    Public desc_addon5 As String

    Public tablatemp As String

    Public passencryp As String

    Public toparticulos As Integer = 200
    ''' <summary>
    ''' An upper bound of 3 gives four image slots, indexes 0 to 3.
    ''' </summary>
    Public imagenestpv(3) As Drawing.Image

    Public termico As Integer = 0
    Public capturavales As Boolean = False
    Public nomfam As String
    Public nomsub As String
    Public hostname As String = ""
    ''' <summary>
    ''' Also untyped, so it is an Object holding the Integer 0.
    ''' </summary>
    Public solofacturables = 0

    Public _cierre As Long = 0
    Public sucursal As Integer = 0

    Public myProxy As Net.WebProxy
    Public boletaImprimida As Boolean = False
    Public FechaTicketDiario As Date

    Public retornoString As String
    Public retornoInteger As Long
    Public retornoDecimal As Decimal
    Public cancelaVoucher As Boolean = False
    Public abreGuia As Boolean = False
    Public abreDoc As Boolean = False

    Public cambioDestinoNP As Boolean = False
    Public codigoDestinoNP As Integer = 0

    Public Tipo_Analisis As Integer

    Public agregaArticuloDesdeBusqueda As Boolean = False
    Public codvendedor As Integer = 0

    Public G_Acepta_Servidor As String
    Public G_Acepta_Puerto As String
    Public G_Acepta_Uso As String
    Public G_Acepta_Formato As String
    Public G_Acepta_Directorio As String
    Public G_Acepta_AbrirExterno As Long
    Public G_Acepta_GrupoFamilia As Long

    Public nomfantasia As String
    Public razonacepta As String
    Public modoexit As Integer

    '---Variables formato de dinero
    Public culture As System.Globalization.CultureInfo
    Public fechaini As Date
    Public fechafin As Date
    Public empresaPais As String
    Public empresaNumLegal As String
    Public empresaDv As String


    Public vendendorIngresoPVT As Integer
    Public cajeroIngresoPVT As Integer
    Public cajaIngresoPVT As Integer
    Public pedidoFacturaAnticipada As Integer
    Public numdocAnticipado As Integer
    Public tipdocAnticipado As Integer
    Public sucursal_usuario As String

    Public tipoPromocionBuscar As Integer
    Public idPromocionBuscar As String
    Public numPedido As Integer = 0
    Public cantidadPedido As Decimal = 0
    Public idlineaPedido As String = ""
    Public desdeDTE As Boolean = False
    Public page As Integer = 1
    Public tipo_compro As Integer
    Public cartola As Boolean = False
    Public urlBaseWeb As String = "https://docs.example/pdf"
    Public contabilizado As Boolean = False
    Public num_compro As Integer = 0

    Public idContrato As Integer
    Public idEmpresa As Integer
    Public token As String
    ''' <summary>
    ''' Base address from VENTAS_API_SYNC, or the built-in default when the variable is not defined.
    ''' </summary>
    Public urlApiSync As String = If(Environment.GetEnvironmentVariable("VENTAS_API_SYNC"), "https://api.example")
    ''' <summary>The management web service of the buyer's acceptances and claims (ClsAcuseReclamoSii).</summary>
    Public urlApiGestion As String = If(Environment.GetEnvironmentVariable("VENTAS_API_GESTION"), "https://api.gestion.example")
    ''' <summary>The folder of the DTE bulk downloads (FrmMenuPrincipal.AcuseDte).</summary>
    Public carpetaDte As String = If(Environment.GetEnvironmentVariable("VENTAS_CARPETA_DTE"), "C:\PrixusDTE")
    ''' <summary>The folder of the quotes' bulk PDF download (FrmMenuPrincipal.DescargaMasiva).</summary>
    Public carpetaCotizaciones As String = If(Environment.GetEnvironmentVariable("VENTAS_CARPETA_COTIZACIONES"), "C:\PrixusCotizaciones")
    Public DesdeApiFac As Boolean = False

    Public cantidadExedeMax As Boolean
    Public cantidadExedida As String

    Public permiteContadoResp As Boolean

    Public seleccionContado As Boolean

    Public instanciaOffline As String
    Public passOffiline As String
    Public userOffiline As String
    Public RutEmpresaOffiline As String
    Public DteOffiline As Boolean
    ''' <summary>ElraRa's work folder (DTE_OFFLINE_CARPETA, as 023 reads it): offline DTEs go to its 0_Pendientes.</summary>
    Public carpetaOffline As String = If(Environment.GetEnvironmentVariable("DTE_OFFLINE_CARPETA"), "C:\PeldarexDTE\Offline")
    ''' <summary>
    ''' Written into the rows Insertar_Log creates and used as a filter by the ConexionOK queries,
    ''' so both sides see the same value.
    ''' </summary>
    Private sistema As String = "Ventas"

    ''' <summary>
    ''' Set to True by ConexionOK when this process's Log row carries estado 1. Once it is True,
    ''' ConexionOK stops polling for commands and only tests the connection.
    ''' </summary>
    Public terminarapp As Boolean = False

    Private count_errores As Integer
    ''' <summary>
    ''' Its Id is the hostprocess that Insertar_Log writes and ConexionOK matches, so it must be
    ''' assigned before either runs. When it is Nothing, Insertar_Log fails silently, and
    ''' ConexionOK, while terminarapp is False, returns False through its general catch.
    ''' </summary>
    Public Miproceso As System.Diagnostics.Process
    Public msgusr As String
    Public fechaGenerarDeuda As Date
    Public horaGenerarDeuda As Date

    ''' <summary>
    ''' Win32 ShowWindow from user32, declared here with the show command passed as IntPtr.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("user32.dll", EntryPoint:="ShowWindow")>
    Private Function ShowWindow(ByVal hWnd As IntPtr, ByVal nCmdShow As IntPtr) As Boolean
    End Function

    ''' <summary>
    ''' Matches the AppDomain.UnhandledException handler signature. It logs whether the runtime is
    ''' terminating plus the message, with the stack trace as the detail line, then shows an error
    ''' box titled Exception NC.
    ''' </summary>
    Public Sub MyHandler(ByVal sender As Object, ByVal args As UnhandledExceptionEventArgs)
        Dim e As Exception = CType(args.ExceptionObject, Exception)
        Log(dirdellog, CStr(args.IsTerminating) & "-" & e.Message, e.StackTrace, True, MessageBoxIcon.Error, "Exception NC", False)
    End Sub

    ''' <summary>
    ''' Central logging entry. It appends to the daily file in sPathName, can show a message box and
    ''' can trigger the error report. MyHandler, trace, ConexionOK and validar_coneccion all pass
    ''' dirdellog here.
    ''' </summary>
    Public Sub Log(ByVal sPathName As String,
                   ByVal sMsg As String,
                   Optional ByVal sMsg2 As String = Nothing,
                   Optional ByVal MostrarMsgBox As Boolean = False,
                   Optional ByVal TipoDeMsgBox As MessageBoxIcon = MessageBoxIcon.Information,
                   Optional ByVal titulo As String = "Cuadro de Mensaje",
                   Optional ByVal info_error As Boolean = False)


        ' The file is written first, so the entry is recorded before the modal message box blocks
        ' the caller.
        ErrorLog(sPathName, sMsg, sMsg2)
        If MostrarMsgBox Then
            ' DoEvents lets pending paints and input run before the modal box takes over.
            Application.DoEvents()
            MessageBoxEx.Show(sMsg, titulo, MessageBoxButtons.OK, TipoDeMsgBox)
        End If


        ' The error report runs only when both the global informar_errores and this call's
        ' info_error are True.
        If informar_errores = True And info_error = True Then
            Application.DoEvents()
            Enviar_inf_error()
        End If

    End Sub

    Private Sub Enviar_inf_error()
    End Sub

    ''' <summary>
    ''' Turns total physical memory into a short readable text for the log header.
    ''' </summary>
    Public Function GetMemoriaRam() As String
        ' TotalPhysicalMemory is a ULong. It passes through String into Decimal, and both
        ' conversions are implicit because Option Strict is off.
        Dim retstr As String = My.Computer.Info.TotalPhysicalMemory
        Dim resultado As Decimal = retstr
        ' The thresholds are decimal (1000, 1000000, 1000000000) while the divisors are powers of
        ' 1024. For example, 8589934592 bytes passes the last threshold, becomes
        ' 8589934592/1024/1024/1024 = 8, and is formatted as 8.00 GB with the current culture's
        ' separators.
        If resultado >= 0 And resultado <= 999.999D Then
            retstr = Format(Convert.ToInt32((resultado)), "###,###,###,###,##0 bytes")
        ElseIf resultado >= 1000 And resultado <= 999999.999D Then
            ' Convert.ToInt32 rounds to the nearest integer: 500000 bytes gives 488.28, shown as
            ' 488 KB.
            retstr = Format(Convert.ToInt32(resultado / 1024), "###,###,###,##0 KB")
        ElseIf resultado >= 1000000 And resultado <= 999999999.999D Then
            retstr = Format(Convert.ToInt32(resultado / 1024 / 1024), "###,###,##0 MB")
        ElseIf resultado >= 1000000000 Then
            retstr = Format(Convert.ToInt32(resultado / 1024 / 1024 / 1024), "#,###.00 GB")
        End If
        Return retstr
    End Function

    ''' <summary>
    ''' Appends one timestamped line, plus an optional detail line, to the day's log file. The empty
    ''' Catch means logging never raises to the caller.
    ''' </summary>
    Public Sub ErrorLog(ByVal sPathName As String,
                        ByVal sErrMsg1 As String,
                        Optional ByVal sErrMsg2 As String = Nothing)
        Try

            ' The folder is created on demand, so the first log on a fresh install still has
            ' somewhere to go.
            If Not System.IO.Directory.Exists(sPathName) Then
                System.IO.Directory.CreateDirectory(sPathName)
            End If

            ' sErrorTime and sLogFormat are shared fields rewritten on every call. sLogFormat
            ' prefixes each line with the date, the time and an arrow.
            sErrorTime = Date.Now().ToShortDateString().Replace("/", "")
            sLogFormat = Date.Now().ToShortDateString().Replace("-", "/") + " " + Date.Now().ToLongTimeString() + " ==> "

            ' One file per day: the local short date, with slashes turned into dashes, is part of
            ' the name. The file therefore rolls over at midnight, and the name follows the
            ' machine's date format.
            Dim nombre_archivo As String = "Ventas_Log_" + DateTime.Now().ToShortDateString().Replace("/", "-") + ".log"
            Dim rutaArchivo As String

            rutaArchivo = System.IO.Path.Combine(sPathName, nombre_archivo)


            ' Only when the day's file does not exist yet, the caller's sErrMsg2 is replaced by a
            ' header. The header lists product and version, server, operating system, RAM, machine
            ' name, Windows user, runtime version, install folder and two module switches.
            If (Not System.IO.File.Exists(rutaArchivo)) Then
                sErrMsg2 = ControlChars.CrLf + "                        SISTEMA: " + Application.ProductName + " Version: " + Application.ProductVersion


                sErrMsg2 += ControlChars.CrLf + "                        SERVIDOR :" + mi_Servidor

                ' IntPtr.Size is 8 in a 64-bit process, which selects the 64 Bits label.
                sErrMsg2 += (ControlChars.CrLf + "                        SISTEMA OPERATIVO:" + My.Computer.Info.OSFullName & IIf(IntPtr.Size = 8, " 64 Bits", " 32 Bits"))


                sErrMsg2 += ControlChars.CrLf + "                        RAM: " + GetMemoriaRam()
                sErrMsg2 += ControlChars.CrLf + "                        PC Name: " + My.Computer.Name
                sErrMsg2 += ControlChars.CrLf + "                        USUARIO WINDOWS: " + My.User.Name
                sErrMsg2 += ControlChars.CrLf + "                        FRAMEWORK VERSION: " + System.Runtime.InteropServices.RuntimeEnvironment.GetSystemVersion()
                sErrMsg2 += ControlChars.CrLf + "                        DIRECTORIO INSTALACIÓN: " + My.Application.Info.DirectoryPath
                ''Manejo de Modulos
                sErrMsg2 += ControlChars.CrLf + "                        CARGA INICIAL: " & IIf(carga_inicial = "1", "Activada", "Desactivada")
                ' carga_sensor is compared with CDbl("1"), so only the value 1 prints Activado.
                sErrMsg2 += ControlChars.CrLf + "                        SENSOR BD : " & IIf(carga_sensor = CDbl("1"), "Activado", "Desactivado")
            End If


            ' The second argument True opens the file in append mode, so earlier lines of the day
            ' are kept.
            Dim swr As New System.IO.StreamWriter(rutaArchivo, True)
            swr.WriteLine(sLogFormat + sErrMsg1)
            If (Not sErrMsg2 = Nothing) Then
                swr.WriteLine("                        " & sErrMsg2)
            End If
            swr.Flush()
            swr.Close()
            swr.Dispose()
            ' logfile names the file of the last successful write; a failed write leaves it
            ' unchanged.
            logfile = rutaArchivo
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Writes a TRACE line with the state text and the caller-supplied line number. Because
    ''' MostrarMsgBox is False, the icon and title arguments have no visible effect.
    ''' </summary>
    Public Sub trace(linea As Integer, estado As String, Optional adicional As String = "")
        Log(dirdellog, String.Format("TRACE - '{0}'", estado + "En linea :" + CStr(linea)), adicional, False, MessageBoxIcon.Exclamation, "cell enter")
    End Sub

    Public Sub notificacion(titulo As String, mensaje As String, control_ As Control)

    End Sub


    ''' <summary>
    ''' Registers this process in peldarex.dbo.[Log] so ConexionOK can match it against
    ''' sys.sysprocesses. With inicio True, earlier rows for the same login, system, host and
    ''' company are deleted and a LogSistema row is inserted. In both cases the Log row is inserted
    ''' only if none exists for the same empresa, sistema, hostname, hostprocess and login_id.
    ''' Errors are swallowed.
    ''' </summary>
    Function Insertar_Log(inicio As Boolean)
        Try

            Dim hostn As String = System.Net.Dns.GetHostName()
            Dim _sqlexist As String = ""
            ' At start-up, earlier Log rows for this login, system, host and company are deleted
            ' first, so rows from earlier runs on this host do not linger next to the new process.
            If inicio Then
                _sqlexist = "  DELETE peldarex.dbo.[Log]"
                _sqlexist += " WHERE login_id=@login_id"
                _sqlexist += " AND sistema = @sistema"
                _sqlexist += " AND hostname = @hostname"
                _sqlexist += " AND empresa = @empresa"
                Using conn As New SqlClient.SqlConnection(StrCon)
                    Dim cmd As New SqlClient.SqlCommand(_sqlexist, conn)
                    cmd.Parameters.AddWithValue("@login_id", If(login_id, ""))
                    cmd.Parameters.AddWithValue("@sistema", sistema)
                    cmd.Parameters.AddWithValue("@hostname", hostn)
                    cmd.Parameters.AddWithValue("@empresa", If(rutempresa, ""))
                    conn.Open()
                    Dim existe = cmd.ExecuteScalar()

                End Using
            End If

            ' The second batch is built by concatenation. At start-up it inserts a LogSistema row
            ' and selects its identity. In every case it then adds the Log row only when an
            ' identical one is missing, so repeated calls with inicio False create no duplicates.
            If inicio Then
                _sqlexist = "INSERT INTO [PELDAREX].[dbo].[LogSistema] "
                _sqlexist += "(empresa,sistema,hostname,hostprocess, login_id) "
                _sqlexist += "VALUES "
                _sqlexist += "(@empresa,@sistema,@hostname, @hostprocess, @login_id) "
                _sqlexist += "SELECT @@Identity"
            End If

            _sqlexist += " IF NOT EXISTS (SELECT TOP(1)id_log FROM [PELDAREX].[dbo].[Log]"
            _sqlexist += " WHERE empresa=@empresa AND sistema=@sistema AND hostname=@hostname"
            _sqlexist += " AND hostprocess=@hostprocess AND login_id = @login_id)"
            _sqlexist += " BEGIN INSERT INTO [PELDAREX].[dbo].[Log] "
            _sqlexist += " (empresa,sistema,hostname,hostprocess, login_id) VALUES (@empresa,@sistema,@hostname, @hostprocess, @login_id)"
            _sqlexist += " END"

            Using conn As New SqlClient.SqlConnection(StrCon)
                Dim cmd As New SqlClient.SqlCommand(_sqlexist, conn)

                cmd.Parameters.AddWithValue("@empresa", rutempresa)
                cmd.Parameters.AddWithValue("@sistema", sistema)
                cmd.Parameters.AddWithValue("@hostname", hostn)
                ' hostprocess is Miproceso.Id, which ConexionOK later matches against
                ' sys.sysprocesses.hostprocess, the client-side process id.
                cmd.Parameters.AddWithValue("@hostprocess", Miproceso.Id)
                cmd.Parameters.AddWithValue("@login_id", login_id)
                conn.Open()
                Dim existe = cmd.ExecuteScalar()

            End Using

        Catch e As Exception
        End Try
    End Function

    ''' <summary>
    ''' Returns True when the server answers within 5 seconds. While terminarapp is False it also
    ''' reads commands left for this process in peldarex.dbo.[Log]: estado 1 sets terminarapp and
    ''' estado 2 stores msg in msgusr. Rows are matched to sys.sysprocesses by hostname and
    ''' hostprocess, so Miproceso must be the running process and its Log row must exist.
    ''' </summary>
    Public Function ConexionOK(Log_ins As Boolean) As Boolean
        Dim sqlstr_ As String
        Dim validar As New DataTable
        ' With Log_ins True, the Log row is ensured first, so the command lookup below has a row
        ' to match.
        If (Log_ins) Then
            Insertar_Log(False)
        End If
        ' A separate master connection with a 5-second timeout, built from mi_Servidor, usuario
        ' and pass rather than StrCon. This timeout bounds how long a failed check takes.
        Dim Conn2 As String = "Data Source=" & mi_Servidor & ";Initial Catalog=Master;Persist Security Info=False;User ID=" & usuario & ";Password=" & pass & ";Connect Timeout=" & 5
        Dim Access As SqlClient.SqlDataAdapter = Nothing
        Try

            Using cnx As New SqlClient.SqlConnection(Conn2)
                cnx.Open()
                server_version = cnx.ServerVersion
                ' The adapter gets a SelectCommand bound to cnx with no text yet. The text is
                ' filled in below, and the same command is later reused for the UPDATE.
                Access = New SqlClient.SqlDataAdapter(Nothing, cnx)

                If Not terminarapp Then


                    Dim hostname As String = System.Net.Dns.GetHostName()
                    ' The join keeps only Log rows whose host and process id appear in
                    ' sys.sysprocesses with a connection to a database matched by the LIKE
                    ' pattern, so a row for a process that is not connected is never read.
                    sqlstr_ = "  SELECT estado,msg"
                    sqlstr_ += " FROM         sys.sysprocesses AS a INNER JOIN"
                    sqlstr_ += " sys.sysdatabases AS b ON a.dbid = b.dbid INNER JOIN"
                    sqlstr_ += " peldarex.dbo.[Log] ON a.hostname = peldarex.dbo.[Log].hostname "
                    sqlstr_ += " AND a.hostprocess = peldarex.dbo.[Log].hostprocess"

                    sqlstr_ += " WHERE NAME LIKE '%PELDAREX_%'"
                    sqlstr_ += " AND login_id=@login_id"
                    sqlstr_ += " AND sistema =@sistema"
                    sqlstr_ += " AND estado >= 1 "
                    sqlstr_ += " AND a.hostname = @hostname"
                    sqlstr_ += " AND a.hostprocess = " & Miproceso.Id
                    Access.SelectCommand.CommandText = sqlstr_
                    Access.SelectCommand.Parameters.AddWithValue("@login_id", If(login_id, ""))
                    Access.SelectCommand.Parameters.AddWithValue("@sistema", sistema)
                    Access.SelectCommand.Parameters.AddWithValue("@hostname", hostname)
                    Access.Fill(validar)
                    If validar.Rows.Count > 0 Then

                        ' Only the first returned row is read. estado 1 sets terminarapp, estado 2
                        ' copies msg into msgusr, and any other positive estado is simply cleared
                        ' by the update below.
                        If validar.Rows(0).Item("estado") = 1 Then
                            terminarapp = True
                        End If
                        If validar.Rows(0).Item("estado") = 2 Then
                            msgusr = validar.Rows(0).Item("msg")
                        End If
                        ' The update resets estado to 0 with the same filter as the select, so
                        ' each command is delivered once. ExecuteScalar is used only to run the
                        ' statement.
                        sqlstr_ = "  UPDATE peldarex.dbo.[Log]"
                        sqlstr_ += " SET estado = 0"
                        sqlstr_ += " FROM         sys.sysprocesses AS a INNER JOIN"
                        sqlstr_ += " sys.sysdatabases AS b ON a.dbid = b.dbid INNER JOIN"
                        sqlstr_ += " peldarex.dbo.[Log] ON a.hostname = peldarex.dbo.[Log].hostname "
                        sqlstr_ += " AND a.hostprocess = peldarex.dbo.[Log].hostprocess"

                        sqlstr_ += " WHERE NAME LIKE '%PELDAREX_%'"
                        sqlstr_ += " AND login_id=@login_id"
                        sqlstr_ += " AND sistema =@sistema"
                        sqlstr_ += " AND estado >= 1 "
                        sqlstr_ += " AND a.hostname = @hostname"
                        sqlstr_ += " AND a.hostprocess = " & Miproceso.Id
                        Access.SelectCommand.CommandText = sqlstr_

                        Access.SelectCommand.ExecuteScalar()

                    End If

                End If

                cnx.Close()
            End Using
            Return True
        Catch exsql As SqlClient.SqlException

            ' count_errores goes from 0 to 1 and is reset at once, so every SqlException is
            ' logged. No message box is shown here; the caller decides what to display.
            count_errores += 1
            If (count_errores = 1) Then
                count_errores = 0
                Log(dirdellog, String.Format("ERROR - '{0}'", ("SENSOR: Sin Conexión ")), exsql.Message)
            End If
            Return False

        Catch ex As Exception
            Log(dirdellog, String.Format("ERROR - '{0}'", ("SENSOR: Sin Conexión ")), ex.Message)
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Shows a self-closing notification in the corner of the screen, choosing its class by tipo
    ''' and storing both texts, wrapped in bold tags, in msjballoon1 and msjballoon2. All errors are
    ''' swallowed.
    ''' </summary>
    Sub Mensaje_Balloom(obj As Object, mensaje1 As String, mensaje2 As String, tiempo As Integer, Optional tipo As Integer = 1)
        Try

            Dim workingArea As Rectangle
            ' tipo 1 to 4 each create a different balloon class. Other values create nothing and
            ' leave m_AlertOnLoad as it was.
            Select Case tipo
                Case 1
                    msjballoon1 = "<b>" + mensaje1 + "</b>"
                    msjballoon2 = "<b>" + mensaje2 + "</b>"
                    m_AlertOnLoad = New BalloonInfo()
                    workingArea = Screen.GetWorkingArea(obj)
                    ' Places the balloon at the bottom-right corner of the working area of the
                    ' screen holding obj. For example, with a working area ending at 1920, 1040
                    ' and a 300 by 100 balloon, Location is 1620, 940.
                    m_AlertOnLoad.Location = New Point(workingArea.Right - m_AlertOnLoad.Width, workingArea.Bottom - m_AlertOnLoad.Height)
                    m_AlertOnLoad.AutoClose = True
                    ' tiempo goes straight to AutoCloseTimeOut, and the balloon slides up from the
                    ' bottom over 300 animation units.
                    m_AlertOnLoad.AutoCloseTimeOut = tiempo
                    m_AlertOnLoad.AlertAnimation = eAlertAnimation.BottomToTop
                    m_AlertOnLoad.AlertAnimationDuration = 300
                    m_AlertOnLoad.Show(False)
                Case 2
                    msjballoon1 = "<b>" + mensaje1 + "</b>"
                    msjballoon2 = "<b>" + mensaje2 + "</b>"
                    m_AlertOnLoad = New BalloonAlert()
                    workingArea = Screen.GetWorkingArea(obj)
                    m_AlertOnLoad.Location = New Point(workingArea.Right - m_AlertOnLoad.Width, workingArea.Bottom - m_AlertOnLoad.Height)
                    m_AlertOnLoad.AutoClose = True
                    m_AlertOnLoad.AutoCloseTimeOut = tiempo
                    m_AlertOnLoad.AlertAnimation = eAlertAnimation.BottomToTop
                    m_AlertOnLoad.AlertAnimationDuration = 300
                    m_AlertOnLoad.Show(False)
                Case 3
                    msjballoon1 = "<b>" + mensaje1 + "</b>"
                    msjballoon2 = "<b>" + mensaje2 + "</b>"
                    m_AlertOnLoad = New BalloonError()
                    workingArea = Screen.GetWorkingArea(obj)
                    m_AlertOnLoad.Location = New Point(workingArea.Right - m_AlertOnLoad.Width, workingArea.Bottom - m_AlertOnLoad.Height)
                    m_AlertOnLoad.AutoClose = True
                    m_AlertOnLoad.AutoCloseTimeOut = tiempo
                    m_AlertOnLoad.AlertAnimation = eAlertAnimation.BottomToTop
                    m_AlertOnLoad.AlertAnimationDuration = 300
                    m_AlertOnLoad.Show(False)
                Case 4
                    msjballoon1 = "<b>" + mensaje1 + "</b>"
                    msjballoon2 = "<b>" + mensaje2 + "</b>"
                    m_AlertOnLoad = New BalloonCierre()
                    workingArea = Screen.GetWorkingArea(obj)
                    m_AlertOnLoad.Location = New Point(workingArea.Right - m_AlertOnLoad.Width, workingArea.Bottom - m_AlertOnLoad.Height)
                    m_AlertOnLoad.AutoClose = True
                    m_AlertOnLoad.AutoCloseTimeOut = tiempo
                    m_AlertOnLoad.AlertAnimation = eAlertAnimation.BottomToTop
                    m_AlertOnLoad.AlertAnimationDuration = 300
                    m_AlertOnLoad.Show(False)
            End Select
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Checks the server through ConexionOK(False), so no Log row is inserted. On failure it logs
    ''' and shows a warning box titled Error al Conectar. mensaje is appended to the shown text, and
    ''' mensaje2 becomes the logged detail line.
    ''' </summary>
    Public Function validar_coneccion(Optional mensaje As String = "", Optional mensaje2 As String = "") As Boolean
        Try

            If Not ConexionOK(False) Then
                Log(dirdellog, String.Format("ERROR - '{0}'", "Sin Conexión " & mensaje), mensaje2, True, MessageBoxIcon.Exclamation, "Error al Conectar")
                Return False
            Else

                Return True

            End If

        Catch ex As Exception
            Log(dirdellog, String.Format("ERROR - '{0}'", "Sin Conexión " & mensaje), mensaje2, True, MessageBoxIcon.Exclamation, "Error al Conectar")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Thin wrappers over the DotNetBar message box that differ only in icon, buttons and default
    ''' title.
    ''' </summary>
    Public Sub Error_Msgbox(mensaje As String, Optional titulo As String = "Error")
        MessageBoxEx.Show(mensaje, titulo, MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    Public Sub Alerta_Msgbox(mensaje As String, Optional titulo As String = "Alerta")
        MessageBoxEx.Show(mensaje, titulo, MessageBoxButtons.OK, MessageBoxIcon.Warning)
    End Sub

    Public Sub Info_Msgbox(mensaje As String, Optional titulo As String = "Información")
        MessageBoxEx.Show(mensaje, titulo, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Returns the DialogResult as an Integer: 6 for Yes, 7 for No, and 2 for Cancel, which closing
    ''' the box also returns.
    ''' </summary>
    Public Function Pregunta_Msgbox(mensaje As String, Optional titulo As String = "Confirmación") As Integer
        Dim result = MessageBoxEx.Show(mensaje, titulo, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
        Return CInt(result)
    End Function

    ''' <summary>
    ''' Two buttons with No as the default, so pressing Enter answers No (7); Yes returns 6.
    ''' </summary>
    Public Function PreguntaSimple_Msgbox(mensaje As String, Optional titulo As String = "Confirmación", Optional icon As MessageBoxIcon = MessageBoxIcon.Warning) As Integer
        Dim result = MessageBoxEx.Show(mensaje, titulo, MessageBoxButtons.YesNo, icon, MessageBoxDefaultButton.Button2)
        Return CInt(result)
    End Function

    ''' <summary>
    ''' Loads a compiled report from the Informes folder beside the executable and points it at the
    ''' company database. It then renders it and opens it in a non-modal viewer, with editing and
    ''' opening turned off. Any failure shows a warning box with the exception message.
    ''' </summary>
    Public Function Imprimir_Listado(Reporte As String, Titulo As String)
        Try

            Dim rutaReporte As String = My.Application.Info.DirectoryPath
            rutaReporte = IO.Path.Combine(rutaReporte, "Informes")
            rutaReporte = IO.Path.Combine(rutaReporte, Reporte)
            Dim report As New Stimulsoft.Report.StiReport

            report = Stimulsoft.Report.StiReport.GetReportFromAssembly(rutaReporte, True)

            Dim DbStimul As New Stimulsoft.Report.Dictionary.StiSqlDatabase

            Dim strcon2 As String = "Data Source=" & mi_Servidor & ";Initial Catalog=" & bdempresa & ";Persist Security Info=True;User ID=" & usuario & ";Password=" & pass & ";Connect Timeout=40"

            ' Only the first database in the report dictionary is repointed, to bdempresa on
            ' mi_Servidor with the stored login; any other source keeps its saved connection.
            DbStimul = report.Dictionary.Databases(0)

            DbStimul.ConnectionString = strcon2

            ' Passes the company RUT into the report's RutEmpresa entry before rendering.
            report("RutEmpresa") = rutempresa

            report.Render()

            report.PreviewMode = Stimulsoft.Report.StiPreviewMode.StandardAndDotMatrix

            Dim fviewstiNET As New FrmVisorStimulsoft

            fviewstiNET.StiViewerControl1.Localize()

            fviewstiNET.Text = Titulo

            fviewstiNET.StiViewerControl1.ShowEditor = False
            fviewstiNET.StiViewerControl1.IsEditorActivated = False

            fviewstiNET.StiViewerControl1.ShowOpen = False
            fviewstiNET.StiViewerControl1.Show()


            fviewstiNET.StiViewerControl1.Zoom = 0.91

            fviewstiNET.StiViewerControl1.Report = report

            ' Show is non-modal, so the function returns while the preview stays open.
            fviewstiNET.Show()

        Catch ex As Exception

            Alerta_Msgbox(ex.Message)

        End Try
    End Function

    ''' <summary>
    ''' Accepts a server in the host,port form used by the connection strings and keeps the part
    ''' before the comma. That part must be a literal IP address, because IPAddress.Parse throws
    ''' FormatException on a host name. Only an echo reply with Success status returns True.
    ''' </summary>
    Private Function Ping(ByVal direccion As String) As Boolean
        Dim vector() As String = direccion.Split(New Char() {","c})
        direccion = vector(0)
        Dim pingSender As New System.Net.NetworkInformation.Ping()
        Dim ipaddress As System.Net.IPAddress = System.Net.IPAddress.Parse(direccion)
        Dim timeout As Integer = 1
        Dim pingReply As System.Net.NetworkInformation.PingReply = pingSender.Send(ipaddress)
        If (Not pingReply.Status = Net.NetworkInformation.IPStatus.Success) Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Shows a warning box with the fixed text ERROR and returns; nothing from the arguments is
    ''' displayed or logged.
    ''' </summary>
    Public Sub WriteException(ByVal ex As Exception,
      ByVal severity As System.Diagnostics.TraceEventType,
      ByVal additionalInfo As String,
      ByVal id As Integer)
        Alerta_Msgbox("ERROR", "Alerta")
        Exit Sub

    End Sub

    ''' <summary>
    ''' Starts from the local time, round-tripped through its string form, which drops fractions of
    ''' a second. It then replaces that with the server's GETDATE() when StrCon connects. Any
    ''' failure keeps the local value and leaves FechaSrv unchanged.
    ''' </summary>
    Public Function Fecha_Server() As Date
        Fecha_Server = CDate(Date.Now().ToString())
        Try
            Dim Fecha As Date
            Using conn As New SqlClient.SqlConnection(StrCon)
            conn.Open()
            Dim cmd As New SqlClient.SqlCommand("Select GetDate()", conn)
            Fecha = cmd.ExecuteScalar()
            Fecha_Server = Fecha
            FechaSrv = Fecha
            conn.Close()
            End Using
        Catch e As Exception
        End Try
    End Function

    ''' <summary>
    ''' KeyPress handler that swallows Enter and sends a Tab keystroke instead, moving focus to the
    ''' next control in tab order.
    ''' </summary>
    Public Sub Tab(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub
    ''' <summary>
    ''' KeyPress filter for a TextBox that allows digits and one comma as the decimal separator. It
    ''' judges the text as if the key were appended at the end, decides only through e.Handled, and
    ''' returns 0 on every path.
    ''' </summary>
    Public Function soloDecimal(ByVal e As KeyPressEventArgs, ByVal Text As TextBox) As Integer
        Dim tamaño, x, y, m, n As Integer
        tamaño = Len(Text.Text & e.KeyChar)
        Dim coma As Boolean
        If Char.IsDigit(e.KeyChar) Or (e.KeyChar = ",") Then

            e.Handled = False

        ElseIf Char.IsControl(e.KeyChar) Then

            e.Handled = False
            Return x

        Else
            ' Other characters are blocked here and still flow through the checks below. Those
            ' checks only ever set Handled to True, so these characters stay blocked.
            e.Handled = True
        End If

        ' With text selected, a comma is refused outright, and digits typed over a selection skip
        ' the counting below.
        If Text.SelectedText <> "" Then
            If e.KeyChar = "," Then
                e.Handled = True
                Return x
            End If
        End If

        ' A comma as the very first character (empty box, tamaño 1) is refused.
        If (tamaño = 1) And (e.KeyChar = ",") Then
            e.Handled = True
            Return x
        Else
            If Text.SelectedText = "" Then
                ' m counts commas, and n counts characters from the first comma on, the comma
                ' included. Example: 12,345 plus 6 gives n = 5 and is accepted; 12,3456 plus 7
                ' gives n = 6 and is blocked. A second comma (m = 2) is blocked as well.
                For x = 0 To (tamaño - 1)
                    Dim comtextn = Text.Text & e.KeyChar
                    If comtextn.Substring(x, 1) = "," Then
                        m = m + 1
                        coma = True
                    End If
                    If coma = True Then
                        n = n + 1
                    End If
                    If n >= 6 Or m >= 2 Then
                        e.Handled = True
                    End If
                Next
            End If


        End If


    End Function

    ''' <summary>
    ''' Same master connection as in ConexionOK, but with a 20-second timeout.
    ''' </summary>
    Public Function Conn2() As String
        Conn2 = "Data Source=" & mi_Servidor & ";Initial Catalog=Master;Persist Security Info=False;User ID=" & usuario & ";Password=" & pass & ";Connect Timeout=20"
    End Function

    ''' <summary>
    ''' Returns True for a character to reject: anything other than a digit, Backspace or Enter.
    ''' InStr is 1-based and gives 0 when the character is absent from the digit list.
    ''' </summary>
    Public Function SoloNumeros(ByVal valor As Char) As Boolean
        If InStr("0123456789", valor) = 0 And (valor <> Chr(Keys.Back) And valor <> Chr(Keys.Enter)) Then
            SoloNumeros = True
        Else
            SoloNumeros = False
        End If
    End Function

    ''' <summary>
    ''' Runs comando through cmd /c in a hidden window and returns at once without waiting. Standard
    ''' output is redirected and read asynchronously with no handler attached, so it is discarded.
    ''' The Process object disposes itself on Exited.
    ''' </summary>
    Public Sub ExecuteCommand(ByVal comando As String)
        Dim ps As New System.Diagnostics.ProcessStartInfo("cmd", "/c " & comando)

        ps.RedirectStandardOutput = True
        ps.UseShellExecute = False
        ps.CreateNoWindow = True
        ps.WindowStyle = ProcessWindowStyle.Hidden

        Dim p As New Process
        p.StartInfo = ps
        p.Start()
        p.BeginOutputReadLine()
        AddHandler p.Exited, Sub(sender, e) p.Dispose()
        p.EnableRaisingEvents = True
    End Sub

    Public Sub Elog(ByVal log As String)
        Try
            'Variables de trabajo
            Dim Fichero As String
            Dim flujo As System.IO.StreamWriter
            Dim momento As Date
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Normalizes a plate by trimming, uppercasing and cutting it to six characters; shorter input
    ''' and Nothing give an empty string. Example: " abcd12 " and "abcd123" both give ABCD12.
    ''' </summary>
    Public Function FormatearPatente(ByVal patente As String) As String
        Dim fpatente As String = ""
        If IsNothing(patente) Then
            fpatente = ""
        ElseIf (patente.Trim().Length > 6) Then
            fpatente = patente.Trim().Substring(0, 6).ToUpper()
        ElseIf patente.Trim().Length < 6 Then
            fpatente = ""
        ElseIf patente.Trim().Length = 6 Then
            fpatente = patente.Trim().ToUpper()
        Else
            fpatente = ""
        End If
        Return fpatente
    End Function

    ''' <summary>
    ''' Accepts only uppercase plates of two letters and four digits (AB1234) or four letters and
    ''' two digits (ABCD12), so lowercase input must go through FormatearPatente first. Nothing
    ''' makes Regex.IsMatch throw.
    ''' </summary>
    Public Function ValidarPatente(ByVal patente As String) As Boolean
        Dim patenteCorta As New System.Text.RegularExpressions.Regex("^[A-Z]{2}[0-9]{4}$")
        Dim patenteLarga As New System.Text.RegularExpressions.Regex("^[A-Z]{4}[0-9]{2}$")
        Return patenteCorta.IsMatch(patente) OrElse patenteLarga.IsMatch(patente)
    End Function

    ''' <summary>
    ''' Wraps the path in double quotes when it contains a space and neither end is already a quote,
    ''' so it survives as one command-line argument. Blank input gives String.Empty. Example:
    ''' C:\Program Files\App becomes "C:\Program Files\App".
    ''' </summary>
    Public Function AddQuotesIfRequired(path As String) As String
        Return If(Not String.IsNullOrWhiteSpace(path),
            If(path.Contains(" ") AndAlso (Not path.StartsWith("""") AndAlso Not path.EndsWith("""")),
                """" & path & """", path),
            String.Empty)
    End Function


    ''' <summary>
    ''' Quotes each backslash-separated segment that contains a space instead of the whole path:
    ''' C:\Program Files\App becomes C:\"Program Files"\App. A Nothing rawPath makes Split throw.
    ''' </summary>
    Public Function FormatPathToDos(rawPath As String) As String
        FormatPathToDos = ""
        Dim elements As String() = rawPath.Split(IO.Path.DirectorySeparatorChar)
        For i As Integer = 0 To elements.Length - 1
            If elements(i).Contains(" ") Then
                elements(i) = String.Format("""{0}""", elements(i))
            End If
        Next
        FormatPathToDos = Join(elements, IO.Path.DirectorySeparatorChar).Replace("\\", "\")


    End Function

    ''' <summary>
    ''' True makes the form borderless and sizes it to the primary screen's full bounds, covering
    ''' the taskbar. WindowState is set to Normal first because a maximized form does not take new
    ''' Bounds. False restores a maximized, sizable window.
    ''' </summary>
    Public Sub FullScreen(ByRef form As Windows.Forms.Form, ByVal bool As Boolean)
        If bool Then
            form.WindowState = FormWindowState.Normal
            form.FormBorderStyle = FormBorderStyle.None
            form.Bounds = Screen.PrimaryScreen.Bounds
        Else
            form.WindowState = FormWindowState.Maximized
            form.FormBorderStyle = FormBorderStyle.Sizable
        End If
    End Sub


    ''' <summary>
    ''' Reads the parking article configured in venParametros and its gross price, both returned
    ''' through the ByRef arguments. Errors show an information box and leave the result False.
    ''' </summary>
    Public Function ObtenerValorBrutoEstacionamiento(ByRef codbus As String, ByRef precioPorMinuto As Decimal) As Boolean


        Dim result = False

        Try

            Dim BD As BD
            BD = New BD(StrCon)

            Dim sql As String

            sql = "SELECT TOP(1) estArticulo FROM venParametros"
            ' The article code is returned through codbus even when the price lookup later fails.
            codbus = BD.obtenerValor(sql).ToString()

            ' A blank article code aborts with a message asking the user to pick one in the
            ' parameters.
            If String.IsNullOrWhiteSpace(codbus) Then
                Throw New Exception("Debe seleccionar un articulo en parametros")
            End If

            ' The price query repeats the venParametros subquery instead of using codbus, so it
            ' reads the same setting. ISNULL turns a null price on an existing row into 0.
            sql = "SELECT TOP(1) ISNULL(valorBruto1,0)  FROM venListaDetalleRango WHERE codbus=(SELECT TOP(1) estArticulo FROM venParametros)"

            ' TryParse writes 0 into precioPorMinuto when the text does not parse.
            Decimal.TryParse(BD.obtenerValor(sql).ToString(), precioPorMinuto)
            If IsNothing(result) Then
                Throw New Exception("El articulo no tiene valor bruto asignado")
            End If
            result = True

        Catch ex As Exception
            Info_Msgbox("Error al obtener valor bruto (precio por minuto)." & ex.Message)
        End Try

        Return result
    End Function

    ''' <summary>
    ''' Loads the signing certificate stored as text in venParametros.dteCertificado, through
    ''' X509Handler.ObtenerX509 with a password, into the SIMPLE_API X509 wrapper. Any failure is
    ''' rethrown as a generic exception that does not carry the original cause.
    ''' </summary>
    Public Function ObtenerCertificado() As SIMPLE_API.CertificadoX509.X509

        Dim certificado As New SIMPLE_API.CertificadoX509.X509

        Try
            Dim BD As BD
            BD = New BD(StrCon)

            Dim sql As String = "SELECT dteCertificado FROM venParametros"
            Dim certdte As String = BD.obtenerObjeto(sql).ToString()
            certificado = New SIMPLE_API.CertificadoX509.X509(SIMPLE_API.CertificadoX509.X509Handler.ObtenerX509(certdte, "<CERTIFICATE_PASSWORD>"))
        Catch ex As Exception
            Throw New Exception("Error al cargar certificado.")
        End Try

        Return certificado

    End Function

    ''' <summary>
    ''' Searches Windows Installer products through COM for the exact name "ElraRa".
    ''' version receives that product's VersionString, or "" when it is not found. Products that
    ''' fail to answer are skipped, but a failure to create the installer object reaches the caller.
    ''' </summary>
    Public Function ElraRaInstalled(Optional ByRef version As String = "") As Boolean

        Dim ret As Boolean = False
        ' Late binding through the Windows Installer COM ProgID. Option Strict off lets
        ' installer.Products and installer.ProductInfo resolve at run time, and Products yields
        ' product codes that ProductInfo reads properties for.
        Dim tipoInstalador As Type = Type.GetTypeFromProgID("WindowsInstaller.Installer")
        Dim installer As Object = Activator.CreateInstance(tipoInstalador)
        Dim products As WindowsInstaller.StringList = installer.Products

        ' Itera en todos los productos instalados
        version = ""
        ' Every product is checked even after a match, so if several share the name, the last
        ' one's version is kept. Each product name is also written to the console.
        For Each Product As String In products
            Try
                Console.WriteLine(installer.ProductInfo(Product, "ProductName"))
                If installer.ProductInfo(Product, "ProductName").Equals("ElraRa") Then
                    ret = True
                    version = installer.ProductInfo(Product, "VersionString")
                End If

            Catch
            End Try
        Next


        Return ret


    End Function

    ''' <summary>
    ''' Sends a one-line request over the local named pipe "ElraRaServer" and reads a
    ''' one-line response. answer is "" when the pipe cannot be reached within 5 seconds, the server
    ''' closes without replying, or any error occurs; errors go only to the console.
    ''' </summary>
    Public Sub SendCommandElraRa(comand As String, ByRef answer As String)
        Try
            answer = ""
            Dim pipeName = "ElraRaServer"

            ' "." is the local machine. Connect(5000) waits up to 5000 ms and then throws
            ' TimeoutException, which the catch turns into an empty answer.
            Using pipe = New System.IO.Pipes.NamedPipeClientStream(".", pipeName,
                                                                   IO.Pipes.PipeDirection.InOut, System.IO.Pipes.PipeOptions.None)

                If Not pipe.IsConnected Then
                    pipe.Connect(5000)
                End If

                Dim sr As IO.StreamReader = New IO.StreamReader(pipe)
                Dim sw As IO.StreamWriter = New IO.StreamWriter(pipe)
                ' AutoFlush pushes the line onto the pipe at once. Without it, the command would
                ' sit in the writer's buffer while ReadLine waits, and neither side would proceed.
                sw.AutoFlush = True
                sw.WriteLine(comand)

                ' ReadLine waits with no timeout once connected, so a server that stays connected
                ' without replying blocks the caller. The exchange is one line each way, so comand
                ' must not contain a line break.
                answer = sr.ReadLine()
                If answer Is Nothing Then
                    answer = ""
                End If
                pipe.Close()
            End Using
        Catch ex As Exception
            Console.WriteLine($"Error. {ex.Message}")
        End Try

    End Sub

    Public Function validar_Mail(ByVal sMail As String) As Boolean

        Return System.Text.RegularExpressions.Regex.IsMatch(sMail, "^[_a-z0-9-]+(\.[_a-z0-9-]+)*@[a-z0-9-]+(\.[a-z0-9-]+)*(\.[a-z]{2,4})$")

    End Function
#Region "VariablesAutogrid"
    Public perfilVendedorPropio As Boolean = False
    Public vendedorUsuario As Integer = 0

#End Region

#Region "Metodos"
    ''' <summary>
    ''' Retorna el dígito verificador de un RUT.
    ''' </summary>
    ''' <param name="Rut">Rut al que se le calculará el dígito verificador</param>
    ''' <returns>El dígito verificador del rut</returns>
    Public Function dv(ByVal Rut As String) As String
        Try
            ' Dots are removed but a hyphen is not, so 11.111.111 is accepted while 11111111-1
            ' fails IsNumeric.
            Rut = Rut.Trim
            Rut = Rut.Replace(".", "")

            Dim _Dv As String

            ' Zero, empty, non-numeric or numerically zero input leaves through Exit Function and
            ' returns Nothing.
            If Rut = "0" Then Exit Function
            If Rut = "" Then Exit Function

            If Not IsNumeric(Rut) Then
                Exit Function
            Else
                If CDbl(Rut) = 0 Then Exit Function
            End If

            Dim x%,
                slRet$

            Dim Suma% = 0

            ' Weights are read from the right end of base1, giving 2, 3, 4, 5, 6, 7, then 2, 3 and
            ' so on to the digits from the right. base1 covers twelve digits; a longer RUT makes
            ' Substring throw, and the Catch returns "0".
            For x = 1 To Rut.Length

                slRet = Rut.Substring(Rut.Length - x, 1)

                Dim base1 = "765432765432"

                Suma += CInt(slRet) * CInt(base1.Substring(base1.Length - x, 1))

            Next

            ' 11 minus the remainder gives the digit, with 11 mapped to 0 and 10 to K. Example:
            ' 11111111 gives 2+3+4+5+6+7+2+3 = 32, and 32 Mod 11 = 10, so 11 - 10 = 1 and dv
            ' returns "1".
            Select Case 11 - (Suma Mod 11)
                Case 11
                    _Dv = "0"
                Case 10
                    _Dv = "K"
                Case Else
                    _Dv = CStr(11 - (Suma Mod 11))
            End Select

            Return _Dv
        Catch ex As Exception
            Return 0
        End Try

    End Function

#End Region

#Region "Funciones Generales"
    ''' <summary>
    ''' Returns unineg from priParametrosUsuario for login_id in the company database selected by
    ''' the USE below, or Nothing when the user has no row.
    ''' </summary>
    Public Function unidad()
        Dim conn As New SqlClient.SqlConnection(StrCon)
        Dim query As String
        Dim cmd As New SqlClient.SqlCommand(query, conn)
        conn.Close()
        conn.Open()
        query = ""
        ' The USE in the same batch points the unqualified table at the company database
        ' peldarex_<rutempresa>. ']' is doubled so the name cannot leave the brackets.
        query = "Use [peldarex_" & Replace(rutempresa, "]", "]]") & "]"
        query += " Select unineg" & " from priParametrosUsuario "
        query += " where login=@LOGIN"
        cmd = New SqlClient.SqlCommand(query, conn)
        cmd.Parameters.Add(New SqlClient.SqlParameter("@LOGIN", login_id))
        Dim t_unidad As String = cmd.ExecuteScalar
        conn.Close()
        conn.Open()
        query = ""
        query = "Use peldarex_" & rutempresa
        cmd.ExecuteScalar()
        conn.Close()
        Return t_unidad


    End Function


    ''' <summary>
    ''' Returns the ADMIN column of PELDAREX.USUARIOS for login_id and FrmMenuPrincipal.rutcliente.
    ''' </summary>
    Public Function admin()
        Dim conn As New SqlClient.SqlConnection(StrCon)
        Dim query As String
        Dim cmd As New SqlClient.SqlCommand(query, conn)

        conn.Open()
        ' USE in the same batch resolves the unqualified USUARIOS against the catalog named there,
        ' whatever catalog StrCon opens.
        query = "use PELDAREX"
        query += " Select ADMIN" & " from USUARIOS "
        query += " where LOGIN=@LOGIN and rutcliente=@rutcliente"
        cmd = New SqlClient.SqlCommand(query, conn)
        cmd.Parameters.Add(New SqlClient.SqlParameter("@LOGIN", login_id))
        cmd.Parameters.Add(New SqlClient.SqlParameter("@rutcliente", FrmMenuPrincipal.rutcliente))
        Dim t_admin As String = cmd.ExecuteScalar
        conn.Close()
        conn.Open()
        query = ""
        query = "Use peldarex_" & rutempresa
        cmd.ExecuteScalar()
        conn.Close()
        Return t_admin

    End Function

    ''' <summary>
    ''' Returns the login back when login_id exists for FrmMenuPrincipal.rutcliente in
    ''' PELDAREX.USUARIOS, otherwise Nothing.
    ''' </summary>
    Public Function usuariologeado()
        Dim conn As New SqlClient.SqlConnection(StrCon)
        Dim query As String
        Dim cmd As New SqlClient.SqlCommand(query, conn)

        conn.Open()
        query = "use PELDAREX"
        query += " Select login" & " from USUARIOS "
        query += " where LOGIN=@LOGIN and rutcliente=@rutcliente"
        cmd = New SqlClient.SqlCommand(query, conn)
        cmd.Parameters.Add(New SqlClient.SqlParameter("@LOGIN", login_id))
        cmd.Parameters.Add(New SqlClient.SqlParameter("@rutcliente", FrmMenuPrincipal.rutcliente))
        Dim t_admin As String = cmd.ExecuteScalar
        conn.Close()
        conn.Open()
        query = ""
        query = "Use peldarex_" & rutempresa
        cmd.ExecuteScalar()
        conn.Close()
        Return t_admin

    End Function

    ''' <summary>
    ''' Returns rut_cliente from PELDAREX.empresas for the current rutempresa.
    ''' </summary>
    Public Function Rut_cliente()
        Dim conn As New SqlClient.SqlConnection(StrCon)
        Dim query As String
        Dim cmd As New SqlClient.SqlCommand(query, conn)

        conn.Open()
        query = "use PELDAREX"
        query += " select rut_cliente" & " from empresas"
        ' rutempresa is bound as @rut, so it must be set before the call; with no matching
        ' company, the result is Nothing.
        query += " where rut=@rut"

        cmd = New SqlClient.SqlCommand(query, conn)
        cmd.Parameters.Add(New SqlClient.SqlParameter("@rut", rutempresa))
        Dim t_cliente As String = cmd.ExecuteScalar
        conn.Close()
        conn.Open()
        query = ""
        query = "Use peldarex_" & rutempresa
        cmd.ExecuteScalar()
        conn.Close()
        Return t_cliente

    End Function

    ''' <summary>
    ''' Returns the vendedor column of priParametrosUsuario for login_id in the company database. A
    ''' missing row gives Nothing, which is replaced by 0 and held by the String variable as "0".
    ''' </summary>
    Public Function vendedor_Usuario()
        Dim conn As New SqlClient.SqlConnection(StrCon)
        Dim query As String
        Dim cmd As New SqlClient.SqlCommand(query, conn)
        conn.Close()
        conn.Open()
        query = ""
        query = "Use [peldarex_" & Replace(rutempresa, "]", "]]") & "]"
        query += " Select vendedor" & " from priParametrosUsuario "
        query += " where login=@LOGIN"
        cmd = New SqlClient.SqlCommand(query, conn)
        cmd.Parameters.Add(New SqlClient.SqlParameter("@LOGIN", login_id))
        Dim t_unidad As String = cmd.ExecuteScalar
        conn.Close()
        If IsNothing(t_unidad) Then
            t_unidad = 0
        End If
        conn.Open()
        query = ""
        query = "Use peldarex_" & rutempresa
        cmd.ExecuteScalar()
        conn.Close()
        Return t_unidad

    End Function
#End Region


    ''' <summary>
    ''' Inserts a bloqueos row keyed by company, host, process, login, screen, period, coddoc and
    ''' numdoc, unless an identical row already exists. Errors are swallowed.
    ''' </summary>
    Public Function Insertar_Bloqueo(pantalla As Integer, periodo As Integer, coddoc As Integer, numdoc As Integer)
        Try

            Dim p As Process
            p = Process.GetCurrentProcess()
            Dim _sqlexist As String = ""

            _sqlexist += " IF NOT EXISTS (SELECT TOP(1) id_log FROM [PELDAREX].[dbo].[bloqueos]"
            _sqlexist += " WHERE empresa=@empresa AND sistema=@sistema AND hostname=@hostname"
            _sqlexist += " AND pantalla=@pantalla  AND periodo=@periodo AND coddoc=@coddoc AND numdoc=@numdoc"
            _sqlexist += " AND hostprocess=@hostprocess AND login_id = @login_id)"
            _sqlexist += " BEGIN INSERT INTO [PELDAREX].[dbo].[bloqueos] "
            _sqlexist += " (empresa,sistema,hostname,hostprocess, login_id,pantalla,periodo,coddoc,numdoc) "
            _sqlexist += "  VALUES (@empresa,@sistema,@hostname, @hostprocess, @login_id,@pantalla,@periodo,@coddoc,@numdoc)"
            _sqlexist += " END"
            Dim hostname As String = System.Net.Dns.GetHostName()
            Using conn As New SqlClient.SqlConnection(StrCon)
                Dim cmd As New SqlClient.SqlCommand(_sqlexist, conn)

                cmd.Parameters.AddWithValue("@empresa", rutempresa)
                ' Rows here are tagged with the literal Contabilidad, and hostprocess comes from
                ' Process.GetCurrentProcess rather than Miproceso.
                cmd.Parameters.AddWithValue("@sistema", "Contabilidad")
                cmd.Parameters.AddWithValue("@hostname", hostname)
                cmd.Parameters.AddWithValue("@hostprocess", p.Id)
                cmd.Parameters.AddWithValue("@login_id", login_id)
                cmd.Parameters.AddWithValue("@periodo", periodo)
                cmd.Parameters.AddWithValue("@pantalla", pantalla)
                cmd.Parameters.AddWithValue("@coddoc", coddoc)
                cmd.Parameters.AddWithValue("@numdoc", numdoc)
                conn.Open()
                Dim existe = cmd.ExecuteScalar()

            End Using


        Catch e As Exception

        End Try
    End Function

    ''' <summary>
    ''' Returns estado_sii from venDTE for the pair codsii and numinv, or Nothing when no row
    ''' matches. An error shows a warning box and returns "-1", which keeps a failed query apart
    ''' from a missing document.
    ''' </summary>
    Public Function RevisaEstadoFactura(numinv As Long, codsii As Integer) As String
        Try
            Dim conn As SqlClient.SqlConnection
            Dim consulta As String
            Dim estado As String
            consulta = "SELECT estado_sii FROM venDTE WHERE codsii = @codsii AND numinv = @numinv"
            conn = New SqlClient.SqlConnection(StrCon)
            Using conn
            Dim cmd2 = New SqlClient.SqlCommand(consulta, conn)
            conn.Close()
            conn.Open()

            cmd2 = New SqlClient.SqlCommand(consulta, conn)


            cmd2.Parameters.Add(New SqlClient.SqlParameter("@codsii", codsii))
            cmd2.Parameters.Add(New SqlClient.SqlParameter("@numinv", numinv))
            estado = cmd2.ExecuteScalar


            conn.Close()
            End Using

            Return estado

        Catch ex As Exception
            Alerta_Msgbox(ex.Message)
            Return "-1"
        End Try
    End Function

    ''' <summary>
    ''' Builds a code of largo characters from a 31-symbol alphabet without I, L, O, 0 and 1, using
    ''' a cryptographic random generator. Zero or negative lengths fall back to 6.
    ''' </summary>
    Public Function GenerarCodigoAleatorio(Optional largo As Integer = 6) As String
        If largo <= 0 Then largo = 6
        Dim builder As New System.Text.StringBuilder(largo)
        Dim allowedChars As String = "ABCDEFGHJKMNPQRSTUVWXYZ23456789"
        Using generador = New System.Security.Cryptography.
                        RNGCryptoServiceProvider()
            Dim bytes(largo - 1) As Byte
            generador.GetBytes(bytes)
            For i As Integer = 0 To largo - 1
                ' Each byte is reduced Mod 31. Since 256 = 8 × 31 + 8, the first eight symbols (A
                ' to H) each come from nine byte values and the others from eight.
                builder.Append(allowedChars(bytes(i) Mod allowedChars.Length))
            Next
        End Using
        Return builder.ToString()
    End Function

End Module
