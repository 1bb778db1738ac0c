' Summarizes the day's printed receipts and credit notes by type, then turns that summary into a
' signed consumption-of-folios XML and a stored row. Resumen rebuilds the grid's DataTable from
' Documentos when the form loads and whenever the date changes. Generar runs Resumen again, then
' reads the grid's DataSource, so the XML and the inserted counts come from the same table the
' grid shows. BtnGenerar_Click and Generar both cast that DataSource to a DataTable, so Resumen
' must have run before either of them.
Imports SEmpresa = Sistema_de_Ventas.My.DTE.Estructuras.Empresa.mdlEmpresa

''' <summary>
''' The day's summary of receipts (RCOF): per SII type (39, 41 boletas, 61 notas de crédito) the
''' documents issued that day, their folio ranges and amounts, as a signed ConsumoFolios XML stored
''' in xmlrcof_&lt;rut&gt; of the invoicing database, where the RCOF grid lists it.
''' </summary>
Public Class FrmGeneradorRcof

    ''' <summary>
    ''' Every element Generar builds is qualified with this namespace.
    ''' </summary>
    Private Shared ReadOnly ns As XNamespace = "http://www.sii.cl/SiiDte"

    Private Sub FrmGeneradorRcof_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DtpFecha.Value = Today
        Resumen(DtpFecha.Value.Date)
    End Sub

    Private Sub DtpFecha_ValueChanged(sender As Object, e As EventArgs) Handles DtpFecha.ValueChanged
        Resumen(DtpFecha.Value.Date)
    End Sub

    ''' <summary>The issued receipts and credit notes of the day, one row per document.</summary>
    Private Function Documentos(ByVal fecha As Date) As DataTable
        Dim dt As New DataTable
        Using cn As New SqlClient.SqlConnection(StrCon)
            ' Only printed documents (flgimp 'S') of the three types count, and ordering by codsii
            ' gives the grid its types in ascending order.
            Dim cmd As New SqlClient.SqlCommand("SELECT codsii, numinv, estado, neto, iva, exento, total FROM venEncabezado " &
                "WHERE codsii IN (39, 41, 61) AND flgimp = 'S' AND fecdoc >= @desde AND fecdoc < @hasta ORDER BY codsii, numinv", cn)
            cmd.Parameters.AddWithValue("@desde", fecha)
            ' The upper bound is the next midnight and is exclusive, so a fecdoc at 23:59 of fecha
            ' matches and one at 00:00 of the next day does not.
            cmd.Parameters.AddWithValue("@hasta", fecha.AddDays(1))
            Call New SqlClient.SqlDataAdapter(cmd).Fill(dt)
        End Using
        Return dt
    End Function

    Private Sub Resumen(ByVal fecha As Date)
        Dim dt As New DataTable
        dt.Columns.Add("Tipo", GetType(Integer)) : dt.Columns.Add("Emitidos", GetType(Integer)) : dt.Columns.Add("Anulados", GetType(Integer))
        dt.Columns.Add("Rangos") : dt.Columns.Add("Neto", GetType(Decimal)) : dt.Columns.Add("Iva", GetType(Decimal))
        dt.Columns.Add("Exento", GetType(Decimal)) : dt.Columns.Add("Total", GetType(Decimal))
        ' Each type present that day gives one row, and a type with no documents gives none;
        ' Generar later stores zeros for a missing type.
        For Each tipo In Documentos(fecha).Rows.Cast(Of DataRow).GroupBy(Function(r) CInt(r("codsii")))
            ' Rows with estado 9 count in Emitidos and in Anulados, and their folios stay in
            ' Rangos, but their amounts are left out of the four sums.
            Dim validos = tipo.Where(Function(r) CInt(r("estado")) <> 9).ToList()
            ' Runs are written as "first - last" joined by ", ", a format Generar splits back
            ' apart; for example, folios 5, 6, 7 and 10 give "5 - 7, 10 - 10".
            dt.Rows.Add(tipo.Key, tipo.Count, tipo.Count - validos.Count, String.Join(", ", Rangos(tipo.Select(Function(r) CLng(r("numinv")))).Select(Function(x) x(0) & " - " & x(1))),
                        validos.Sum(Function(r) CDec(r("neto"))), validos.Sum(Function(r) CDec(r("iva"))), validos.Sum(Function(r) CDec(r("exento"))), validos.Sum(Function(r) CDec(r("total"))))
        Next
        DgvResumen.DataSource = dt
    End Sub

    ''' <summary>The runs of consecutive folios, as {first, last}.</summary>
    Private Shared Function Rangos(ByVal folios As IEnumerable(Of Long)) As List(Of Long())
        Dim lista As New List(Of Long())
        ' Sorting first lets one pass extend the last run whenever the folio follows it directly.
        ' Empty input gives an empty list, and a repeated folio starts a new run: 3, 4, 4 gives
        ' {3,4} and {4,4}.
        For Each folio In folios.OrderBy(Function(f) f)
            If lista.Count > 0 AndAlso lista.Last()(1) + 1 = folio Then lista.Last()(1) = folio Else lista.Add({folio, folio})
        Next
        Return lista
    End Function

    Private Sub BtnGenerar_Click(sender As Object, e As EventArgs) Handles BtnGenerar.Click
        Try
            ' With no rows, Generar is not called, so no send number is taken and nothing is
            ' inserted.
            If CType(DgvResumen.DataSource, DataTable).Rows.Count = 0 Then
                Alerta_Msgbox("No hay boletas ni notas de crédito emitidas el " & DtpFecha.Value.ToShortDateString & ".", "Alerta")
                Exit Sub
            End If
            Generar(DtpFecha.Value.Date)
            ' Setting DialogResult ends a modal showing of the form with OK.
            DialogResult = DialogResult.OK
        Catch ex As Exception
            Alerta_Msgbox("No se pudo generar el RCOF: " & ex.Message, "Alerta")
        End Try
    End Sub

    ''' <summary>Builds, signs and stores the RCOF of the day under its next send number; returns that number.</summary>
    Public Function Generar(ByVal fecha As Date) As Integer
        ' Rebuilds the grid for fecha itself, because callers of this public method may pass a
        ' date other than the picker's.
        Resumen(fecha)
        Dim datos As DataTable = CType(DgvResumen.DataSource, DataTable)
        Dim tabla As String = "xmlrcof_" & SEmpresa.Rut
        Dim secuencia As Integer
        Using cn As New SqlClient.SqlConnection(ConexionFacturaGlobal)
            cn.Open()
            ' Send numbers restart for each accounting date: the next one is the highest stored
            ' for fecha plus one, or 1 when there is none. The table name comes from the company
            ' RUT.
            Dim cmd As New SqlClient.SqlCommand("SELECT ISNULL(MAX(secuencia_envio), 0) + 1 FROM " & tabla & " WHERE fecha_contable = @fecha", cn)
            cmd.Parameters.AddWithValue("@fecha", fecha)
            secuencia = CInt(cmd.ExecuteScalar())

            ' The same id goes into the ID attribute and to Firmar, which ties the signature to
            ' this document.
            Dim id As String = "RCOF_" & fecha.ToString("yyyyMMdd") & "_" & secuencia
            ' CLng rounds the decimal amounts to whole numbers. Each Rangos text is split on ", "
            ' and then on "-" to give the Inicial and Final pairs.
            Dim documento As New XElement(ns + "DocumentoConsumoFolios", New XAttribute("ID", id),
                New XElement(ns + "Caratula", New XAttribute("version", "1.0"),
                    New XElement(ns + "RutEmisor", SEmpresa.Rut & "-" & SEmpresa.DV), New XElement(ns + "RutEnvia", SEmpresa.Rut & "-" & SEmpresa.DV),
                    New XElement(ns + "FchResol", SEmpresa.FechaResolucionFactura.ToString("yyyy-MM-dd")), New XElement(ns + "NroResol", SEmpresa.NumeroResolucionFactura),
                    New XElement(ns + "FchInicio", fecha.ToString("yyyy-MM-dd")), New XElement(ns + "FchFinal", fecha.ToString("yyyy-MM-dd")),
                    New XElement(ns + "SecEnvio", secuencia), New XElement(ns + "TmstFirmaEnv", Now.ToString("yyyy-MM-ddTHH:mm:ss"))),
                datos.Rows.Cast(Of DataRow).Select(Function(r) New XElement(ns + "Resumen",
                    New XElement(ns + "TipoDocumento", r("Tipo")), New XElement(ns + "MntNeto", CLng(r("Neto"))), New XElement(ns + "MntIva", CLng(r("Iva"))),
                    New XElement(ns + "MntExento", CLng(r("Exento"))), New XElement(ns + "MntTotal", CLng(r("Total"))),
                    New XElement(ns + "FoliosEmitidos", r("Emitidos")), New XElement(ns + "FoliosAnulados", r("Anulados")), New XElement(ns + "FoliosUtilizados", r("Emitidos")),
                    r("Rangos").ToString.Split({", "}, StringSplitOptions.RemoveEmptyEntries).Select(Function(x) New XElement(ns + "RangoUtilizados",
                        New XElement(ns + "Inicial", x.Split("-"c)(0).Trim), New XElement(ns + "Final", x.Split("-"c)(1).Trim))))))
            Dim doc As New Xml.XmlDocument With {.PreserveWhitespace = True}
            ' PreserveWhitespace and DisableFormatting keep the text exactly as serialized, with
            ' no indentation added, before it is signed.
            doc.LoadXml(New XElement(ns + "ConsumoFolios", New XAttribute("version", "1.0"), documento).ToString(SaveOptions.DisableFormatting))
            Firmar(doc, id)

            ' Finds the summary row of a type, or Nothing when that type had no documents that
            ' day.
            Dim fila = Function(tipo As Integer) datos.Select("Tipo = " & tipo).FirstOrDefault()
            Dim insertar As New SqlClient.SqlCommand("INSERT INTO " & tabla & " (fecha_contable, secuencia_envio, fecha_creacion, estado_sii, desc_sii, trackid, cant39, total_rango39, total39, cant41, total41, cant61, total61, rcof_xml) " &
                "VALUES (@fecha, @secuencia, @creacion, 0, 'GENERADO', '', @cant39, @rango39, @total39, @cant41, @total41, @cant61, @total61, @xml)", cn)
            With insertar.Parameters
                .AddWithValue("@fecha", fecha)
                .AddWithValue("@secuencia", secuencia)
                .AddWithValue("@creacion", Now)
                For Each tipo In {39, 41, 61}
                    ' Builds the parameters @cant39, @cant41 and @cant61 by name, storing 0 for a
                    ' type without a row.
                    .AddWithValue("@cant" & tipo, If(fila(tipo) Is Nothing, 0, fila(tipo)("Emitidos")))
                    .AddWithValue("@total" & tipo, If(fila(tipo) Is Nothing, 0D, fila(tipo)("Total")))
                Next
                ' Only type 39's ranges are stored as text.
                .AddWithValue("@rango39", If(fila(39) Is Nothing, "", fila(39)("Rangos")))
                ' The signed XML is prefixed with an ISO-8859-1 declaration and stored as bytes in
                ' that same encoding.
                .Add("@xml", SqlDbType.VarBinary).Value = System.Text.Encoding.GetEncoding("ISO-8859-1").GetBytes("<?xml version=""1.0"" encoding=""ISO-8859-1""?>" & doc.OuterXml)
            End With
            ' The insert runs on the connection already opened for the sequence query.
            insertar.ExecuteNonQuery()
        End Using
        Return secuencia
    End Function

End Class
