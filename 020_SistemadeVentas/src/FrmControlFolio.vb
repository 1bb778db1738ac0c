''' <summary>
''' Folio control: the folio authorizations (CAF) loaded in VENcaf per SII document type, with the
''' folios used (the DTEs stored in VenDte inside the range), the last one and those left; a CAF
''' file from the SII is loaded into VENcaf as Dte.vb loaded it into VenDteFolios. Below, the ranges
''' each cash desk holds (VenFoliosCaja) with the documents saved in them, those left and the folio its
''' point of sale takes next (ClsFoliosOffline; 0 when none is left).
''' </summary>
Public Class FrmControlFolio

    Private Sub FrmControlFolio_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Listar()
    End Sub

    Public Sub Listar()
        Dim sql As String = "SELECT c.codsii AS Tipo, s.nomsii AS Documento, c.folini AS Desde, c.folfin AS Hasta, " &
            "(SELECT COUNT(*) FROM VenDte d WHERE d.codsii = c.codsii AND d.numinv BETWEEN c.folini AND c.folfin) AS Usados, " &
            "(SELECT ISNULL(MAX(d.numinv), 0) FROM VenDte d WHERE d.codsii = c.codsii AND d.numinv BETWEEN c.folini AND c.folfin) AS Ultimo, " &
            "c.folfin - c.folini + 1 - (SELECT COUNT(*) FROM VenDte d WHERE d.codsii = c.codsii AND d.numinv BETWEEN c.folini AND c.folfin) AS Disponibles " &
            "FROM VENcaf c LEFT JOIN venDocumentosSii s ON s.codsii = c.codsii ORDER BY c.codsii, c.folini"
        Dim dt As New DataTable
        Using cn As New SqlClient.SqlConnection(StrCon)
            Call New SqlClient.SqlDataAdapter(sql, cn).Fill(dt)
        End Using
        DgvFolios.DataSource = dt

        Dim cajas As New DataTable
        Using cn As New SqlClient.SqlConnection(StrCon)
            Call New SqlClient.SqlDataAdapter("SELECT f.sucursal AS Sucursal, f.caja AS Caja, c.descripcion AS Descripcion, f.codsii AS Tipo, f.folini AS Desde, f.folfin AS Hasta, " &
                "(SELECT COUNT(*) FROM venEncabezado e WHERE e.codsii = f.codsii AND e.numinv BETWEEN f.folini AND f.folfin) AS Usados, " &
                "f.folfin - f.folini + 1 - (SELECT COUNT(*) FROM venEncabezado e WHERE e.codsii = f.codsii AND e.numinv BETWEEN f.folini AND f.folfin) AS Disponibles " &
                "FROM VenFoliosCaja f LEFT JOIN pvtCajas c ON c.sucursal = f.sucursal AND c.codigo = f.caja ORDER BY f.sucursal, f.caja, f.codsii, f.folini", cn).Fill(cajas)
        End Using
        cajas.Columns.Add("Proximo", GetType(Long))
        Dim folios As New ClsFoliosOffline
        For Each fila As DataRow In cajas.Rows
            Dim folio = folios.ObtenerProximoFolio(StrCon, fila("Sucursal"), fila("Caja"), fila("Tipo"))
            If Not folios.VerificarFolioEnRango(StrCon, folio, fila("Sucursal"), fila("Caja"), fila("Tipo")) Then folio = folios.ObtenerProximoRango(StrCon, folio, fila("Sucursal"), fila("Caja"), fila("Tipo"))
            fila("Proximo") = folio
        Next
        DgvFoliosCaja.DataSource = cajas
    End Sub

    Private Sub BtnCargarCaf_Click(sender As Object, e As EventArgs) Handles BtnCargarCaf.Click
        Using dlg As New OpenFileDialog With {.Filter = "CAF (*.xml)|*.xml", .Title = "Cargar folios (CAF)"}
            If dlg.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            Try
                CargarCaf(dlg.FileName)
                Listar()
            Catch ex As Exception
                Alerta_Msgbox("El archivo no es un CAF válido: " & ex.Message, "Alerta")
            End Try
        End Using
    End Sub

    ''' <summary>Stores the CAF file under its type and range (DA/TD, DA/RNG/D and H), replacing a range loaded before.</summary>
    Public Sub CargarCaf(ByVal ruta As String)
        Dim archivo As Byte() = IO.File.ReadAllBytes(ruta)
        Dim xmlDoc As New Xml.XmlDocument
        xmlDoc.Load(New IO.MemoryStream(archivo))
        Dim da As Xml.XmlNode = xmlDoc.SelectSingleNode("//CAF/DA")
        If da Is Nothing OrElse da.SelectSingleNode("RNG/D") Is Nothing Then Throw New Exception("no tiene tipo ni rango de folios.")
        Using cn As New SqlClient.SqlConnection(StrCon)
            Dim cmd As New SqlClient.SqlCommand("DELETE FROM VENcaf WHERE codsii = @codsii AND folini = @folini; INSERT INTO VENcaf (codsii, folini, folfin, caf) VALUES (@codsii, @folini, @folfin, @caf)", cn)
            cmd.Parameters.AddWithValue("@codsii", CInt(da.SelectSingleNode("TD").InnerText))
            cmd.Parameters.AddWithValue("@folini", CLng(da.SelectSingleNode("RNG/D").InnerText))
            cmd.Parameters.AddWithValue("@folfin", CLng(da.SelectSingleNode("RNG/H").InnerText))
            cmd.Parameters.Add("@caf", SqlDbType.VarBinary).Value = archivo
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

End Class
