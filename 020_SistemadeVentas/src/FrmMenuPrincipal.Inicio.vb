' Startup and utility code for the main menu form. The startup worker retries the server
' connection. It then reads the session row for the company's RUT and login. With those it picks
' the company database, checks the parameter version against the application version, and blocks a
' second window for the same company. Last, it builds the data objects that share StrCon. Two INI
' readers fill shared settings variables. Two session readers and a contract lookup fill shared
' identity variables. A PowerShell runner applies regional formats. A background loop calls
' miDelegado every five seconds. A grid-to-clipboard copy and a CPU id query round out the class.
Imports System.IO
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Metro
Imports System.Data.SqlClient
Imports System.IO.File
Imports Newtonsoft.Json
Imports Microsoft.PointOfService
Imports System.ComponentModel
Imports System.Threading
Imports DevComponents.DotNetBar.Controls
Imports CifraSol
Imports Impresion.Core

Partial Public Class FrmMenuPrincipal
    Inherits Office2007RibbonForm

    ''' <summary>
    ''' Data-access objects set in BackgroundWorkerInicio_DoWork once the connection, session and
    ''' parameters have been read; they stay Nothing until then.
    ''' </summary>
    Private IngModulos As ClsIngModulos
    Public ParametrosVen As ParametrosVen
    Private unEncabezado As ClsEncabezado
    Public unRegistro As Registro
    Private unusuario As Usuarios
    Private OK As Boolean
    Private unEncabezadoCot As ClsPedido
    Private undocumento As ClsMDocumentos

    ''' <summary>
    ''' Filled from the session row by leer_tablatemp2; the local valor in
    ''' CopiarToolStripMenuItem_Click hides this field inside that loop.
    ''' </summary>
    Private valor As Object


    ''' <summary>
    ''' Builds tab-separated text of dgvDocumRecib, a header line first and then one line per data
    ''' row, so a paste into a spreadsheet keeps the columns.
    ''' </summary>
    Private Sub CopiarToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CopiarToolStripMenuItem.Click
        Try
            ' 1) Construir el string con cabeceras + filas
            Dim sb As New System.Text.StringBuilder()

            ' Cabeceras
            For c As Integer = 0 To dgvDocumRecib.Columns.Count - 1
                ' Headers follow column index order, not the order columns are displayed in.
                sb.Append(dgvDocumRecib.Columns(c).HeaderText)
                ' Tabs go only between columns, so no line ends with a trailing tab.
                If c < dgvDocumRecib.Columns.Count - 1 Then sb.Append(vbTab)
            Next
            sb.AppendLine()

            ' Filas
            For Each fila As DataGridViewRow In dgvDocumRecib.Rows
                ' The grid's placeholder row for new entries would otherwise add an empty line.
                If fila.IsNewRow Then Continue For
                For c As Integer = 0 To dgvDocumRecib.Columns.Count - 1
                    ' An empty cell (Nothing) becomes ""; for two columns holding 5 and Nothing
                    ' the line is "5" followed by one tab.
                    Dim valor As String = If(fila.Cells(c).Value, "").ToString()
                    sb.Append(valor)
                    If c < dgvDocumRecib.Columns.Count - 1 Then sb.Append(vbTab)
                Next
                sb.AppendLine()
            Next

            ' 2) Poner en portapapeles
            Clipboard.SetText(sb.ToString())


            MessageBox.Show("Contenido Copiado al Portapapeles Correctamente", "Información",
                            MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            ' Any failure, such as the clipboard being held by another process, is shown to the
            ' user and not rethrown.
            MessageBox.Show("Error al copiar el contenido: " & ex.Message, "Error",
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the current user's language and culture to es-PA. It also writes International registry
    ''' values: dd/MM/yyyy short date, 24-hour times, empty AM/PM markers, "B/." currency, '.'
    ''' decimals and ',' thousands. Unlike the Chile version it runs without checking the current
    ''' format first.
    ''' </summary>
    Public Sub ConfigurarRegionalPanama()
        ' Doubled single quotes inside the single-quoted PowerShell strings produce a literal 'de'
        ' in the long date pattern.
        Dim script As String = "Set-WinUserLanguageList es-PA -Force;Set-Culture es-PA;$RegPath = 'HKCU:\Control Panel\International';Set-ItemProperty -Path $RegPath -Name sShortDate -Value 'dd/MM/yyyy';Set-ItemProperty -Path $RegPath -Name sLongDate -Value 'dddd, dd ''de'' MMMM ''de'' yyyy';Set-ItemProperty -Path $RegPath -Name sShortTime -Value 'HH:mm';Set-ItemProperty -Path $RegPath -Name sTimeFormat -Value 'HH:mm:ss';Set-ItemProperty -Path $RegPath -Name s1159 -Value '';Set-ItemProperty -Path $RegPath -Name s2359 -Value '';Set-ItemProperty -Path $RegPath -Name sCurrency -Value 'B/.';Set-ItemProperty -Path $RegPath -Name sMonDecimalSep -Value '.';Set-ItemProperty -Path $RegPath -Name sMonGrouping -Value '3;0';Set-ItemProperty -Path $RegPath -Name sMonThousandSep -Value ',';"
        EjecutarScriptPowerShell(script)
    End Sub

    ''' <summary>
    ''' Runs the given command text in a hidden PowerShell with no profile and execution policy
    ''' bypassed, then waits for it to end.
    ''' </summary>
    Private Sub EjecutarScriptPowerShell(ByVal script As String)

        ' Configura y ejecuta el proceso de PowerShell
        Dim psi As New ProcessStartInfo()
        psi.FileName = "powershell.exe"
        ' The whole script is wrapped in double quotes, so a script that itself contains a double
        ' quote would break the argument; both callers use only single quotes.
        psi.Arguments = "-NoProfile -ExecutionPolicy Bypass -Command """ & script & """"
        psi.UseShellExecute = False
        ' Only standard output is captured; error output is not redirected and is not read.
        psi.RedirectStandardOutput = True
        psi.CreateNoWindow = True

        Dim proceso As New Process()
        proceso.StartInfo = psi

        Try
            proceso.Start()
            ' Reading output to the end before WaitForExit keeps a full output buffer from
            ' stalling the child process while this thread waits.
            Dim output As String = proceso.StandardOutput.ReadToEnd()
            proceso.WaitForExit()
            Console.WriteLine(output)
        Catch ex As Exception
            ' Failures only reach the console; the caller gets no result and cannot tell whether
            ' the settings were applied.
            Console.WriteLine("Error al ejecutar script de PowerShell: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Applies Chilean settings (es-CL, '$' currency, ',' decimals, '.' thousands) unless the short
    ''' date is already dd/MM/yyyy.
    ''' </summary>
    Public Sub ConfigurarRegionalChile()
        Try
            ' The check looks only at the short date, so a machine already set to dd/MM/yyyy, for
            ' example by ConfigurarRegionalPanama, keeps its other settings untouched.
            Dim currentFormat As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Control Panel\International", "sShortDate", "")
            If currentFormat = "dd/MM/yyyy" Then Exit Sub
        Catch
            ' Si no puede leer el registro, continuar con la configuración
        End Try

        EjecutarScriptPowerShell("Set-WinUserLanguageList es-CL -Force;Set-Culture es-CL;$RegPath = 'HKCU:\Control Panel\International';Set-ItemProperty -Path $RegPath -Name sShortDate -Value 'dd/MM/yyyy';Set-ItemProperty -Path $RegPath -Name sLongDate -Value 'dddd, dd ''de'' MMMM ''de'' yyyy';Set-ItemProperty -Path $RegPath -Name sTimeFormat -Value 'HH:mm:ss';Set-ItemProperty -Path $RegPath -Name sCurrency -Value '$';Set-ItemProperty -Path $RegPath -Name sMonDecimalSep -Value ',';Set-ItemProperty -Path $RegPath -Name sMonGrouping -Value '3;0';Set-ItemProperty -Path $RegPath -Name sMonThousandSep -Value '.';")
    End Sub

    ''' <summary>
    ''' Restarts the worker on FrmRescateVales only when it is not flagged as stopped and not
    ''' already running; RunWorkerAsync on a busy worker throws.
    ''' </summary>
    Private Sub RevisarEstadoBackGrounWorker3()
        If bgw3Detenido = False AndAlso FrmRescateVales.BackgroundWorker3.IsBusy = False Then
            FrmRescateVales.BackgroundWorker3.RunWorkerAsync()
        End If
    End Sub


    ''' <summary>
    ''' Looks up id_contrato and id_empresa for rutempresa into shared variables. It returns True
    ''' whenever the query runs, even with no matching row, in which case both ids keep their
    ''' earlier values.
    ''' </summary>
    Private Function CargarIdContrato_IdEmpresa() As Boolean
        Dim myconex As New SqlClient.SqlConnection
        Dim cnx As String = ""
        Dim sql As String = ""

        Try
            ' Connects to the Master catalog and reaches the company table through a three-part
            ' name, with a 15-second connect timeout.
            cnx = "Data Source=" & mi_Servidor & ";Initial Catalog=Master;Persist Security Info=False;User ID=" & usuario & ";Password=" & pass & ";Connect Timeout=15"
            sql = "SELECT id_contrato, id_empresa FROM PELDAREX.DBO.Empresas WHERE rut = @rut"

            myconex = New SqlConnection(cnx)
            myconex.Open()
            Dim dr As SqlDataReader
            Dim Comd = New SqlCommand(sql, myconex)
            Comd.Parameters.AddWithValue("@rut", rutempresa)
            dr = Comd.ExecuteReader()
            Comd.Dispose()

            If dr.Read Then
                ' A null id makes CInt throw, which lands in the Catch and returns False.
                idContrato = CInt(dr("id_contrato"))
                idEmpresa = CInt(dr("id_empresa"))
            End If

            ' Closing the connection also ends the open reader.
            myconex.Close()
            Return True
        Catch ex As Exception
            myconex.Close()
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Reads the token for a contract and login into the shared token variable and returns it. With
    ''' no matching row it returns whatever token already held; on any error it returns an empty
    ''' string.
    ''' </summary>
    Private Function obtenerToken(ByVal idContrato As Integer, ByVal login As String) As String
        Dim myconex As SqlConnection = Nothing
        Try
            Dim cnx As String = "Data Source=" & mi_Servidor & ";Initial Catalog=PELDAREX;Persist Security Info=False;User ID=" & usuario & ";Password=" & pass & ";Connect Timeout=5"
            Dim sql As String = "SELECT token FROM ObusToken WHERE contrato = @idcontrato AND usuario = @idusuario"

            myconex = New SqlConnection(cnx)
            myconex.Open()

            Dim comando As New SqlCommand(sql, myconex)
            comando.Parameters.AddWithValue("@idcontrato", idContrato)
            comando.Parameters.AddWithValue("@idusuario", login)

            Dim dr As SqlDataReader = comando.ExecuteReader()
            If dr.Read() Then
                token = dr("token").ToString()
            End If
            dr.Close()
            comando.Dispose()
            myconex.Close()

            Return token
        Catch ex As Exception
            If myconex IsNot Nothing Then myconex.Close()
            Return String.Empty
        End Try
    End Function

    ''' <summary>
    ''' Calls miDelegado on the UI thread every five seconds. Invoke blocks until the delegate
    ''' finishes, so calls never overlap. The loop does not check CancellationPending, so it ends
    ''' only when Invoke throws, for example once the form's handle is gone.
    ''' </summary>
    Private Sub BackgroundWorker3_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker3.DoWork

        While (True)
            Try
                Me.Invoke(miDelegado)
            Catch ex As Exception
                Exit While
            End Try

            System.Threading.Thread.Sleep(5000)
        End While

    End Sub

    ''' <summary>
    ''' Returns the date 90 days after FechaBase, formatted by the current culture's default
    ''' DateTime format, time part included.
    ''' </summary>
    Private Function FechaPago(ByVal FechaBase As DateTime) As String
        FechaBase = DateAdd(DateInterval.Day, 90, FechaBase)

        Return FechaBase.ToString
    End Function

    ''' <summary>
    ''' Queries WMI for every processor and joins their ProcessorId values with ", " through late
    ''' binding. It returns an empty string when no processor is listed.
    ''' </summary>
    Private Function CpuId() As String
        Dim strComputer = "."
        Dim objWMIService = GetObject("winmgmts:" _
            & "{impersonationLevel=impersonate}!\\" & strComputer & "\root\cimv2")
        Dim objItems = objWMIService.ExecQuery("Select * from Win32_Processor")
        Dim Resultado As String = ""
        For Each objItem In objItems
            Resultado &= ", " & objItem.ProcessorId
        Next
        If Resultado.Length > 0 Then
            ' Removes the leading ", ": two processors A and B give ", A, B" before this line and
            ' "A, B" after it.
            Resultado = Resultado.Substring(2)
        End If
        Return Resultado
    End Function

    ''' <summary>
    ''' Reloads INI settings into shared variables without checking that the file exists. Unlike
    ''' carga_variables_config, it also reads the DTE and offline sections and the voucher capture
    ''' flag, normalizes the sensor interval, and does not refresh the add-on buttons.
    ''' </summary>
    Public Sub CargaVariablesINI()
        Dim ini As New CIniClass()
        ini.Archivo = dirini

        carga_inicial = ini.LeeIni("INICIO", "CARGA_INICIAL", "0")
        uni_export = ini.LeeIni("BCP", "UNIDAD_EXPORTACION", "c").ToLower()
        uni_import = ini.LeeIni("BCP", "UNIDAD_IMPORTACION", "c").ToLower()

        'CONFIGURACION SENSOR DE BD
        carga_sensor = ini.LeeIni("SENSORBD", "ESTADO", "0").Trim
        time_sensor = ini.LeeIni("SENSORBD", "TIME", "5").Trim

        ' Intervals from 1 to 5 are raised to 30 and written back to the INI, so the default "5"
        ' becomes 30 on the first run; 0, negative values and values above 5 are kept.
        If time_sensor > 0 And time_sensor <= 5 Then
            ini.GrabaIni("SENSORBD", "TIME", "30")
            time_sensor = 30
        End If

        'confguracion por defecto de impresoras y ventas y boletas electrónica
        informar_errores = CBool(ini.LeeIni("DEFAULT", "INF_ERRORES", "0"))
        default_printer = ini.LeeIni("DEFAULT", "IMPRESORA", "").ToString.Trim
        imp_doc_elec = ini.LeeIni("DEFAULT", "IMPRESORA_DOC_ELECT", "").ToString.Trim
        imp_bol_elec = ini.LeeIni("DEFAULT", "IMPRESORA_BOL_ELECT", "").ToString.Trim
        imp_Estacionamiento = ini.LeeIni("DEFAULT", "IMPRESORA_ESTACIONAMIENTO", "").ToString.Trim

        ruta_addon1 = ini.LeeIni("ADD_ON_1", "RUTA", "")
        ruta_addon2 = ini.LeeIni("ADD_ON_2", "RUTA", "")
        ruta_addon3 = ini.LeeIni("ADD_ON_3", "RUTA", "")
        ruta_addon4 = ini.LeeIni("ADD_ON_4", "RUTA", "")
        ruta_addon5 = ini.LeeIni("ADD_ON_5", "RUTA", "")

        desc_addon1 = ini.LeeIni("ADD_ON_1", "DESCRIPCION", "")
        desc_addon2 = ini.LeeIni("ADD_ON_2", "DESCRIPCION", "")
        desc_addon3 = ini.LeeIni("ADD_ON_3", "DESCRIPCION", "")
        desc_addon4 = ini.LeeIni("ADD_ON_4", "DESCRIPCION", "")
        desc_addon5 = ini.LeeIni("ADD_ON_5", "DESCRIPCION", "")

        '** VARIABLE ACEPTA ***
        ' ** Conexion con el servidor de AceptaSendDTE
        G_Acepta_Servidor = ini.LeeIni("DTE", "SERVIDOR", "")
        G_Acepta_Puerto = ini.LeeIni("DTE", "PUERTO", "")
        G_Acepta_Uso = ini.LeeIni("DTE", "AMBIENTE", "")

        ' ** Formato de impresion de boleta a imprimir Acepta
        G_Acepta_Formato = ini.LeeIni("DTE", "FORMATO", "")

        'Directorio en el cual se guardan los pdf
        G_Acepta_Directorio = ini.LeeIni("DTE", "DIRECTORIO", "")

        ' ** Para que no despliege el formulario con el PDF (1: SI - 0: NO)
        G_Acepta_AbrirExterno = ini.LeeIni("DTE", "ABRIREXTERNO", 1)

        ' ** Genera PDF con grupo familia en venta rápida
        G_Acepta_GrupoFamilia = ini.LeeIni("DTE", "GRUPOFAMILIA", 0)

        'CONFIGURACION DTE OFFLINE
        instanciaOffline = ini.LeeIni("DTE_PELDAREX", "INSTANCIA", "")
        userOffiline = ini.LeeIni("DTE_PELDAREX", "USUARIO", "")
        passOffiline = ini.LeeIni("DTE_PELDAREX", "CONTRASENA", "")
        DteOffiline = ini.LeeIni("DTE_PELDAREX", "OFFLINE", "0")
        RutEmpresaOffiline = ini.LeeIni("DTE_PELDAREX", "RUTEMPRESA", "")

        '** VARIABLES PUNTO DE VENTA
        If ini.LeeIni("PUNTO VENTA", "CAPTURAVALES", "0") = 1 Then
            capturavales = True
        End If
    End Sub

    ''' <summary>
    ''' Startup sequence. It retries the connection, reads the session row, selects the company
    ''' database, and checks the parameter version. It then refuses a second window for the same
    ''' company and builds the data objects. Each failed step shows a message and exits the
    ''' application.
    ''' </summary>
    Private Sub BackgroundWorkerInicio_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Try
            LabelItem5.Text = "CARGANDO APLICACIÓN .."

            Log(dirdellog, String.Format("INFO – ‘{0}’", "Inicio Aplicacion " & ProductName))

            If Me.IsDisposed Then Exit Sub

            ' Me.Tag is True only for the first failed attempt, so the Yes/No prompt and the first
            ' error log appear once and later retries are silent.
            Me.Tag = True
            Dim intentosC As Integer = 0
            Dim msgBoxResc As String
            ' Retries every 250 ms; on the 16th failure the form is disposed and startup stops.
            While ConexionOK(False) = False
                intentosC += 1
                If Me.Tag = True Then
                    If intentosC < 2 Then
                        Log(dirdellog, String.Format("ERROR– ‘{0}’", "No se puede iniciar " & Me.Name.ToString), Nothing, False, MessageBoxIcon.Warning, "Error al Conectar")
                    End If
                    msgBoxResc = MessageBoxEx.Show("Verifique Conexión a  " & mi_Servidor & " ¿Desea Salir?", "Error de Conexión", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                    Select Case msgBoxResc
                        Case System.Windows.Forms.DialogResult.Yes
                            ' Yes ends the process at once through End, after setting salir.
                            salir = True
                            Application.Exit()
                            End
                        Case System.Windows.Forms.DialogResult.No
                    End Select
                End If
                Me.Tag = False
                Thread.Sleep(250)
                If intentosC = 16 Then
                    MessageBoxEx.Show("Verifique Conexión y vuelva Ingresar  " & mi_Servidor, "Error de Conexión - Intentos de conexión agotados", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Me.Dispose()
                    Me.Close()
                    Exit Sub
                End If

            End While

            If Me.IsDisposed Then Exit Sub

            LabelItem5.Text = ""
            Label2.Text = ""
            LblServidor.Text = ""

            ' leer_tablatemp fills rutempresa and login_id; the company database name is the fixed
            ' prefix followed by that RUT. A query that returns no row still counts as success
            ' here.
            If Me.leer_tablatemp(tablatemp) Then
                bdempresa = "Peldarex_" & rutempresa
            Else
                Alerta_Msgbox("Problemas al Iniciar la Aplicación", "Alerta")
                salir = True
                Application.Exit()
                Exit Sub
            End If

            Log(dirdellog, String.Format("INFO – ‘{0}’", "Info - Bd Empresa   OK "))
            oConexión.BDD_(bdempresa)

            ParametrosVen = New ParametrosVen(StrCon)
            If ParametrosVen.Leer Then
                version_Sistema = ParametrosVen.version
                If ParametrosVen.version <> My.Application.Info.Version.ToString Then
                    MessageBoxEx.OwnerStartPosition = FormStartPosition.CenterParent
                    Dim MsgBoxResp As String = MessageBoxEx.Show("Debe actualizar el Sistema. ¿Desea Descargar e Instalar Ahora?", "Actualizar " + Me.ProductVersion + " (Aplicación) -> " + ParametrosVen.version + " (Servidor SQL)", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
                    salir = True
                    Select Case MsgBoxResp
                        Case System.Windows.Forms.DialogResult.Yes
                            FrmActualizacion.ShowDialog()
                            salir = True
                            Application.Exit()
                            Exit Sub
                        Case Else
                            salir = True
                            Application.Exit()
                            Exit Sub
                    End Select
                End If

            Else
                Alerta_Msgbox(mensaje_ex, "Problemas al leer Parametros ")
                salir = True
                Application.Exit()
                Exit Sub
            End If

            Log(dirdellog, String.Format("INFO – ‘{0}’", "Parametros  OK "))
            Dim aProcess() As Process = New Process() {}
            ' Other processes with this program's name on the same machine mean another instance
            ' is open.
            aProcess = Process.GetProcessesByName(Miproceso.ProcessName, My.Computer.Name)
            If aProcess.Length > 1 Then
                For Each theProcess As Process In aProcess
                    If Not theProcess Is Nothing Then
                        If theProcess.Id <> Miproceso.Id Then
                            ' The other window's title is cut after the first "[" and before the
                            ' next "-": a title "Menu [ABC - Main]" yields "ABC", which is then
                            ' compared with rutempresa.
                            Dim vTitlePart() As String = theProcess.MainWindowTitle.Split("[")
                            If vTitlePart.Length > 1 Then
                                Dim vVarData() As String = vTitlePart(1).Split("-")
                                If rutempresa = vVarData(0).ToString.Trim Then
                                    MessageBox.Show("Empresa ya se encuentra Abierta")
                                    salir = True
                                    Application.Exit()
                                    Exit Sub
                                End If
                            End If
                        End If
                    End If
                Next
            End If
            ' All these objects share StrCon, which they receive only after the company database
            ' has been selected.
            unusuario = New Usuarios(StrCon)
            unRegistro = New Registro(StrCon)
            IngModulos = New ClsIngModulos(StrCon)
            unEncabezado = New ClsEncabezado(StrCon)
            unEncabezadoCot = New ClsPedido(StrCon)
            undocumento = New ClsMDocumentos(StrCon)

            Label2.Text = " "
            LblServidor.Text = "Servidor -> " & mi_Servidor
            LabelItem7.Text = " Usuario -> " & login_id & "   "
            porcentaje_iva = ParametrosVen.moniva

            ' When the parameters fix the working date, that date is shown next to the user name.
            If ParametrosVen.fechafija = 1 Then
                LabelItem7.Text = " Usuario -> " & login_id & "   " & ParametrosVen.fecha
            End If

            ' The result of Leer is ignored; only its effect on unRegistro is used.
            If unRegistro.Leer Then
            End If

            Log(dirdellog, String.Format("INFO – ‘{0}’", "Conexión establecida " & My.Computer.Name & " > " & mi_Servidor & " - " & server_version), Nothing, False, MessageBoxIcon.Warning)

        Catch ex As Exception
            ' Any exception is only logged; the worker ends and the form stays open with whatever
            ' state was loaded so far.
            Log(dirdellog, String.Format("ERROR – {0}", "Carga Inicial - " & ex.Message), ex.StackTrace, False, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Exits the application if the INI file is missing. Otherwise it loads the core, printer and
    ''' add-on settings and then refreshes the add-on buttons. It does not normalize the sensor
    ''' interval the way CargaVariablesINI does.
    ''' </summary>
    Private Sub carga_variables_config()

        Dim ec As New EncDec.Clase_EncDec
        Dim ini As New CIniClass()

        If Not File.Exists(dirini) Then
            MessageBoxEx.Show("Falta Archivo de configuración", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            salir = True
            Application.Exit()
            Exit Sub
        End If

        ini.Archivo = dirini

        carga_inicial = ini.LeeIni("INICIO", "CARGA_INICIAL", "0")
        uni_export = ini.LeeIni("BCP", "UNIDAD_EXPORTACION", "c").ToLower()
        uni_import = ini.LeeIni("BCP", "UNIDAD_IMPORTACION", "c").ToLower()

        'CONFIGURACION SENSOR DE BD
        carga_sensor = ini.LeeIni("SENSORBD", "ESTADO", "0").Trim
        time_sensor = ini.LeeIni("SENSORBD", "TIME", "5").Trim

        'confguracion por defecto de impresoras y ventas y boletas electrónica
        informar_errores = CBool(ini.LeeIni("DEFAULT", "INF_ERRORES", "0"))
        default_printer = ini.LeeIni("DEFAULT", "IMPRESORA", "").ToString.Trim
        imp_doc_elec = ini.LeeIni("DEFAULT", "IMPRESORA_DOC_ELECT", "").ToString.Trim
        imp_bol_elec = ini.LeeIni("DEFAULT", "IMPRESORA_BOL_ELECT", "").ToString.Trim
        imp_Estacionamiento = ini.LeeIni("DEFAULT", "IMPRESORA_ESTACIONAMIENTO", "").ToString.Trim


        ruta_addon1 = ini.LeeIni("ADD_ON_1", "RUTA", "")
        ruta_addon2 = ini.LeeIni("ADD_ON_2", "RUTA", "")
        ruta_addon3 = ini.LeeIni("ADD_ON_3", "RUTA", "")
        ruta_addon4 = ini.LeeIni("ADD_ON_4", "RUTA", "")
        ruta_addon5 = ini.LeeIni("ADD_ON_5", "RUTA", "")

        desc_addon1 = ini.LeeIni("ADD_ON_1", "DESCRIPCION", "")
        desc_addon2 = ini.LeeIni("ADD_ON_2", "DESCRIPCION", "")
        desc_addon3 = ini.LeeIni("ADD_ON_3", "DESCRIPCION", "")
        desc_addon4 = ini.LeeIni("ADD_ON_4", "DESCRIPCION", "")
        desc_addon5 = ini.LeeIni("ADD_ON_5", "DESCRIPCION", "")

        Actualiza_Botones_Addons()
    End Sub

    ''' <summary>
    ''' Runs the authorization procedure for the given session key and copies rutempresa and login
    ''' into shared variables. It returns True even when no row comes back, leaving both variables
    ''' unchanged.
    ''' </summary>
    Private Function leer_tablatemp(ByVal tabla As String) As Boolean
        Dim myconex As New SqlClient.SqlConnection
        Dim cnx As String = ""
        Dim sql As String = ""

        Try
            cnx = "Data Source=" & mi_Servidor & ";Initial Catalog=Master;Persist Security Info=True;User ID=" & usuario & ";Password=" & pass & ";Connect Timeout=5"
            sql = "EXEC peldarex.dbo.sp_AutSistemasLeer @tabla"

            myconex = New SqlConnection(cnx)
            myconex.Open()
            Dim dr As SqlDataReader
            Dim Comd = New SqlCommand(sql, myconex)
            Comd.Parameters.AddWithValue("@tabla", tabla)
            dr = Comd.ExecuteReader()
            Comd.Dispose()
            If dr.Read Then
                ' A null column value fails the implicit string conversion, which makes the
                ' function return False.
                rutempresa = dr("rutempresa")
                login_id = dr("login")


            End If

            myconex.Close()
            Return True
        Catch ex As Exception
            myconex.Close()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads the session row whose ID equals the key and also keeps its valor column. It returns
    ''' True with no row found, and False on any connection, query or conversion error.
    ''' </summary>
    Private Function leer_tablatemp2(ByVal tabla As String) As Boolean
        Dim myconex As New SqlClient.SqlConnection
        Dim cnx As String = ""
        Dim sql As String = ""

        Try
            cnx = "Data Source=" & mi_Servidor & ";Initial Catalog=Master;Persist Security Info=False;User ID=" & usuario & ";Password=" & pass & ";Connect Timeout=5"
            sql = "SELECT * FROM PELDAREX.DBO.UsrSesion where ID=@tabla"

            myconex = New SqlConnection(cnx)
            myconex.Open()
            Dim dr As SqlDataReader
            Dim Comd = New SqlCommand(sql, myconex)
            Comd.Parameters.AddWithValue("@tabla", tabla)
            dr = Comd.ExecuteReader()
            Comd.Dispose()
            If dr.Read Then
                rutempresa = dr("rutempresa")
                login_id = dr("login")
                valor = dr("valor")
            End If

            myconex.Close()
            Return True
        Catch ex As Exception
            myconex.Close()
            Return False
        End Try
    End Function


End Class
