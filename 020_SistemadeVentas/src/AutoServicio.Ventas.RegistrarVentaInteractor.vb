Imports System.Data.SqlClient

Partial Public Class AutoServicioRegistrarVentaInteractor
    Implements IAutoServicioInteractor(Of AutoServicioRegistrarVentaInput, AutoServicioRegistrarVentaOutput)

    ''' <summary>
    ''' Issues the paid voucher as a receipt, as the cash desk does when it reads the voucher's bar code
    ''' (FrmIngresoBoleta.RescatarVale, then EmitirBoleta with the terminal's reply as the card payment).
    ''' </summary>
    Public Async Function Procesar(ByVal datosEntrada As AutoServicioRegistrarVentaInput) As Task(Of (AutoServicioRegistrarVentaOutput, List(Of String))) Implements IAutoServicioInteractor(Of AutoServicioRegistrarVentaInput, AutoServicioRegistrarVentaOutput).Procesar
        Dim errores As New List(Of String)
        Dim boleta As New FrmIngresoBoleta
        Try
            boleta.frmVale_Load(boleta, EventArgs.Empty)
            Dim codigo = FrmIngresoBoleta.Valor("SELECT codigobarras FROM PvtVales WHERE np = @np", New SqlParameter("@np", CLng(datosEntrada.Pedido.numdoc)))
            Dim folio = ""
            If codigo IsNot Nothing AndAlso boleta.RescatarVale(codigo.ToString) Then boleta.EmitirBoleta(folio, datosEntrada.RespuestaTbk)
            If folio = "" Then errores.Add($"Error al emitir la boleta del vale N° {datosEntrada.Pedido.numdoc}.")
        Catch ex As Exception
            errores.Add("Error al emitir la boleta. " & ex.Message)
        Finally
            boleta.Dispose()
        End Try
        Return Await Task.FromResult((New AutoServicioRegistrarVentaOutput, errores))
    End Function

    Private Sub GuardarEncabezado(ByVal pedido As ClsPedido)

    End Sub

End Class
