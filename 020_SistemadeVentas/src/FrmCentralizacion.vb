Imports System.Data.SqlClient

''' <summary>
''' Passes the period's sales documents not yet centralized to one accounting voucher (ClsComprobante):
''' per document the client's account in the debit, sales (taxed and exempt) and VAT in the credit, the
''' other way round for a credit note, with the accounts of the sales parameters; the documents are then
''' marked (ClsEncabezado.MarcaCentralizacion reads DTInicial and DTFinal). FrmNumeroComprobante gives
''' the voucher's number.
''' </summary>
Public Class FrmCentralizacion

    Private Sub BtnCentralizar_Click(sender As Object, e As EventArgs) Handles BtnCentralizar.Click
        retornoInteger = 0
        Using numero As New FrmNumeroComprobante With {.Tag = New String() {CStr(TxtTipo.Value), CStr(DTFinal.Value.Year)}}
            numero.ShowDialog(Me)
        End Using
        If retornoInteger = 0 Then Exit Sub
        If Centralizar(CInt(retornoInteger)) Then Info_Msgbox("Comprobante N° " & retornoInteger & " grabado", "Información")
    End Sub

    ''' <summary>Writes voucher numero of type TxtTipo; False when the period has no documents to centralize.</summary>
    Public Function Centralizar(ByVal numero As Integer) As Boolean
        Dim documentos As New DataTable
        Dim cmd As New SqlCommand("SELECT codsii, numinv, rutcte, fecven, neto, exento, iva, total FROM venEncabezado " &
                                  "WHERE grudoc = 10 AND comprobante = 0 AND estado <> 9 AND fecdoc >= @ini AND fecdoc < @fin ORDER BY fecdoc, numinv",
                                  New SqlConnection(StrCon))
        cmd.Parameters.AddWithValue("@ini", DTInicial.Value.Date)
        cmd.Parameters.AddWithValue("@fin", DTFinal.Value.Date.AddDays(1))
        Call New SqlDataAdapter(cmd).Fill(documentos)
        If documentos.Rows.Count = 0 Then
            Alerta_Msgbox("No hay documentos por centralizar en el período", "Alerta")
            Return False
        End If
        Dim param As New ParametrosVen(StrCon)
        param.Leer()
        Dim linea = 0
        For Each doc As DataRow In documentos.Rows
            Dim signo = If(CInt(doc("codsii")) = 61, -1D, 1D)
            For Each asiento In {New With {.cuenta = param.ctaclientes, .monto = signo * CDec(doc("total"))},
                                 New With {.cuenta = param.ctaafecto, .monto = -signo * CDec(doc("neto"))},
                                 New With {.cuenta = param.ctaexento, .monto = -signo * CDec(doc("exento"))},
                                 New With {.cuenta = param.ctaiva, .monto = -signo * CDec(doc("iva"))}}
                If asiento.monto = 0 Then Continue For
                linea += 1
                Dim compro As New ClsComprobante(StrCon) With {
                    .tipo = CStr(TxtTipo.Value), .clasificacion = "0", .numero = CStr(numero), .fecha = DTFinal.Value.ToString("dd-MM-yyyy"),
                    .glosa = "CENTRALIZACION VENTAS " & DTInicial.Value.ToString("dd/MM/yyyy") & " - " & DTFinal.Value.ToString("dd/MM/yyyy"),
                    .linea = CStr(linea), .cuenta = CStr(Val(asiento.cuenta)), .debe = CStr(Math.Max(asiento.monto, 0)),
                    .haber = CStr(Math.Max(-asiento.monto, 0)), .glosa_linea = "DOCTO " & doc("codsii").ToString & "-" & doc("numinv").ToString,
                    .ctacte = doc("rutcte").ToString, .tipo_docto = doc("codsii").ToString, .num_docto = doc("numinv").ToString,
                    .vencimiento = If(IsDBNull(doc("fecven")), "", CDate(doc("fecven")).ToString("dd-MM-yyyy")), .sistema = "VEN",
                    .Loging = login_id, .Fecing = Now}
                If Not compro.GrabarComprobante() Then Return False
            Next
        Next
        Call New ClsEncabezado(StrCon).MarcaCentralizacion()
        Return True
    End Function

    Private Sub BtnSalir_Click(sender As Object, e As EventArgs) Handles BtnSalir.Click
        Close()
    End Sub
End Class
