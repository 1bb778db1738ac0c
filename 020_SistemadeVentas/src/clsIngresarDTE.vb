''' <summary>
''' Base of clsEmitirDTE: records a generated electronic document (DTE) in the company database
''' (VenDte: SII code, folio (numinv), the signed XML and its PDF417 stamp), so it can be sent and printed later.
''' </summary>
Public Class clsIngresarDTE

    ''' <summary>
    ''' Reads the DTE XML at uriDTE and stores it under the SII code (TipoDTE) and folio of its
    ''' IdDoc, replacing a copy stored before, with the PDF417 stamp of its TED that clsImpresionDTE prints.
    ''' </summary>
    Protected Sub GuardarDTE(ByVal uriDTE As Uri)
        Dim xml As String = IO.File.ReadAllText(uriDTE.LocalPath)
        Dim doc = XDocument.Parse(xml)
        Dim idDoc = doc.Descendants().First(Function(e) e.Name.LocalName = "IdDoc")
        Dim codsii As Integer = CInt(idDoc.Elements().First(Function(e) e.Name.LocalName = "TipoDTE").Value)
        Dim folio As Long = CLng(idDoc.Elements().First(Function(e) e.Name.LocalName = "Folio").Value)

        Dim dte As ChileSystems.DTE.Engine.Documento.DTE
        Using archivo = IO.File.OpenRead(uriDTE.LocalPath)
            dte = CType(New Xml.Serialization.XmlSerializer(GetType(ChileSystems.DTE.Engine.Documento.DTE)).Deserialize(archivo), ChileSystems.DTE.Engine.Documento.DTE)
        End Using

        Using cn As New SqlClient.SqlConnection(MdlVariables.StrCon)
            Dim cmd As New SqlClient.SqlCommand("DELETE FROM VenDte WHERE codsii = @codsii AND numinv = @folio; INSERT INTO VenDte (codsii, numinv, xml, fecha, pdf417) VALUES (@codsii, @folio, @xml, @fecha, @pdf417)", cn)
            cmd.Parameters.AddWithValue("@codsii", codsii)
            cmd.Parameters.AddWithValue("@folio", folio)
            cmd.Parameters.AddWithValue("@xml", xml)
            cmd.Parameters.AddWithValue("@fecha", Now)
            cmd.Parameters.AddWithValue("@pdf417", clsAwsDte.GenerarImagenTimbre(dte, codsii, folio))
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

End Class
