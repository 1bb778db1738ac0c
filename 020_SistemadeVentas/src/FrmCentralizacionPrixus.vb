Imports System.Data.SqlClient

''' <summary>
''' Posts to the accounting module: the period's sales documents (origen "", through FrmCentralizacion)
''' or the cash payments not yet centralized ("VENPAGOS"): per payment the account of its form of
''' payment in the debit and the clients' account in the credit, in the next voucher of TxtTipo
''' (ClsComprobante), the payments then marked (Clscentralizacion.updatepagos).
''' </summary>
Public Class FrmCentralizacionPrixus

    Private Sub BtnCentralizar_Click(sender As Object, e As EventArgs) Handles BtnCentralizar.Click
        If Centralizar(True, "") = 0 Then
            Alerta_Msgbox("Debe Abrir Modulo de Contabilidad", "Alerta")
            Exit Sub
        End If
        Dim pasados = Centralizar(False, "")
        If pasados > 0 Then Info_Msgbox(pasados & " documentos centralizados", "Información")
    End Sub

    ''' <summary>
    ''' verificar: 1 when the accounting module's parameters can be read, else 0. Otherwise the number of
    ''' documents or payments passed to one voucher; 0 when there were none.
    ''' </summary>
    Public Function Centralizar(ByVal verificar As Boolean, ByVal origen As String) As Integer
        If verificar Then Return If(New ClsParametrosCon(StrCon).Leer(), 1, 0)
        Dim compro As New ClsComprobante(StrCon) With {.tipo = CStr(TxtTipo.Value)}
        compro.UltimoDocto(CStr(DTFinal.Value.Year))
        Dim numero = CInt(Val(compro.numero))
        If origen <> "VENPAGOS" Then
            FrmCentralizacion.DTInicial.Value = DTInicial.Value
            FrmCentralizacion.DTFinal.Value = DTFinal.Value
            FrmCentralizacion.TxtTipo.Value = TxtTipo.Value
            Dim antes = Pendientes("SELECT COUNT(*) FROM venEncabezado WHERE grudoc = 10 AND comprobante = 0")
            If Not FrmCentralizacion.Centralizar(numero) Then Return 0
            Return antes - Pendientes("SELECT COUNT(*) FROM venEncabezado WHERE grudoc = 10 AND comprobante = 0")
        End If

        Dim pagos As New DataTable
        Dim cmd As New SqlCommand("SELECT ndcto, tipondcto, rut, fpago, monto FROM pagodocumentos WHERE c = 'n' AND tippag NOT IN (3, 4) " &
                                  "AND fechamov >= @ini AND fechamov < @fin ORDER BY id", New SqlConnection(StrCon))
        cmd.Parameters.AddWithValue("@ini", DTInicial.Value.Date)
        cmd.Parameters.AddWithValue("@fin", DTFinal.Value.Date.AddDays(1))
        Call New SqlDataAdapter(cmd).Fill(pagos)
        If pagos.Rows.Count = 0 Then Return 0
        Dim param As New ParametrosVen(StrCon)
        param.Leer()
        Dim linea = 0
        For Each pago As DataRow In pagos.Rows
            Dim forma As New ClsFormaPago(StrCon) With {.codpag = pago("fpago").ToString}
            forma.Leer()
            For Each asiento In {New With {.cuenta = forma.cuentacontable, .monto = CDec(pago("monto"))},
                                 New With {.cuenta = param.ctaclientes, .monto = -CDec(pago("monto"))}}
                linea += 1
                If Not FrmCentralizacion.GrabarLinea(TxtTipo.Value, numero, "CENTRALIZACION PAGOS ", linea, asiento.cuenta, asiento.monto,
                                                     "PAGO DOCTO ", pago("rut"), pago("tipondcto"), pago("ndcto"), "", DTInicial.Value, DTFinal.Value) Then Return 0
            Next
        Next
        Dim marca As New Clscentralizacion(StrCon) With {.fechaini = DTInicial.Value.Date, .fechafin = DTFinal.Value.Date, .tipo = 0,
            .ncompro = CStr(numero), .tcompro = CStr(TxtTipo.Value), .fcompro = DTFinal.Value.ToString("dd-MM-yyyy")}
        marca.updatepagos()
        Return pagos.Rows.Count
    End Function

    Private Function Pendientes(ByVal sql As String) As Integer
        Using cn As New SqlConnection(StrCon)
            cn.Open()
            Return CInt(New SqlCommand(sql, cn).ExecuteScalar())
        End Using
    End Function

    Private Sub BtnSalir_Click(sender As Object, e As EventArgs) Handles BtnSalir.Click
        Close()
    End Sub
End Class
