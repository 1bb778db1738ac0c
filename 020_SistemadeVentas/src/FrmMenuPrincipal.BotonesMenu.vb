' Holds the main menu form's handlers, which open the sales program's other windows, plus two
' background workers that run beside them. One worker mails the log file and a summary of the
' machine to a support mailbox. It reports 1 just before the send, 2 after the send and 3 when the
' ping or anything else fails. The other worker checks the database connection every 30 seconds
' and hands codes 1, 2 or 3 to the UI thread. There the ProgressChanged handler shows balloons or
' ends the program. Document and dispatch-note windows share the FrmDocumentos class and are told
' apart by a String array kept in Tag. Add-on buttons start an external program, or bring forward
' a copy that is already running, and pass it the session data as arguments joined by "&&&".
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.IO
Imports System.Net.Mail
Imports System.Net.Security
Imports System.Net.Sockets
Imports System.Security.Cryptography.X509Certificates
Imports Microsoft.Win32
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Dialogs
Imports DevComponents.DotNetBar

Partial Public Class FrmMenuPrincipal
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    ''' <summary>
    ''' Cleared together with OK each time the sensor worker starts.
    ''' </summary>
    Dim NO As Boolean

    ''' <summary>
    ''' Runs on a worker thread and reports only progress codes. It reports 3 when the host does not
    ''' answer the ping or anything throws, 1 once the log's size has been measured, and 2 only
    ''' after Send returns without error.
    ''' </summary>
    Private Sub BackgroundWorkerEnviarLog_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorkerEnviarLog.DoWork
        Try
            Dim correo As New SmtpClient()
            ' Ping throws, and does not just return False, when the name cannot be resolved; the
            ' outer Catch turns that into code 3 as well.
            If My.Computer.Network.Ping("www.soporte.example") = False Then
                BackgroundWorkerEnviarLog.ReportProgress(3)
                Exit Sub
            End If
            correo = New SmtpClient()

            Dim sSourceFolder As String
            sSourceFolder = ""
            sSourceFolder = logfile
            Dim _nice_size As String
            Dim fi As IO.FileInfo = New IO.FileInfo(sSourceFolder)
            If fi.Exists Then
                ' The size is worked out in binary units, for example 2,621,440 bytes is 2560 Kb,
                ' which is over 1024, so it becomes 2.5 Mb. A file of 512,000 bytes gives 500 Kb.
                If fi.Length / 1024 > 1024 Then
                    _nice_size = Math.Round((fi.Length / 1024 / 1024), 2).ToString & " Mb"
                Else
                    _nice_size = Math.Round((fi.Length / 1024), 2).ToString & " Kb"
                End If
            Else
                ' The Attachment constructor below opens the file, so a missing log throws there
                ' and the worker reports 3.
                _nice_size = "0"
            End If
            ' Code 1 goes out before the message is built and sent, so the receiver sees it even
            ' when the send later fails.
            BackgroundWorkerEnviarLog.ReportProgress(1)
            Dim adjunto As New Attachment(sSourceFolder)
            Dim servidor As String = "mail.soporte.example"
            Dim usuario As String = "calidad@soporte.example"
            Dim clave As String = "<SMTP_PASSWORD>"
            Dim asunto As String = "Informe Errores: " & Me.ProductName & " Empresa: " & unRegistro.empresa
            ' The body is sent as HTML, so the <br> tags break the lines and the vbCrLf only
            ' shapes the raw text. If the public IP lookup fails it returns an empty string, and
            ' that line shows only its label.
            Dim mensaje As String = "<b> Empresa: " & unRegistro.empresa & "<br>" & vbCrLf & "Ip Publica" & GetIPPublica.ToString & "<br> " & vbCrLf &
                        "Ip Local: " & GetIPLocal() & "(" & System.Net.Dns.GetHostName() & ")<br>" & vbCrLf &
                        "Sistema Operativo: " & My.Computer.Info.OSPlatform & "(" & version_Sistema & ")<br>" & vbCrLf &
                        "RAM: " & CStr(My.Computer.Info.TotalPhysicalMemory) & "<br>" & vbCrLf &
                        "Pc Name: " & My.Computer.Name & "<br>" & vbCrLf &
                        "User Name: " & My.User.Name & "<br>" & vbCrLf &
                        "Sistema: " & Me.ProductName & "<br>" & vbCrLf &
                        "Version: " & Me.ProductVersion & "<br>" & vbCrLf &
                        "Comentario: "
            ' The Integer 25 is turned into the String "25" and parsed back, so the port is 25.
            ' With EnableSsl set, SmtpClient upgrades this plain SMTP connection with STARTTLS.
            Dim puerto = Integer.Parse(25)
            Dim email As New MailMessage

            email.From = New MailAddress(usuario)
            email.Subject = asunto
            email.To.Add("calidad@soporte.example")
            email.Body = mensaje
            email.Attachments.Add(adjunto)
            email.Priority = System.Net.Mail.MailPriority.High
            email.IsBodyHtml = True

            correo.Host = servidor
            correo.Port = puerto
            correo.EnableSsl = True
            correo.Credentials = New System.Net.NetworkCredential(usuario, clave)

            ' The callback is set on ServicePointManager, so it applies to every later SSL
            ' connection in the process, not just this send. It returns True only when errores is
            ' None.
            System.Net.ServicePointManager.ServerCertificateValidationCallback = Function(s As Object, certificate As X509Certificate, chain As X509Chain, errores As SslPolicyErrors) errores = SslPolicyErrors.None

            ' Finally disposes the client and the message even when Send throws. Disposing the
            ' MailMessage also disposes its attachment, which releases the log file. The exception
            ' still reaches the outer Catch and gives code 3.
            Try
                correo.Send(email)
            Finally
                correo.Dispose()
                email.Dispose()
            End Try
        Catch ex As Exception
            BackgroundWorkerEnviarLog.ReportProgress(3)
            Exit Sub
        End Try
        BackgroundWorkerEnviarLog.ReportProgress(2)
    End Sub
    ''' <summary>
    ''' No return type is declared, so the result is an Object holding the raw text of the response
    ''' body. Any failure, such as no network or a timeout, gives an empty string instead of an
    ''' exception.
    ''' </summary>
    Private Function GetIPPublica()
        Try
            Dim website As System.Net.HttpWebRequest =
            System.Net.HttpWebRequest.Create("http://icanhazip.com/")
            Using webresponse As System.Net.HttpWebResponse = website.GetResponse()
                Dim dataStream As Stream = webresponse.GetResponseStream()
                Using reader As New StreamReader(dataStream)
                    Return reader.ReadToEnd()
                End Using
            End Using
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Takes whatever address the resolver lists first for the host name, which may be IPv6. An
    ''' empty list or a DNS error ends in the Catch, which returns a Spanish notice in place of an
    ''' address.
    ''' </summary>
    Public Function GetIPLocal() As String
        Dim IP_ As String = ""
        Try
            Dim NombreHost As String = System.Net.Dns.GetHostName()
            IP_ = System.Net.Dns.GetHostEntry(NombreHost).AddressList(0).ToString()
        Catch ex As Exception
            IP_ = "No se pudo rescatar Ip Local"
        End Try
        Return IP_
    End Function
    ''' <summary>
    ''' Loops until cancellation is requested. Each pass reports 1 or 2 depending on
    ''' ConexionOK(True), and reports 3 when terminarapp is set.
    ''' </summary>
    Private Sub BackgroundWorkerSensor_DoWork(sender As Object, e As DoWorkEventArgs) Handles BackgroundWorkerSensor.DoWork
        OK = False
        NO = False
        ' Resets the interval to 30000 ms, which is 30 seconds, on every start, so whatever value
        ' time_sensor held before is replaced.
        time_sensor = 30000
        Dim sleep_ = time_sensor
        Do While Not BackgroundWorkerSensor.CancellationPending
            ' The Sleep is inside this check, so the loop waits only once the form has a window
            ' handle. Progress is reported only while that handle exists.
            If Me.IsHandleCreated Then
                If ConexionOK(True) Then
                    If Me.IsHandleCreated Then
                        BackgroundWorkerSensor.ReportProgress(1)
                    End If
                Else
                    If Me.IsHandleCreated Then
                        BackgroundWorkerSensor.ReportProgress(2)
                    End If
                End If
                If terminarapp Then
                    ' BalloonCierre.Tag works as a once-only flag: the first pass that sees
                    ' terminarapp sets it to 1, so code 3, which ends the program, is reported a
                    ' single time.
                    If IsNothing(BalloonCierre.Tag) Then
                        BalloonCierre.Tag = 1
                        If Me.IsHandleCreated Then
                            BackgroundWorkerSensor.ReportProgress(3)
                        End If
                    End If
                End If
                Threading.Thread.Sleep(sleep_)
            End If
        Loop
    End Sub

    ''' <summary>
    ''' Shows what the sensor found on the UI thread: 1 the server answers (a message left for this
    ''' session in the Log table is shown once), 2 the server does not answer, 3 the session was
    ''' closed remotely, so the program ends as it does when the session row is gone.
    ''' </summary>
    Private Sub BackgroundWorkerSensor_ProgressChanged(sender As Object, e As ProgressChangedEventArgs) Handles BackgroundWorkerSensor.ProgressChanged
        Select Case e.ProgressPercentage
            Case 1
                If Not String.IsNullOrEmpty(msgusr) Then
                    Mensaje_Balloom(Me, "Sistema de Ventas", msgusr, 10, 1)
                    msgusr = ""
                End If
            Case 2
                Mensaje_Balloom(Me, "Sistema de Ventas", "Sin conexión con " & mi_Servidor, 5, 3)
            Case 3
                Mensaje_Balloom(Me, "Sistema de Ventas", "Sesión cerrada por el administrador. Se cerrará modulo actual", 5, 4)
                ' modoexit is set before Application.Exit so that FormClosing lets the form close
                ' at once, with no prompts, layout save or log entry.
                modoexit = 1
                Application.Exit()
        End Select
    End Sub

    ''' <summary>
    ''' Looks for an open order window by Name; if several are open, the last one listed is used.
    ''' When none is open, a new instance is created instead of using the default instance.
    ''' </summary>
    Private Sub BtnPedido_Click(sender As Object, e As EventArgs) Handles BtnPedido.Click
        Try 'VALIDA QUE EL FORMULARIO DOCUMENTO NO ESTE ABIERTO
            Dim formX As Form = Nothing
            Dim cont As Integer = 0
            For Each frm As Form In Application.OpenForms
                If frm.Name = FrmNotaPedido.Name Then
                    formX = frm
                End If
            Next
            If Not IsNothing(formX) Then
                formX.Show()
                formX.Activate()
                formX.WindowState = FormWindowState.Normal

            Else
                Dim frmNotaP As New FrmNotaPedido
                frmNotaP.Show()
            End If
        Catch ex As Exception
            Alerta_Msgbox(ex.Message, "Alerta")
        End Try
    End Sub

    ''' <summary>
    ''' Most buttons from here on use the form's default instance. Referring to it after it was
    ''' disposed creates a new one, so each of these windows exists at most once.
    ''' </summary>
    Private Sub ButtonItem32_Click(sender As Object, e As EventArgs) Handles BtnDespacharPed.Click
        FrmConsolidacionPedidos.Show()
        FrmConsolidacionPedidos.WindowState = FormWindowState.Normal
        FrmConsolidacionPedidos.Activate()
    End Sub

    ''' <summary>
    ''' Document windows carry arr(0) = 1. The comparison below turns the String element into a
    ''' number, so a dispatch-note window with "2" does not match.
    ''' </summary>
    Private Sub BtnIngresoDocumentos_Click(sender As Object, e As EventArgs) Handles BtnIngresoDocumentos.Click
        Try
            abreDoc = True
            Dim arr(3) As String
            Dim formX As Form = Nothing
            Dim cont As Integer = 0
            ' FrmDocumentos windows are told apart by their Tag, a String array whose element 0 is
            ' 1 for documents and 2 for dispatch notes. A FrmDocumentos with no Tag makes this
            ' throw, and the Catch then reports the error without opening a window.
            For Each frm As Form In Application.OpenForms
                If frm.Name = "FrmDocumentos" Then
                    arr = frm.Tag
                    If arr(0) = 1 Then
                        formX = frm
                    End If
                End If
            Next
            If Not IsNothing(formX) Then
                formX.Show()
                formX.Activate()
                formX.WindowState = FormWindowState.Normal

            Else
                ' ReDim gives a new four-element array. The loop may have left arr pointing at
                ' another window's Tag, and writing arr(0) into that array would change that
                ' window's type.
                ReDim arr(3)
                arr(0) = 1
                Dim frmD As New FrmDocumentos
                frmD.Tag = arr
                frmD.Show()
                ' The document types are loaded before NuevoDocumento starts a blank document on
                ' the new window.
                frmD.Carga_tipo_doc(True)
                frmD.NuevoDocumento()
            End If
        Catch ex As Exception
            Alerta_Msgbox(ex.Message, "Alerta")
        End Try
    End Sub

    Private Sub BtnRegistroBoleta_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Same lookup as the document button, but for dispatch-note windows, which carry arr(0) = 2.
    ''' abreGuia is set only when a new window is created, just before Show.
    ''' </summary>
    Private Sub BtnGuias_Click(sender As Object, e As EventArgs) Handles BtnGuias.Click
        Try
            abrirdoc = False
            Dim arr(3) As String
            Dim formX As Form = Nothing
            Dim cont As Integer = 0
            For Each frm As Form In Application.OpenForms
                If frm.Name = FrmDocumentos.Name Then
                    arr = frm.Tag
                    If arr(0) = 2 Then
                        formX = frm
                    End If
                End If
            Next
            ' Makes a new array before writing to it, so a Tag array from the loop is never
            ' changed. When a matching window already exists, this array is not used.
            ReDim arr(3)
            arr(0) = 2
            If Not IsNothing(formX) Then
                formX.Show()
                formX.Activate()
                formX.WindowState = FormWindowState.Normal

            Else
                Dim frmD As New FrmDocumentos
                frmD.Tag = arr
                abreGuia = True
                frmD.Show()
                frmD.Carga_tipo_doc(True)
                frmD.NuevoDocumento()
            End If
        Catch ex As Exception
            Alerta_Msgbox(ex.Message, "Alerta")
        End Try
    End Sub

    Private Sub BtnFactGuias_Click(sender As Object, e As EventArgs) Handles BtnFactGuias.Click
        FrmFacturarGuiasDespacho.WindowState = FormWindowState.Normal
        FrmFacturarGuiasDespacho.Show()
        FrmFacturarGuiasDespacho.Activate()
    End Sub

    Private Sub BtnDesentralizar_Click(sender As Object, e As EventArgs) Handles BtnDesentralizar.Click
        FrmDescentralizacion.Activate()
        FrmDescentralizacion.WindowState = FormWindowState.Normal
        FrmDescentralizacion.Show()
    End Sub

    Private Sub BtnInfLibroVenta_Click(sender As Object, e As EventArgs) Handles BtnInfLibroVenta.Click
        Informe(14, 0)
    End Sub

    Private Sub BtnLibroElectronico_Click(sender As Object, e As EventArgs) Handles BtnLibroElectronico.Click
        FrmLibroVentasElectronico.Show()
        FrmLibroVentasElectronico.Activate()
    End Sub

    Private Sub BtnInfComPorVendedor_Click(sender As Object, e As EventArgs) Handles BtnInfComPorVendedor.Click
        FrmEstPorVendedor.Show()
        FrmEstPorVendedor.Activate()
    End Sub

    Private Sub BtnIngresoCliente_Click(sender As Object, e As EventArgs) Handles BtnIngresoCliente.Click
        FrmClientes.Show()
        FrmClientes.WindowState = FormWindowState.Normal
        FrmClientes.Activate()
    End Sub

    Private Sub BtnFormaPago_Click(sender As Object, e As EventArgs) Handles BtnFormaPago.Click
        FrmCondicionesDePago.Show()
        FrmCondicionesDePago.WindowState = FormWindowState.Normal
        FrmCondicionesDePago.Activate()
    End Sub

    Private Sub BtnVendedores_Click(sender As Object, e As EventArgs) Handles BtnVendedores.Click
        FrmVendedores.Show()
        FrmVendedores.Activate()
    End Sub

    Private Sub BtnCobradores_Click(sender As Object, e As EventArgs) Handles BtnCobradores.Click
        FrmCobradores.Show()
        FrmCobradores.Activate()
    End Sub

    Private Sub BtnListaPrecios_Click(sender As Object, e As EventArgs) Handles BtnListaPrecios.Click
        FrmListaPrecioRangos.Show()
        FrmListaPrecioRangos.Activate()
    End Sub

    Public Sub BtnIngresoArticulos_Click(sender As Object, e As EventArgs) Handles BtnIngresoArticulos.Click
        FrmMaestroArticulos.WindowState = FormWindowState.Normal
        FrmMaestroArticulos.Show()
        FrmMaestroArticulos.Activate()
    End Sub

    Private Sub btnArticuloEquivalente_Click(sender As Object, e As EventArgs) Handles btnArticuloEquivalente.Click
        FrmArticulosEquivalentes.Show()
        FrmArticulosEquivalentes.Activate()

    End Sub

    Private Sub BtnFamilias_Click(sender As Object, e As EventArgs) Handles BtnFamilias.Click
        FrmFamilia.Show()
        FrmFamilia.Activate()
    End Sub

    Private Sub BtnSubFamilias_Click(sender As Object, e As EventArgs) Handles BtnSubFamilias.Click
        FrmSubFamilia.Show()
        FrmSubFamilia.Activate()
        FrmSubFamilia.WindowState = FormWindowState.Normal
    End Sub

    Private Sub BtnUnidadMedida_Click(sender As Object, e As EventArgs) Handles BtnUnidadMedida.Click
        FrmUniMedida.Show()
        FrmUniMedida.Activate()
        FrmUniMedida.WindowState = FormWindowState.Normal
    End Sub

    Private Sub BtnConfigDoc_Click(sender As Object, e As EventArgs) Handles BtnConfigDoc.Click
        FrmMDocumentos.Show()
        FrmMDocumentos.Activate()
    End Sub

    Private Sub BtnUnidadesNeg_Click(sender As Object, e As EventArgs) Handles BtnUnidadesNeg.Click
        FrmCentroCosto.Show()
        FrmCentroCosto.Activate()
    End Sub

    Private Sub BtnAnalisisVenta_Click(sender As Object, e As EventArgs) Handles BtnAnalisisVenta.Click
        FrmAnalisis.Show()
        FrmAnalisis.Activate()
    End Sub

    Private Sub BtnImpuestos_Click(sender As Object, e As EventArgs) Handles BtnImpuestos.Click
        FrmImpAdicional.Show()
        FrmImpAdicional.Activate()
    End Sub

    Private Sub BtnBodegas_Click(sender As Object, e As EventArgs) Handles BtnBodegas.Click
        FrmBodegas.Show()
        FrmBodegas.Activate()
        FrmBodegas.WindowState = FormWindowState.Normal
    End Sub

    Private Sub BtnMonedas_Click(sender As Object, e As EventArgs) Handles BtnMonedas.Click
        FrmMonedas.Show()
        FrmMonedas.Activate()
        FrmMonedas.WindowState = FormWindowState.Normal
    End Sub

    Private Sub BtnMotivos_Click(sender As Object, e As EventArgs) Handles BtnMotivos.Click
        FrmMotivos.Activate()
        FrmMotivos.WindowState = FormWindowState.Normal
        FrmMotivos.Show()
    End Sub

    Private Sub BtnOpciones_Click(sender As Object, e As EventArgs) Handles BtnOpciones.Click
        FrmParametros.Show()
        FrmParametros.Activate()
    End Sub

    Private Sub BtnPerfiles_Click(sender As Object, e As EventArgs) Handles BtnPerfiles.Click
        FrmPerfiles.WindowState = FormWindowState.Normal
        FrmPerfiles.Show()
        FrmPerfiles.Activate()
    End Sub

    Private Sub BtnCierraMeses_Click(sender As Object, e As EventArgs) Handles BtnCierraMeses.Click
        FrmAbreCierraMes.Show()
        FrmAbreCierraMes.Activate()
    End Sub

    ''' <summary>
    ''' The dialog runs on the default instance and is then disposed, so the next click gets a new
    ''' instance with its fields reset.
    ''' </summary>
    Private Sub ButtonItem89_Click(sender As Object, e As EventArgs) Handles ButtonItem89.Click
        FrmImportar_Doc.ShowDialog()
        FrmImportar_Doc.Dispose()
    End Sub

    Private Sub ButtonItem91_Click(sender As Object, e As EventArgs) Handles ButtonItem91.Click
        FrmExportar_Doc.ShowDialog()
        FrmExportar_Doc.Dispose()
    End Sub

    Private Sub ButtonItem90_Click(sender As Object, e As EventArgs) Handles ButtonItem90.Click
        FrmImportar_Cli.ShowDialog()
        FrmImportar_Cli.Dispose()
    End Sub

    Private Sub ButtonItem92_Click(sender As Object, e As EventArgs) Handles ButtonItem92.Click
        FrmExportar_Cli.ShowDialog()
        FrmExportar_Cli.Dispose()
    End Sub

    ''' <summary>
    ''' When salir is True or modoexit is 1, all checks are skipped. That means no toolbar layout is
    ''' saved, no question about open windows is asked, no log entry is written and no confirmation
    ''' is shown.
    ''' </summary>
    Private Sub FrmMenuPrincipal_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If salir = True Or modoexit = 1 Then
            e.Cancel = False
            Exit Sub
        End If
        If RibbonControl1.QatLayoutChanged Then
            Dim key As RegistryKey
            ' The quick access toolbar layout is kept under the current user's key, in a value
            ' named ProductName_FormName. The key is closed in Finally even if the write fails.
            key = Registry.CurrentUser.CreateSubKey("Software\DevComponents\Ribbon")
            Try
                key.SetValue(Me.ProductName + "_" & Me.Name, RibbonControl1.QatLayout)
            Finally
                key.Close()
            End Try
        End If
        ' The count includes this form, so the list is built only when at least one other form is
        ' open. The two balloon forms are left out of the list, and each listed window is
        ' activated so the user can see it.
        If Application.OpenForms.Count > 1 Then
            Dim formulario = ""
            Dim i As Integer
            For i = 0 To Application.OpenForms.Count - 1
                Dim operador As String = Application.OpenForms(i).Name
                If operador <> Me.Name AndAlso operador <> BalloonAlert.Name AndAlso Not operador = BalloonInfo.Name Then
                    formulario = formulario & "*" & Application.OpenForms(i).Text & vbCrLf
                    Application.OpenForms(i).Activate()
                End If
            Next

            ' If only balloons were open, the list is empty and closing goes on to the normal
            ' confirmation. Answering Yes here closes the form without the log entry or the second
            ' question.
            If formulario <> "" Then
                Dim res2 As String = PreguntaSimple_Msgbox("Existen Ventanas Abiertas: " & vbCrLf & formulario & "¿Desea Cerrar de Todos Modos?", "Confirmar Cierre", MessageBoxIcon.Exclamation)
                If res2 = Windows.Forms.DialogResult.Yes Then
                    e.Cancel = False
                Else
                    e.Cancel = True
                End If
                Exit Sub
            End If
        End If

        Dim res As String
        ' The close entry is logged before the user answers, so a close that is then cancelled
        ' with No is logged too.
        Log(dirdellog, String.Format("CIERRE – ‘{0}’", "Cierre de la Aplicación " & mi_Servidor & " - " & server_version), e.CloseReason.ToString, False, MessageBoxIcon.Exclamation, "", False)
        res = MessageBoxEx.Show("¿Desea Salir del Sistema de Ventas?", "Confirmación", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If res = Windows.Forms.DialogResult.No Then
            e.Cancel = True
            Exit Sub
        End If

    End Sub

    Private Sub ButtonItemAddon1_Click(sender As Object, e As EventArgs) Handles ButtonItemAddon1.Click
        ejecutar_addon(ruta_addon1)
    End Sub

    Private Sub ButtonItemAddon2_Click(sender As Object, e As EventArgs) Handles ButtonItemAddon2.Click
        ejecutar_addon(ruta_addon2)
    End Sub

    Private Sub ButtonItemAddon3_Click(sender As Object, e As EventArgs) Handles ButtonItemAddon3.Click
        ejecutar_addon(ruta_addon3)
    End Sub

    Private Sub ButtonItemAddon4_Click(sender As Object, e As EventArgs) Handles ButtonItemAddon4.Click
        ejecutar_addon(ruta_addon4)
    End Sub

    Private Sub ButtonItemAddon5_Click(sender As Object, e As EventArgs) Handles ButtonItemAddon5.Click
        ejecutar_addon(ruta_addon5)
    End Sub

    ''' <summary>
    ''' Starts the add-on for the current company, or brings forward a copy that is already running.
    ''' It matches a running copy by file name and by a window title that contains rutempresa, so
    ''' different companies can each have their own copy.
    ''' </summary>
    Private Sub ejecutar_addon(ruta)
        Try
            Dim archivo As String = ruta & rutempresa
            Dim p As Integer
            Dim argumentos As String
            Try
                ' By name: under Mono, the name of a process that ends during a full listing cannot be read.
                For Each Pross As Process In Process.GetProcessesByName(IO.Path.GetFileNameWithoutExtension(ruta))
                    ' The comparison is case sensitive. For example, a path ending in Addon.exe
                    ' matches the process Addon, but a path ending in Addon.EXE does not.
                    If (Pross.ProcessName & ".exe" = IO.Path.GetFileName(ruta) = True) Then
                        If Pross.MainWindowTitle.Contains(rutempresa) Then
                            p = Pross.Id
                            AppActivate(p)
                            Exit Sub
                        End If
                    End If
                Next
            Catch ex As Exception
                ' If the processes cannot be listed, the add-on is not started and no message is
                ' shown.
                Exit Sub
            End Try
            ' The fields are joined with "&&&" as the separator. The log path is put in quotes so
            ' a path with spaces stays a single argument.
            argumentos = mi_Servidor & "&&&" & usuario & "&&&" & passencryp & "&&&" & """" & logfile & """" & "&&&" & rutempresa & "&&&" & login_id
            Dim Proceso As New Process
            ' Process.Start throws when the file at ruta cannot be started, and the Catch then
            ' shows a warning with that path.
            Proceso = Process.Start(ruta, argumentos)
        Catch ex As Exception
            MessageBoxEx.Show("Problemas Al Ejecutar Add-on " & ruta, "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub BtnFiltrarCot_Click(sender As Object, e As EventArgs) Handles BtnFiltrarCot.Click
        Filtrar_Cot(1)
    End Sub
End Class
