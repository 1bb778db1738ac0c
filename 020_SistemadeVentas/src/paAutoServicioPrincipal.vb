' Main self-service view: it applies the given appearance colors, shows a running day and time
' clock, and raises NotificarTermino when its button is clicked. The clock is a background task
' that is created but not started; IniciarReloj starts it at most once. ActivarVista and Limpiar
' set and reset the shared Propiedades state that the view exposes through IAutoServicioVista.
Imports System.Threading
Imports System.Threading.Tasks
Imports DevComponents.DotNetBar.Controls

Public Class paAutoServicioPrincipal
    Implements IAutoServicioVista

#Region "Declaraciones"
    Private _CancellationTokenSource As CancellationTokenSource = New CancellationTokenSource()
    Private _cancellationToken As CancellationToken
    Public Property Propiedades As IAutoServicioVistaPropiedades Implements IAutoServicioVista.Propiedades
    ''' <summary>
    ''' Cold task: it does not run until IniciarReloj calls Start. The loop checks the token field
    ''' on every pass, and the constructor fills that field from _CancellationTokenSource.
    ''' </summary>
    Private RefreshTimeTask As Task = New Task(Sub()
                                                   Try
                                                       While Not _cancellationToken.IsCancellationRequested
                                                           Dim Dia As String = DateAndTime.Now.ToString("dddd", System.Globalization.CultureInfo.CreateSpecificCulture("es-US")).ToUpper()
                                                           ' "hh" gives a 12-hour clock with no AM/PM mark, so
                                                           ' 15:04:09 shows as "03:04:09".
                                                           Dim Hora = DateAndTime.Now.ToString("hh:mm:ss", System.Globalization.CultureInfo.CreateSpecificCulture("es-US"))
                                                           ' Invoke runs the label updates on the UI thread. If
                                                           ' the form can no longer be invoked, the exception
                                                           ' is caught below and the loop ends.
                                                           Me.Invoke(Sub()
                                                                         ' The day name is uppercased and then only its first
                                                                         ' character is kept upper, so "miércoles" becomes
                                                                         ' "Miércoles,".
                                                                         lblDia.Text = Dia.Chars(0) & Dia.Substring(1).ToLower & ","
                                                                         lblHora.Text = Hora
                                                                     End Sub)
                                                           ' A half-second pause keeps the seconds shown close
                                                           ' to the real time.
                                                           Thread.Sleep(500)
                                                       End While
                                                   Catch ex As Exception
                                                       Console.WriteLine("RefreshTimeTask(100): " & ex.Message)
                                                   End Try

                                               End Sub, _cancellationToken)

#End Region


    Public Sub New(apariencia As AutoServicioVistaApariencia)
        InitializeComponent()
        Propiedades = New ClsAutoServicioVistaPropiedades(Me, New AutoServicioVistaManifiesto() With {
                                                                .Id = AutoServicioConstantes.EnumIdVista.VISTA_PRINCIPAL,
                                                                .FlujoAlternativo = False,
                                                                .Nombre = "VistaPrincipal",
                                                                .TiempoActividad = -1
                                                            }, apariencia)
        ' This must run before the clock task starts, because the loop reads this field.
        _cancellationToken = _CancellationTokenSource.Token

        'Se define apariencia general
        Propiedades.VistaApariencia = apariencia
        PrixusRoundedButton1.BackColor = apariencia.ButtonBackColor
        PrixusRoundedButton1.TextColor = apariencia.ButtonTextColor
        lblTitulo.ForeColor = apariencia.TextColor
        lblSubTitulo.ForeColor = apariencia.TextColor
        lblHora.ForeColor = apariencia.TextColor
        lblDia.ForeColor = apariencia.TextColor
        Me.BackColor = Color.Transparent
    End Sub

    Public Event NotificarTermino As IAutoServicioVista.NotificarTerminoEventHandler Implements IAutoServicioVista.NotificarTermino

    Public Sub IniciarReloj()
        ' Calling Start on a task that has already started throws, so repeated calls here do
        ' nothing after the first.
        If RefreshTimeTask.Status = TaskStatus.Created Then
            RefreshTimeTask.Start()
        End If
    End Sub

    Private Sub PrixusRoundedButton1_Click(sender As Object, e As EventArgs) Handles PrixusRoundedButton1.Click
        RaiseEvent NotificarTermino(Me)
    End Sub

    Public Async Function Limpiar() As Task Implements IAutoServicioVista.Limpiar
        ' Clears errors and puts the state and post-action back to NINGUNO. The method has nothing
        ' to await and completes synchronously.
        Propiedades.Errores = New List(Of String)
        Propiedades.Estado = AutoServicioConstantes.EnumEstado.NINGUNO
        Propiedades.PostAccion = AutoServicioConstantes.EnumPostAccion.NINGUNO
        Await Task.CompletedTask
    End Function

    Public Async Function ActivarVista() As Task Implements IAutoServicioVista.ActivarVista
        Propiedades.MomentoActivacion = DateAndTime.Now
        Propiedades.Estado = AutoServicioConstantes.EnumEstado.INICIALIZADO
        ' The clock is started here only while a debugger is attached. Otherwise something must
        ' call IniciarReloj.
        If Debugger.IsAttached Then
            IniciarReloj()
        End If
        Await Task.CompletedTask
    End Function
End Class
