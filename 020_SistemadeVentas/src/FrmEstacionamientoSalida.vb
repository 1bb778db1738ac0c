Imports System.Data.SqlClient

Public Class FrmEstacionamientoSalida
    ''' <summary>
    ''' An empty code means no stay is loaded; Mostrar, the buttons and both click handlers all
    ''' check it.
    ''' </summary>
    Private codEstacionamiento As String = ""
    Private patente As String = ""
    ''' <summary>
    ''' This is passed with tarifa to ObtenerValorBrutoEstacionamiento, then used as the article
    ''' code in the price-list query and the receipt line.
    ''' </summary>
    Private codbusEst As String = ""
    Private entrada, salida As Date
    Private estadia As Integer
    ''' <summary>
    ''' tarifa is the price per minute, montoBase the stay's price after the cap, and montoFinal
    ''' that amount after any discount.
    ''' </summary>
    Private tarifa, montoBase, montoFinal As Decimal
    Private idDescuento As Long
    Private codDocDescuento As String = ""
    Private montoDescuento As Decimal
    ''' <summary>
    ''' The free minutes a discount grants are taken off the minutes charged on the receipt.
    ''' </summary>
    Private minutosDescuento As Integer

    ''' <summary>Takes a plate read by the external plate reader.</summary>
    Public Sub ConsultarPatenteExterna(ByVal patente As String)
        ' The reader's plate goes into the text box so that Consultar reads it like a typed one.
        txtPatente.Text = patente
        Consultar()
    End Sub

    ''' <summary>
    ''' Finds the open stay of the plate or ticket typed and prices it: minutes between entry and now,
    ''' held between [ESTACIONAMIENTO] TIEMPO_MINIMO and TIEMPO_MAXIMO, at the parking article's gross
    ''' price of the plate's price list (venEstacionamientoListaPrecios) or of the general one, up to
    ''' the plate's or the list's cap.
    ''' </summary>
    Private Sub Consultar()
        ' Clearing first means a failed lookup leaves no earlier stay or amount on screen.
        Limpiar()
        Dim valor As String = txtPatente.Text.Trim.ToUpper
        If valor = "" Then
            Info_Msgbox("Ingrese la patente o el ticket del vehiculo", "Salida de patentes")
            Exit Sub
        End If
        ' The call receives codEstacionamiento, patente and entrada. The code is reset on failure
        ' so the Descuento and Cobrar handlers refuse to act.
        If Not New EstacionamientoQueries().LeerCodBarra_Patente(valor, codEstacionamiento, patente, entrada) Then
            codEstacionamiento = ""
            Info_Msgbox("No existe un ingreso pendiente para " & valor, "Salida de patentes")
            Exit Sub
        End If
        If Not ObtenerValorBrutoEstacionamiento(codbusEst, tarifa) Then
            codEstacionamiento = ""
            Exit Sub
        End If
        ' This must follow ObtenerValorBrutoEstacionamiento, because it may replace tarifa with
        ' the plate's list price; it returns the cap that applies.
        Dim tope As Decimal = LeerListaPrecios()

        Dim ini As New CIniClass With {.Archivo = dirini}
        ' The defaults of 14 and 420 minutes apply when the ini file lacks these keys.
        Dim tminimo As Integer = ini.LeeIni("ESTACIONAMIENTO", "TIEMPO_MINIMO", "14")
        Dim tmaximo As Integer = ini.LeeIni("ESTACIONAMIENTO", "TIEMPO_MAXIMO", "420")
        salida = Now
        ' DateDiff counts the minute boundaries crossed, then the result is held to the limits.
        ' For example, 10:00 to 10:05 gives 5, raised to 14; 10:00 to 18:00 gives 480, lowered to
        ' 420.
        estadia = Math.Min(Math.Max(CInt(DateDiff(DateInterval.Minute, entrada, salida)), tminimo), tmaximo)
        montoBase = estadia * tarifa
        ' For example, 30 minutes at 25 gives 750; with a cap of 500 the amount becomes 500. A cap
        ' of 0 leaves the amount as it is.
        If tope > 0 AndAlso montoBase > tope Then montoBase = tope
        montoFinal = montoBase
        Mostrar()
    End Sub

    ''' <summary>The plate's price list sets the per-minute price; returns its cap (0: none).</summary>
    Private Function LeerListaPrecios() As Decimal
        ' The LEFT JOINs keep the plate's row even when the list has no header or no price for the
        ' article; a missing list cap reads as 0.
        Dim sql As String = "SELECT p.topePago, ISNULL(e.topepagoest, 0) AS topeLista, d.valorBruto1 FROM venEstacionamientoListaPrecios AS p " &
            "LEFT JOIN venListaEncabezadoRango AS e ON e.codlis = p.listaPrecios " &
            "LEFT JOIN venListaDetalleRango AS d ON d.codlis = p.listaPrecios AND d.codbus = @codbus WHERE p.patente = @patente"
        Using cn As New SqlConnection(StrCon), cmd As New SqlCommand(sql, cn)
            cmd.Parameters.AddWithValue("@codbus", codbusEst)
            cmd.Parameters.AddWithValue("@patente", patente)
            cn.Open()
            Using dr = cmd.ExecuteReader()
                ' A plate with no price list returns 0 (no cap) and leaves tarifa unchanged.
                If Not dr.Read() Then Return 0
                If Not IsDBNull(dr("valorBruto1")) Then tarifa = CDec(dr("valorBruto1"))
                ' The plate's own cap wins when it is positive, otherwise the list's cap is used;
                ' for example, topePago 0 and topeLista 3000 give 3000.
                Return If(CDec(dr("topePago")) > 0, CDec(dr("topePago")), CDec(dr("topeLista")))
            End Using
        End Using
    End Function

    Private Sub Mostrar()
        ' With no stay loaded, the entry and stay labels are blank and both buttons are disabled.
        LblIngreso.Text = If(codEstacionamiento = "", "", "Ingreso " & entrada.ToString("dd-MM-yyyy HH:mm") & "  Ticket N° " & codEstacionamiento)
        LblEstadia.Text = If(codEstacionamiento = "", "", "Estadia " & estadia & " min a " & ClsCalculoDescuentoEstacionamiento.FormatoPesos(tarifa) & " por minuto")
        LblDescuento.Text = If(idDescuento > 0, "Descuento " & ClsCalculoDescuentoEstacionamiento.FormatoPesos(montoDescuento), "")
        LblTotal.Text = "Total " & ClsCalculoDescuentoEstacionamiento.FormatoPesos(montoFinal)
        BtnDescuento.Enabled = codEstacionamiento <> ""
        BtnCobrar.Enabled = codEstacionamiento <> ""
    End Sub

    Private Sub Limpiar()
        ' montoBase is zeroed before QuitarDescuento copies it into montoFinal, so the total shows
        ' 0.
        codEstacionamiento = "" : patente = "" : estadia = 0 : tarifa = 0 : montoBase = 0 : montoFinal = 0
        QuitarDescuento()
        Mostrar()
    End Sub

    Private Sub QuitarDescuento()
        idDescuento = 0 : codDocDescuento = "" : montoDescuento = 0 : minutosDescuento = 0
        ' Removing the discount restores the undiscounted amount.
        montoFinal = montoBase
    End Sub

    ''' <summary>The discount of a purchase receipt scanned in FrmEstacionamientoMensaje, or its removal.</summary>
    Private Sub BtnDescuento_Click(sender As Object, e As EventArgs) Handles BtnDescuento.Click
        If codEstacionamiento = "" Then Exit Sub
        Dim msj As New FrmEstacionamientoMensaje
        ' The last argument tells the dialog whether a discount is already applied.
        msj.ShowDialogDescuento(estadia, tarifa, montoBase, sucursal, patente, idDescuento > 0)
        If msj.Aplicado Then
            idDescuento = msj.IdDescuento
            codDocDescuento = msj.CodDoc
            minutosDescuento = msj.MinutosDescuento
            ' The final amount is capped at montoBase, so the discount is never negative; for
            ' example, base 1000 with a dialog result of 1200 gives a final amount of 1000 and a
            ' discount of 0.
            montoFinal = Math.Min(msj.MontoFinal, montoBase)
            montoDescuento = montoBase - montoFinal
        ElseIf msj.Quitado Then
            QuitarDescuento()
        End If
        msj.Dispose()
        Mostrar()
    End Sub

    ''' <summary>
    ''' Closes the stay with its minutes, amount and discount, and charges it on a receipt: the minutes
    ''' charged (the stay less the free minutes) at the price that gives the amount.
    ''' </summary>
    Private Sub BtnCobrar_Click(sender As Object, e As EventArgs) Handles BtnCobrar.Click
        If codEstacionamiento = "" Then
            Info_Msgbox("Consulte primero la patente o el ticket del vehiculo", "Salida de patentes")
            Exit Sub
        End If
        Dim Cn As New BD(StrCon)
        ' CInt requires the ticket code to be numeric. A missing discount id or document is sent
        ' as DBNull.
        Dim params As New List(Of SqlParameter) From {New SqlParameter("@codEstacionamiento", CInt(codEstacionamiento)),
            New SqlParameter("@salida", salida), New SqlParameter("@usuario", login_id), New SqlParameter("@estadia", estadia),
            New SqlParameter("@monto", montoFinal), New SqlParameter("@idDescuento", If(idDescuento > 0, CObj(idDescuento), DBNull.Value)),
            New SqlParameter("@codDocDescuento", If(codDocDescuento = "", DBNull.Value, CObj(codDocDescuento))),
            New SqlParameter("@montoDescuento", montoDescuento)}
        Dim ok As Boolean = Cn.EjecutarProcedimiento("sp_venEstacionamientoSalida", params)
        Cn.Dispose()
        ' When the procedure returns False, nothing is charged and the stay stays on screen.
        If Not ok Then Exit Sub
        ' A fully discounted stay closes without a receipt.
        If montoFinal > 0 Then
            ' For example, a 60-minute stay with 20 free minutes gives 40 units; 1000 / 40 = 25
            ' each. Free minutes at or above the stay give 1 unit at the full amount. Because of
            ' the rounding, units times price can differ slightly from the amount, as in 1000 / 30
            ' = 33.3333.
            Dim cantidad As Integer = Math.Max(estadia - minutosDescuento, 1)
            AbrirIngresoBoleta(codbusEst, cantidad, Math.Round(montoFinal / cantidad, 4))
        End If
        ' The box and the state are cleared for the next vehicle.
        txtPatente.Text = ""
        Limpiar()
    End Sub

    Private Sub AbrirIngresoBoleta(codbus As String, cantidad As Integer, valorBruto As Decimal)
        Try
            Dim ingresoBoleta As New FrmIngresoBoleta
            ' The Load handler is called directly so the receipt is ready before a line is added;
            ' it is removed below so Show does not run it again.
            ingresoBoleta.frmVale_Load(ingresoBoleta, New EventArgs)
            ' The shared codigobus is set before AgregaLinea, which receives it.
            codigobus = codbus
            ' The client is set and read before the line is added.
            ingresoBoleta.TxtRutCliente.Text = "66666666"
            ingresoBoleta.ConsultaCliente()
            ' The ticket code is passed along with the receipt line.
            If ingresoBoleta.AgregaLinea(codigobus, cantidad, valorBruto, codEstacionamiento) Then
                ingresoBoleta.Mensajes("(1) Articulos Agregados", 0)
                ingresoBoleta.FocoUltimaLinea()
                RemoveHandler ingresoBoleta.Load, AddressOf ingresoBoleta.frmVale_Load
                ingresoBoleta.Text = " NUEVO INGRESO - - " & ingresoBoleta.idventa
                ingresoBoleta.StartPosition = FormStartPosition.Manual
                ingresoBoleta.Location = New Point(0, 0)
                ingresoBoleta.Show()
            Else
                MsgBox("FrmEstacionamientoSalida(136): Estimado usuario ha ocurrido un error al crear boleta. Por favor, comunique al administrador.")
            End If
        Catch ex As Exception
            ' Errors are written to the log, with no message shown.
            Elog("Error al abrir ingreso boleta: " + ex.Message)
        End Try
    End Sub

    Private Sub txtPatente_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPatente.KeyPress
        ' Enter starts the lookup; marking it handled keeps the key out of the text box.
        If e.KeyChar = ChrW(Keys.Return) Then
            e.Handled = True
            Consultar()
        End If
    End Sub
End Class
