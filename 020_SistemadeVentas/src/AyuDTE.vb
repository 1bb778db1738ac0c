''' <summary>
''' The SII state of one DTE as the program stored it: the document (venEncabezado), its state code
''' (estado_sii, read as the grids paint it) and its signed XML (VenDte).
''' </summary>
Public Class AyuDTE
    ''' <summary>
    ''' Sets the caption and fills the grid before showing the form modally, and returns that
    ''' dialog's result.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal tipoDte As String, ByVal folio As String) As DialogResult
        Text = "Estado SII del DTE " & tipoDte & " N° " & folio
        Cargar(tipoDte, folio)
        Return ShowDialog()
    End Function

    Public Sub Cargar(ByVal tipoDte As String, ByVal folio As String)
        Dim dt As New DataTable
        ' A two-column Dato/Valor table, one row per fact shown.
        dt.Columns.Add("Dato") : dt.Columns.Add("Valor")
        Using cn As New SqlClient.SqlConnection(StrCon)
            ' The LEFT JOINs keep the document even without a document name, customer or signed
            ' XML. Those fields then read as empty text, and a missing VenDte date becomes "No
            ' generado".
            Dim cmd As New SqlClient.SqlCommand("SELECT s.nomsii, e.fecdoc, e.rutcte, c.nomcte, e.total, e.estado_sii, d.fecha FROM venEncabezado e " &
                "LEFT JOIN venDocumentosSii s ON s.codsii = e.codsii LEFT JOIN conCtacte c ON c.rutcte = e.rutcte " &
                "LEFT JOIN VenDte d ON d.codsii = e.codsii AND d.numinv = e.numinv WHERE e.codsii = @codsii AND e.numinv = @folio", cn)
            ' Val reads the leading number: "33" gives 33, and text with no number gives 0, which
            ' matches no document and leads to the not-found row.
            cmd.Parameters.AddWithValue("@codsii", CInt(Val(tipoDte)))
            cmd.Parameters.AddWithValue("@folio", CLng(Val(folio)))
            cn.Open()
            Using rdr = cmd.ExecuteReader()
                If rdr.Read() Then
                    dt.Rows.Add("Documento", rdr("nomsii").ToString & " N° " & folio)
                    dt.Rows.Add("Fecha de emisión", CDate(rdr("fecdoc")).ToShortDateString)
                    dt.Rows.Add("Receptor", rdr("rutcte").ToString & " " & rdr("nomcte").ToString)
                    ' N0 drops the decimals and groups thousands by the current culture, for
                    ' example 119000 as "119.000" or "119,000".
                    dt.Rows.Add("Total", String.Format("{0:N0}", rdr("total")))
                    dt.Rows.Add("DTE firmado", If(IsDBNull(rdr("fecha")), "No generado", rdr("fecha").ToString))
                    dt.Rows.Add("Estado SII", EstadoSii(CInt(rdr("estado_sii"))))
                Else
                    ' When no document matches, the grid shows this single row.
                    dt.Rows.Add("Documento", "No se encontró el DTE " & tipoDte & " N° " & folio)
                End If
            End Using
        End Using
        DgvEstado.DataSource = dt
    End Sub

    ''' <summary>The state codes as the DTE grids paint them (FrmMenuPrincipal.DocumentosFiltro BtnEstadoSii_BeforeCellPaint).</summary>
    Public Shared Function EstadoSii(ByVal codigo As Integer) As String
        ' For example, 2 gives "En espera", and 0 or 6 gives "No aplica". It is Shared, so the
        ' cession and history dialogs reuse the same wording.
        Select Case codigo
            Case 1, 2 : Return "En espera"
            Case 3 : Return "Aceptado"
            Case 4 : Return "Aceptado con reparos"
            Case 5 : Return "Rechazado"
            Case Else : Return "No aplica"
        End Select
    End Function
End Class
