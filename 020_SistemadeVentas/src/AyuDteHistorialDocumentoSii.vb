''' <summary>
''' The history of one DTE from what the program stored: saved (venEncabezado), signed (VenDte),
''' its SII and receiver states (estado_sii, estado_com) and the documents that reference it.
''' </summary>
Public Class AyuDteHistorialDocumentoSii
    Public Overloads Function ShowDialog(ByVal tipoDte As String, ByVal folio As String) As DialogResult
        Text = "Historial del Documento en el SII " & tipoDte & " N° " & folio
        Cargar(tipoDte, folio)
        Return ShowDialog()
    End Function

    Public Sub Cargar(ByVal tipoDte As String, ByVal folio As String)
        Dim dt As New DataTable
        Using cn As New SqlClient.SqlConnection(StrCon)
            ' Five kinds of event are joined and sorted by date. Each row carries the raw
            ' estado_sii and estado_com codes only so Detalle can be filled afterwards. The two
            ' state rows both use fecmod, so they share the document's last change date. Any sale
            ' whose tipref1..3 and docref1..3 name this type and folio adds a "Referenciado por"
            ' row.
            Dim cmd As New SqlClient.SqlCommand("SELECT fecdoc AS Fecha, 'Documento grabado' AS Evento, '' AS Detalle, 0 AS estado_sii, 0 AS estado_com FROM venEncabezado WHERE codsii = @codsii AND numinv = @folio " &
                "UNION ALL SELECT fecha, 'DTE generado y firmado', '', 0, 0 FROM VenDte WHERE codsii = @codsii AND numinv = @folio " &
                "UNION ALL SELECT fecmod, 'Estado SII', '', estado_sii, 0 FROM venEncabezado WHERE codsii = @codsii AND numinv = @folio AND estado_sii > 0 " &
                "UNION ALL SELECT fecmod, 'Respuesta del receptor', '', 0, estado_com FROM venEncabezado WHERE codsii = @codsii AND numinv = @folio AND estado_com > 0 " &
                "UNION ALL SELECT r.fecdoc, 'Referenciado por ' + t.nomdoc, CAST(r.numinv AS varchar(20)), 0, 0 FROM venEncabezado r INNER JOIN VenDocumentos t ON t.grudoc = r.grudoc AND t.coddoc = r.coddoc " &
                "WHERE (r.tipref1 = @codsii AND r.docref1 = @docref) OR (r.tipref2 = @codsii AND r.docref2 = @docref) OR (r.tipref3 = @codsii AND r.docref3 = @docref) " &
                "ORDER BY Fecha", cn)
            cmd.Parameters.AddWithValue("@codsii", CInt(Val(tipoDte)))
            cmd.Parameters.AddWithValue("@folio", CLng(Val(folio)))
            ' The docref columns are compared as text, so the folio is normalised first: "00123"
            ' becomes 123 and then "123".
            cmd.Parameters.AddWithValue("@docref", CLng(Val(folio)).ToString)
            ' Fill opens and closes the connection itself, so no Open call is needed.
            Call New SqlClient.SqlDataAdapter(cmd).Fill(dt)
        End Using
        For Each fila As DataRow In dt.Rows
            If CInt(fila("estado_sii")) > 0 Then fila("Detalle") = AyuDTE.EstadoSii(CInt(fila("estado_sii")))
            ' The receiver's codes as BtnEstadoCom_BeforeCellPaint paints them.
            Select Case CInt(fila("estado_com"))
                ' For example, 12 gives "Aceptado", 22 gives "Rechazado" and 1 gives "Pendiente",
                ' while other codes leave Detalle as it is. Each union branch sets at most one of
                ' the two codes above 0, so neither mapping overwrites the other.
                Case 10 To 14 : fila("Detalle") = "Aceptado"
                Case 20 To 24 : fila("Detalle") = "Rechazado"
                Case 1 : fila("Detalle") = "Pendiente"
            End Select
        Next
        ' The code columns are dropped once used, so the grid shows only Fecha, Evento and
        ' Detalle.
        dt.Columns.Remove("estado_sii") : dt.Columns.Remove("estado_com")
        DgvHistorial.DataSource = dt
    End Sub
End Class
