Imports DevComponents.DotNetBar
Imports Newtonsoft.Json.Linq
Imports PrixusUtiles
Partial Public Class FrmClientes
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    'Requerido por el Diseñador de Windows Forms

    'Tienen otro valor cuando el formulario es llamado desde FrmAnularCuotas
    Public origen As Integer = 0

    Dim oConexión As New ClsConexión

    Dim Cls_Utiles As New Cls_Utiles

    Dim nuevo As Boolean = True

    'Determina si es cliente/proveedor (1), deudor/prestador (2) o trabajador (4)
    Dim tipo As Integer = 1

    'Para saber si es llamado desde frmVales o es un vale manual
    Public desdevale As Boolean = False

    'Pais de la distribuidora
    Dim cultura As Globalization.CultureInfo = Globalization.CultureInfo.CurrentCulture
    ''' <summary>
    ''' Field initializers run in declaration order, so cultura must stay above this line.
    ''' EnglishName gives language and country, e.g. "Spanish (Chile)" for es-CL, not the country
    ''' alone.
    ''' </summary>
    Dim pais As String = cultura.EnglishName

    Dim unPanama As New ClsPanama(StrCon)

    'Para llevar nota de los tipos de cliente y de persona dependiendo del país
    Dim tipoCliente As New Dictionary(Of Integer, String)
    Dim tipoPersona As New Dictionary(Of Integer, String)

    'Se guardan los rut consultados en dte para no tener que volver a consultarlos.
    Dim rutConsultado As String = ""

    'Permite determinar si se están cargando combos, para evitar eventos que se puedan disparar durante esa carga
    Dim cargandoCombos As Boolean = False

    ''' <summary>
    ''' Field initializers have already run here, so handlers fired during InitializeComponent see
    ''' the culture and dictionaries.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing when the designer adds no components.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
