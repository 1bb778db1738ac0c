Public Class AutoServicioCaptadoraValeValidadorPuertoSalida
    Implements IAutoServicioVistaPuertoSalidaValidador(Of AutoServicioCapturadoraValeOutput)

    Private ReadOnly dalValeExiste As AutoServicioDalValeExiste
    Private ReadOnly dalValeEstado As AutoServicioDalValeEstado

    Public Sub New(dalValeExiste As AutoServicioDalValeExiste, dalValeEstado As AutoServicioDalValeEstado)
        Me.dalValeExiste = dalValeExiste
        Me.dalValeEstado = dalValeEstado
    End Sub

    ''' <summary>
    ''' Returns error messages, and an empty list means the voucher is valid. Each database stage
    ''' runs only if every earlier stage added nothing.
    ''' </summary>
    Public Async Function ValidarDatosSalida(puertoSalida As IAutoServicioVistaPuertoSalida(Of AutoServicioCapturadoraValeOutput)) As Task(Of List(Of String)) Implements IAutoServicioVistaPuertoSalidaValidador(Of AutoServicioCapturadoraValeOutput).ValidarDatosSalida
        Dim respuesta = New List(Of String)

        If IsNothing(puertoSalida.DatosSalida) _
                OrElse IsNothing(puertoSalida.DatosSalida.CodigoBarra) Then
            respuesta.Add("Error de lectura. Lectura vacía. Por favor, intente nuevamente.")
        Else

            If String.IsNullOrWhiteSpace(puertoSalida.DatosSalida.CodigoBarra) Then
                respuesta.Add("Error de lectura. Lectura vacía. Por favor, intente nuevamente.")
            ElseIf Not IsNumeric(puertoSalida.DatosSalida.CodigoBarra) Then
                respuesta.Add("Error de lectura. Debe ser numérica. Por favor, intente nuevamente.")
            ElseIf puertoSalida.DatosSalida.CodigoBarra.Length <> 13 Then
                respuesta.Add("Error de lectura. Debe ser de un largo de 13. Por favor, intente nuevamente.")
            ElseIf puertoSalida.DatosSalida.CodigoBarra.Substring(0, 3) <> "990" Then
                respuesta.Add("Error de lectura. No corresponde a un vale. Por favor, intente nuevamente.")
            End If
        End If

        'Aqui validamos si existe el vale en la base de datos
        If Not respuesta.Any Then
            Dim valeExisteId As Integer
            'aqui estamos sacando el numero del vale para validar la existencia contra la bd
            valeExisteId = puertoSalida.DatosSalida.CodigoBarra.Substring(3, 9)
            Dim valeExisteResultado = Await dalValeExiste.ValeExiste(2, valeExisteId)

            ' Database errors are kept, and the not-found message can be added after them.
            If valeExisteResultado.Item2.Any Then
                respuesta.AddRange(valeExisteResultado.Item2)
            End If

            If Not valeExisteResultado.Item1 Then
                respuesta.Add("Error de lectura. El vale no existe en base de datos. Por favor, comunique al administrador.")
            End If
        End If

        'Aqui validamos si el vale ya fue usado o emitido
        If Not respuesta.Any Then
            Dim codigoBarraValeId As Integer
            'aqui estamos sacando el numero del vale 
            codigoBarraValeId = puertoSalida.DatosSalida.CodigoBarra.Substring(3, 9)
            'aqui obtenemos el estado del vale
            Dim valeEstado = Await dalValeEstado.ObtenerEstado(codigoBarraValeId)
            'aqui preguntamos si ya fue emitido
            If valeEstado.Item2.Any Then
                respuesta.AddRange(valeEstado.Item2)
            ElseIf valeEstado.Item1 <> 0 Then
                ' 0 is a pending order; the order of an issued voucher is invoiced (1, by its receipt's references).
                respuesta.Add($"Error vale N° ({codigoBarraValeId}), Ya fue emitido.")
            End If
        End If

        ' Awaiting FromResult returns the same list without any asynchronous work.
        Return Await Task.FromResult(respuesta)
    End Function
End Class
