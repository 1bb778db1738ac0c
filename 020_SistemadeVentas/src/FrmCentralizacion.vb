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
                If Not GrabarLinea(TxtTipo.Value, numero, "CENTRALIZACION VENTAS ", linea, asiento.cuenta, asiento.monto, "DOCTO ", doc("rutcte"),
                                   doc("codsii"), doc("numinv"), If(IsDBNull(doc("fecven")), "", CDate(doc("fecven")).ToString("dd-MM-yyyy")), DTInicial.Value, DTFinal.Value) Then Return False
            Next
        Next
        Call New ClsEncabezado(StrCon).MarcaCentralizacion()
        Return True
    End Function

    ''' <summary>
    ''' Line linea of sales voucher tipo/numero dated hasta: monto in the debit when positive, in the credit when
    ''' negative, with the document (SII type, number) and client it comes from.
    ''' </summary>
    Friend Shared Function GrabarLinea(ByVal tipo As Integer, ByVal numero As Integer, ByVal glosa As String, ByVal linea As Integer,
                                       ByVal cuenta As String, ByVal monto As Decimal, ByVal glosaLinea As String, ByVal rut As Object,
                                       ByVal codsii As Object, ByVal numinv As Object, ByVal vencimiento As String, ByVal desde As Date, ByVal hasta As Date) As Boolean
        Dim compro As New ClsComprobante(StrCon) With {
            .tipo = CStr(tipo), .clasificacion = "0", .numero = CStr(numero), .fecha = hasta.ToString("dd-MM-yyyy"),
            .glosa = glosa & desde.ToString("dd/MM/yyyy") & " - " & hasta.ToString("dd/MM/yyyy"), .linea = CStr(linea),
            .cuenta = CStr(Val(cuenta)), .debe = CStr(Math.Max(monto, 0)), .haber = CStr(Math.Max(-monto, 0)),
            .glosa_linea = glosaLinea & codsii.ToString & "-" & numinv.ToString, .ctacte = rut.ToString, .tipo_docto = codsii.ToString,
            .num_docto = numinv.ToString, .vencimiento = vencimiento, .sistema = "VEN", .Loging = login_id, .Fecing = Now}
        Return compro.GrabarComprobante()
    End Function

    Private Sub BtnSalir_Click(sender As Object, e As EventArgs) Handles BtnSalir.Click
        Close()
    End Sub
End Class
