' Sets up the main menu form's error handling, regional-format check and database connection
' string. The constructor hooks UI-thread and AppDomain exception events before building the
' controls, so failures that occur later are routed to Elog. ValidaCulture requires Spanish
' (Chile) regional settings with matching separators and reports the first mismatch through
' Alerta_Msgbox. ObtenerCadenaConexion builds a SQL Server connection string from the DTE_PRIXUS
' section of the INI file named by dirini. The fields hold per-form state for background workers,
' grid filters and datasets, exports, tooltips and report printing.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Globalization
Imports System.IO.Ports
Imports System.Linq
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.Security.Cryptography
Imports System.Threading
Imports System.Web.Script.Serialization
Imports ClosedXML.Excel
Imports DevComponents.DotNetBar
Imports ExternalClass
Imports Microsoft.PointOfService
Imports Newtonsoft.Json
Imports Prixus.Aws
Imports PrixusAyudantes
Imports PrixusControles.mvClases
Imports PrixusUtiles
Imports Sistema_de_Ventas.BDHelper
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Dictionary

Partial Public Class FrmMenuPrincipal
    Inherits Office2007RibbonForm

    Dim oConexión As New ClsConexión
    Dim reiniciar As Boolean = False
    Dim ctl_form As Boolean = True
    Dim guia As Boolean = False
    Public salir As Boolean = False
    Dim gridPedidosPendientes As Boolean = False
    Dim filtro As Dictionary(Of String, String) = New Dictionary(Of String, String)
    Dim omiteControlUsuario As Boolean = False
    Dim cargaLoad As Boolean = False
    Private WithEvents CopiarToolStripMenuItem As ToolStripMenuItem

    ''' <summary>
    ''' Binds RevisarEstadoBackGrounWorker3 to a miFirma delegate when the form is created;
    ''' bgw3Detenido starts True.
    ''' </summary>
    Private miDelegado As New miFirma(AddressOf RevisarEstadoBackGrounWorker3)
    Public bgw3Detenido As Boolean = True

    Dim chek As New DataGridViewCheckBoxColumn
    ''' <summary>
    ''' A VB upper bound of 10 gives 11 slots (0 to 10); filtros, dsgrillas and cmdgrilla are sized
    ''' the same way.
    ''' </summary>
    Dim Workers(10) As BackgroundWorker
    Dim NumWorkers As Object = 0
    Dim filtros(10) As Dictionary(Of String, String)
    Dim dsgrillas(10) As DataSet
    Dim cmdgrilla(10) As SqlCommand
    Dim grillavales As Boolean = False
    Dim bw As New BackgroundWorker
    Dim ExcelList As New List(Of String)
    Dim cancelarExport As Boolean = False
    Dim reporteexport As Integer = 0
    Dim fileexport As New Dictionary(Of String, String)
    Dim toolTip2 As New ToolTip
    Dim toolTip3 As New ToolTip
    Dim stifactura As New StiReport
    Dim dicunineg As New Dictionary(Of Integer, String)
    Dim msg As String = ""
    Dim resppipe As String = ""
    Dim pipeok As Boolean = True
    Dim ordendocumentos As Integer = 1
    Dim ordenboletas As Integer = 1
    Dim saltarfiltrocontrato As Boolean = True
    Dim filtrandoEstacionamiento As Boolean = False


    Public Sub New()
        ' Registered before InitializeComponent, so exceptions raised while the controls are built
        ' are also logged.
        AddHandler System.Windows.Forms.Application.ThreadException, AddressOf Form1_UIThreadException
        ' Add the event handler for handling non-UI thread exceptions to the event.
        AddHandler AppDomain.CurrentDomain.UnhandledException, AddressOf CurrentDomain_UnhandledException

        InitializeComponent()
        If Threading.Thread.CurrentThread.GetApartmentState() <> Threading.ApartmentState.STA Then Threading.Thread.CurrentThread.SetApartmentState(Threading.ApartmentState.STA)
        SuperTabControl1.TabLayoutType = DevComponents.DotNetBar.eSuperTabLayoutType.SingleLine

        Dim eh As New ExceptionHandler()
        ' Application.ThreadException now has two handlers, and both run for each UI-thread
        ' exception: Form1_UIThreadException and this ExceptionHandler instance.
        AddHandler System.Windows.Forms.Application.ThreadException, AddressOf eh.OnThreadException
    End Sub


    Private Shared Sub Form1_UIThreadException(sender As Object, t As ThreadExceptionEventArgs)
        Try
            ' If the first Elog throws, the Catch tries once more with a "Fatal" prefix and then
            ' ends the application.
            Elog("Windows Forms Error (77): " + t.Exception.Message + vbLf & vbLf & "Stack Trace:" + vbLf + t.Exception.StackTrace)
        Catch
            Try
                Elog("Fatal Windows Forms Error (80): " + t.Exception.Message + vbLf & vbLf & "Stack Trace:" + vbLf + t.Exception.StackTrace)
            Finally
                ' Exit sits in Finally, so the application closes even when the second Elog also
                ' throws.
                System.Windows.Forms.Application.Exit()
            End Try
        End Try
    End Sub

    ' NOTE: This exception cannot be kept from terminating the application - it can only
    ' log the event.
    Private Shared Sub CurrentDomain_UnhandledException(sender As Object, e As UnhandledExceptionEventArgs)
        Try
            Dim ex As Exception

            ' If ExceptionObject is not an Exception, the cast throws and the Catch logs the cast
            ' error instead.
            ex = DirectCast(e.ExceptionObject, Exception)
            Dim errorMsg As String = "Un error de aplicación ha ocurrido (91):" + vbLf & vbLf
            Elog(errorMsg + ex.Message + vbLf & vbLf & "Stack Trace:" + vbLf + ex.StackTrace)

        Catch exc As Exception
            Try
                Elog("Fatal Non-UI ErrorReason: " + exc.Message)
            Finally
                Application.Exit()
            End Try
        End Try
    End Sub

    Private Function ValidaCulture() As Boolean
        Dim flag As Boolean = False

        Dim objCultureInfo As CultureInfo = Threading.Thread.CurrentThread.CurrentCulture

        ' Both sides are upper-cased, so the name comparison ignores case; any culture other than
        ' es-CL fails here.
        If Not objCultureInfo.Name.ToUpper = "es-CL".ToUpper Then
            Alerta_Msgbox("Debe Establecer Formato Regional en Español(Chile)", "Alerta")
            Return flag
        ElseIf objCultureInfo.NumberFormat.CurrencyDecimalSeparator <> "," Then
            Alerta_Msgbox("Separador Decimal de Número debe ser ',' ", "Alerta")
            Return flag
        ElseIf objCultureInfo.NumberFormat.CurrencyGroupSeparator <> "." Then
            Alerta_Msgbox("Separador Grupo de Número debe ser '.' ", "Alerta")
            Return flag
        ElseIf objCultureInfo.NumberFormat.NumberDecimalSeparator <> "," Then
            Alerta_Msgbox("Separador Decimal de Moneda debe ser ',' ", "Alerta")
            Return flag
        ElseIf objCultureInfo.NumberFormat.NumberGroupSeparator <> "." Then
            Alerta_Msgbox("Separador Grupo de Moneda debe ser '.' ", "Alerta")
            Return flag
        End If
        ' Reached only when the culture name and all four separator checks pass; each failing
        ' branch returns False after one alert.
        flag = True
        Return flag
    End Function

    Public Function ObtenerCadenaConexion() As String
        Dim CadenaConexion As String
        Dim instancia As String
        Dim usuario As String
        Dim password As String
        Dim base As String
        Try
            Dim cini As CIniClass = New CIniClass()
            cini.Archivo = dirini
            ' The four reads use an empty default, so a missing INI key gives an empty value that
            ' the next check rejects.
            instancia = cini.LeeIni("DTE_PRIXUS", "INSTANCIA", "")
            usuario = cini.LeeIni("DTE_PRIXUS", "USUARIO", "")
            password = cini.LeeIni("DTE_PRIXUS", "CONTRASENA", "")
            base = cini.LeeIni("DTE_PRIXUS", "RUTEMPRESA", "")
            ' Or (not OrElse) evaluates all four tests; an empty or blank server, user, database
            ' suffix or password gives String.Empty instead of a partial string.
            If String.IsNullOrEmpty(instancia.Trim()) Or
                String.IsNullOrEmpty(usuario.Trim()) Or
                String.IsNullOrEmpty(base.Trim()) Or
                String.IsNullOrEmpty(password.Trim()) Then
                Return String.Empty
            End If
            ' For example, INSTANCIA " SRV " and RUTEMPRESA "123" give "Data Source=SRV;Initial
            ' Catalog=Prixus_123;…;Connect Timeout=50". base is not trimmed, unlike the other
            ' values.
            CadenaConexion = "Data Source=" & instancia.Trim() & ";" &
                               "Initial Catalog=Prixus_" & base & ";" &
                               "Persist Security Info=False;" &
                               "User ID=" & usuario.Trim() & ";" &
                               "Password=" & password.Trim() & ";Connect Timeout=50"
            Return CadenaConexion
        Catch ex As Exception
            ' Any exception while reading the INI or building the string also yields String.Empty,
            ' the same result as missing settings.
            Return String.Empty
        End Try
    End Function

End Class
