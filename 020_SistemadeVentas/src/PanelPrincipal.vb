' Displays a business name, address, per-minute rate, two calendar lines and a live clock.
' Inicializar fills the labels through the properties, starts a background task that refreshes the
' clock label every second through Invoke, and docks the control to fill its parent. The Hide
' overload records the visibility it applies in IsHide.
Imports System.Text.RegularExpressions
Imports System.Threading

Public Class PanelPrincipal
    Public Property TableLayoutPanelRoot As TableLayoutPanel
        Get
            Return tlpaRoot
        End Get
        Set(tlpa As TableLayoutPanel)
            tlpaRoot = tlpa
        End Set
    End Property

    Public Property RazonSocial As String
        Get
            ' The getter upper-cases the text, so setting "Tienda Sur" reads back as "TIENDA SUR"
            ' while the label keeps its casing.
            Return lblRazonSocial.Text.ToUpper
        End Get
        Set(razonSocial As String)
            lblRazonSocial.Text = razonSocial.ToString
        End Set
    End Property

    Public Property Direccion As String
        Get
            Return lblDireccion.Text
        End Get
        Set(direccion As String)
            lblDireccion.Text = direccion
        End Set
    End Property

    Public Property PrecioPorMinuto As String
        Get
            ' Only the leading digits are returned. "15 pesos por minuto" yields "15", a set value
            ' of "2.5" reads back as "2", and text not starting with a digit yields an empty
            ' string.
            Return Regex.Match(lblTarifa.Text, "\d*").Value
        End Get
        Set(value As String)
            lblTarifa.Text = value & " pesos por minuto"
        End Set
    End Property

    Public Property CalendarioLinea1 As String
        Get
            Return lblCalendarioLinea1.Text
        End Get
        Set(value As String)
            lblCalendarioLinea1.Text = value
        End Set
    End Property

    Public Property CalendarioLinea2 As String
        Get
            Return lblCalendarioLinea2.Text
        End Get
        Set(value As String)
            lblCalendarioLinea2.Text = value
        End Set
    End Property

    Private cancellationTokenSource As New CancellationTokenSource
    Private cancellationToken As CancellationToken

    Public Sub New(name As String)
        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Me.Name = name
        cancellationToken = cancellationTokenSource.Token
    End Sub
    ''' <summary>
    ''' Call this once per instance, because it starts the clock task and a Task can be started only
    ''' once.
    ''' </summary>
    Public Sub Inicializar(razonSocial As String, direccion As String, tarifa As String, calendarioLinea1 As String, calendarioLinea2 As String)
        Me.RazonSocial = razonSocial
        Me.Direccion = direccion
        Me.PrecioPorMinuto = tarifa
        Me.CalendarioLinea1 = calendarioLinea1
        Me.CalendarioLinea2 = calendarioLinea2
        Me.IniciarReloj()
        Me.Dock = DockStyle.Fill
    End Sub

    Private RefreshTimeTask As New Task(Sub()
                                            Try
                                                Do While True
                                                    ' The task runs off the UI thread, so the label
                                                    ' update is marshalled to the control's thread.
                                                    Invoke(New UpdateUI(
                                                           Sub()
                                                               lblHoraActual.Text = Now.ToString("ddd HH:mm:ss")
                                                           End Sub))
                                                    Threading.Thread.Sleep(1000)
                                                Loop
                                            Catch ex As Exception
                                                Console.WriteLine("RefreshTimeTask(100): " & ex.Message)
                                            End Try
                                        End Sub, cancellationToken)

    Public Sub IniciarReloj()
        RefreshTimeTask.Start()
    End Sub
    Public Property IsHide As Boolean = False

    Public Overloads Sub Hide([bool] As Boolean)
        If [bool] = True Then
            MyBase.Hide()
        Else
            Show()
        End If
        ' Direct calls to the base Hide or Show leave IsHide unchanged.
        IsHide = [bool]
    End Sub
End Class
