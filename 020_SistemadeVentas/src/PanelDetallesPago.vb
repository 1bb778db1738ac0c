''' <summary>
''' Shows the payment summary for one parking ticket. Actualizar fills in the ticket code, plate and
''' entry time. Setting the entry time stamps the exit as the current time, clamps the stay between
''' the minimum and maximum minutes, splits it into hours, minutes and seconds, and charges whole
''' minutes at the per-minute rate. The rate and limits come from the constructor and must be set
''' before Actualizar, because that calculation reads them.
''' </summary>
Public Class PanelDetallesPago


    Private _ingreso As Date = Nothing
    Private _precioPorMinuto As Double = 0

    Private _montoTotal As Decimal
    Private _tiempoEstadiaSegundos As Long ' Almacena el tiempo por segundos
    Private _salida As Date

    Private Property TiempoMinimoMinutos As Integer
    Private Property TiempoMaximoMinutos As Integer

    Public Property CodigoEstacionamiento As String
        Get
            ' Strips the prefix that the setter adds, so the getter returns the trimmed code.
            Return Me.lblCodVale.Text.Replace("Ticket N° ", "")
        End Get
        Set
            Me.lblCodVale.Text = "Ticket N° " + Value.Trim
        End Set
    End Property

    Private Property Patente As String
        Get
            Return Me.txtPatente.Text
        End Get
        Set
            Me.txtPatente.Text = Value.Trim
        End Set
    End Property

    Private Property Ingreso As Date
        Get
            Return _ingreso
        End Get
        Set(value As Date)
            _ingreso = value

            'Obtenemos segundos de estadia y horarios de salida
            _salida = Now

            ' Each call re-stamps Salida with Now, so the stay is measured up to the moment the
            ' panel is refreshed.
            _tiempoEstadiaSegundos = DateDiff(DateInterval.Second, value, _salida)

            'Si no completan el tiempo minimo de estadia
            If (_tiempoEstadiaSegundos < (TiempoMinimoMinutos * 60)) Then
                ' With the default limits, a 5-minute stay is billed as 840 seconds.
                _tiempoEstadiaSegundos = (TiempoMinimoMinutos * 60)
            End If

            'Si excede el tiempo maximo de estadia
            If (_tiempoEstadiaSegundos > (TiempoMaximoMinutos * 60)) Then
                ' A 9-hour stay is capped at 25200 seconds. If the minimum exceeds the maximum,
                ' the maximum wins because it is checked last.
                _tiempoEstadiaSegundos = (TiempoMaximoMinutos * 60)
            End If

            'Establecemos estadia
            Dim horas As Integer = CInt(_tiempoEstadiaSegundos \ 3600)
            Dim minutos As Integer = CInt((_tiempoEstadiaSegundos - (horas * 3600)) \ 60)
            ' For example, 3725 seconds gives 1 hour, 2 minutes and 5 seconds.
            Dim segundos As Integer = CInt(_tiempoEstadiaSegundos - ((horas * 3600) + (minutos * 60)))

            'Establecemos monto total
            _montoTotal = (_tiempoEstadiaSegundos \ 60) * Me.PrecioPorMinuto

            'Ingreso
            Me.txtIngreso.Text = "Ingreso " & value.ToString("hh:mm tt")
            Me.txtEstadiaHora.Text = horas.ToString
            Me.txtEstadiaMinutos.Text = minutos.ToString
            Me.txtEstadiaSegundos.Text = segundos.ToString
            ' Leftover seconds are not charged, so 3725 seconds bills 62 minutes; at 1.5 per
            ' minute this shows $93.00.
            Me.txtTotalPagar.Text = "$" & _montoTotal.ToString("N2")
        End Set
    End Property

    Public ReadOnly Property MontoTotal As Decimal
        Get
            Return _montoTotal
        End Get
    End Property

    Public ReadOnly Property Salida As Date
        Get
            Return _salida
        End Get
    End Property

    Public ReadOnly Property EstadiaMinutos As Integer
        Get
            ' This is the same whole-minute count used for the charge.
            Dim minutos As Short = CInt(_tiempoEstadiaSegundos \ 60)
            Return minutos
        End Get
    End Property

    Private Property PrecioPorMinuto As Double
        Get
            Return _precioPorMinuto
        End Get
        Set(value As Double)
            _precioPorMinuto = value

            Me.txtTarifa.Text = String.Format("${0} Por minuto", _precioPorMinuto)
        End Set
    End Property

    Public Sub New(name As String, precioPorMinuto As Double, Optional tiempoMinimoMinutos As Integer = 14,
                   Optional tiempoMaximoMinutos As Integer = 420)
        InitializeComponent()

        Me.Name = name
        ' Setting this property also writes the tariff label.
        Me.PrecioPorMinuto = precioPorMinuto
        Me.TiempoMinimoMinutos = tiempoMinimoMinutos
        Me.TiempoMaximoMinutos = tiempoMaximoMinutos
    End Sub

    Public Sub Actualizar(codEstacionamiento As String, patente As String, ingreso As DateTime)
        Me.CodigoEstacionamiento = codEstacionamiento
        Me.Patente = patente
        Me.Ingreso = ingreso
    End Sub

    Public Sub Inicializar()
        Me.Dock = DockStyle.Fill
    End Sub

    Property IsHide As Boolean = False
    ''' <summary>
    ''' If bool is true, the base Hide runs; otherwise Show runs. IsHide keeps the last requested
    ''' state.
    ''' </summary>
    Public Sub Hide(bool As Boolean)
        If (bool) Then
            MyBase.Hide()
        Else
            Me.Show()
        End If

        Me.IsHide = bool
    End Sub

End Class
