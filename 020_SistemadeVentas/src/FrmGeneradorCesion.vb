Imports SEmpresa = Sistema_de_Ventas.My.DTE.Estructuras.Empresa.mdlEmpresa

''' <summary>
''' The assignment (cesión) of the chosen invoices to a factoring company: one AEC per invoice, built
''' from its signed DTE (VenDte), with the cession signed as the SII asks, and stored in xmlcesion_&lt;rut&gt;
''' of the invoicing database, where the assignment grid reads its state (estado_cesion 1 = waiting).
''' </summary>
Public Class FrmGeneradorCesion
    ''' <summary>A DTE picked for assignment.</summary>
    Public Class IdentificacionDte
        Public Property Codsii As String
        Public Property Numdoc As String
    End Class

    Private ReadOnly documentos As List(Of IdentificacionDte)
    Private Shared ReadOnly ns As XNamespace = "http://www.sii.cl/SiiDte"

    Public Sub New(ByVal documentos As List(Of IdentificacionDte))
        InitializeComponent()
        Me.documentos = documentos
        DgvDocumentos.DataSource = documentos.Select(Function(d) New With {.Tipo = d.Codsii, .Folio = d.Numdoc}).ToList()
    End Sub

    Private Sub BtnGenerar_Click(sender As Object, e As EventArgs) Handles BtnGenerar.Click
        If TxtRutCesionario.Text.Trim = "" OrElse TxtNombreCesionario.Text.Trim = "" Then
            Alerta_Msgbox("Debe ingresar el RUT y la razón social del cesionario.", "Alerta")
            Exit Sub
        End If
        Try
            Generar()
            DialogResult = DialogResult.OK
        Catch ex As Exception
            Alerta_Msgbox("No se pudo generar la cesión: " & ex.Message, "Alerta")
        End Try
    End Sub

    ''' <summary>Builds, signs and stores the AEC of each document.</summary>
    Public Sub Generar()
        Dim tabla As String = "xmlcesion_" & SEmpresa.Rut
        Dim rutEmisor As String = SEmpresa.Rut & "-" & SEmpresa.DV
        For Each documento In documentos
            Dim dte As New Xml.XmlDocument With {.PreserveWhitespace = True}
            Dim estadoSii As Integer
            Using cn As New SqlClient.SqlConnection(StrCon)
                Dim cmd As New SqlClient.SqlCommand("SELECT d.xml, e.estado_sii FROM VenDte d INNER JOIN venEncabezado e ON e.codsii = d.codsii AND e.numinv = d.numinv WHERE d.codsii = @codsii AND d.numinv = @folio", cn)
                cmd.Parameters.AddWithValue("@codsii", CInt(documento.Codsii))
                cmd.Parameters.AddWithValue("@folio", CLng(documento.Numdoc))
                cn.Open()
                Using rdr = cmd.ExecuteReader()
                    If Not rdr.Read() Then Throw New Exception("el documento " & documento.Codsii & " N° " & documento.Numdoc & " no tiene su DTE generado.")
                    dte.LoadXml(rdr("xml").ToString)
                    estadoSii = CInt(rdr("estado_sii"))
                End Using
            End Using
            Dim dato = Function(nombre As String) dte.GetElementsByTagName(nombre, ns.NamespaceName)(0).InnerText
            Dim sufijo As String = "T" & documento.Codsii & "F" & documento.Numdoc
            Dim ahora As String = Now.ToString("yyyy-MM-ddTHH:mm:ss")

            Dim aec As New Xml.XmlDocument With {.PreserveWhitespace = True}
            aec.LoadXml(New XElement(ns + "AEC", New XAttribute("version", "1.0"),
                New XElement(ns + "DocumentoAEC", New XAttribute("ID", "AEC_" & sufijo),
                    New XElement(ns + "Caratula", New XAttribute("version", "1.0"),
                        New XElement(ns + "RutCedente", rutEmisor), New XElement(ns + "RutCesionario", TxtRutCesionario.Text.Trim),
                        New XElement(ns + "NmbContacto", SEmpresa.RazonSocial), New XElement(ns + "TmstFirmaEnvio", ahora)),
                    New XElement(ns + "Cesiones",
                        New XElement(ns + "DTECedido", New XAttribute("version", "1.0"),
                            New XElement(ns + "DocumentoDTECedido", New XAttribute("ID", "DTECedido_" & sufijo), New XElement(ns + "TmstFirma", ahora))),
                        New XElement(ns + "Cesion", New XAttribute("version", "1.0"),
                            New XElement(ns + "DocumentoCesion", New XAttribute("ID", "Cesion_" & sufijo),
                                New XElement(ns + "SeqCesion", 1),
                                New XElement(ns + "IdDTE", New XElement(ns + "TipoDTE", documento.Codsii), New XElement(ns + "RUTEmisor", rutEmisor),
                                    New XElement(ns + "RUTReceptor", dato("RUTRecep")), New XElement(ns + "Folio", documento.Numdoc),
                                    New XElement(ns + "FchEmis", dato("FchEmis")), New XElement(ns + "MntTotal", dato("MntTotal"))),
                                New XElement(ns + "Cedente", New XElement(ns + "RUT", rutEmisor), New XElement(ns + "RazonSocial", SEmpresa.RazonSocial),
                                    New XElement(ns + "Direccion", SEmpresa.Direccion),
                                    New XElement(ns + "RUTAutorizado", New XElement(ns + "RUT", rutEmisor), New XElement(ns + "Nombre", SEmpresa.RazonSocial))),
                                New XElement(ns + "Cesionario", New XElement(ns + "RUT", TxtRutCesionario.Text.Trim), New XElement(ns + "RazonSocial", TxtNombreCesionario.Text.Trim),
                                    New XElement(ns + "Direccion", TxtDireccionCesionario.Text.Trim)),
                                New XElement(ns + "MontoCesion", dato("MntTotal")),
                                New XElement(ns + "UltimoVencimiento", If(dte.GetElementsByTagName("FchVenc", ns.NamespaceName).Count > 0, dato("FchVenc"), dato("FchEmis"))),
                                New XElement(ns + "TmstCesion", ahora)))))).ToString(SaveOptions.DisableFormatting))
            ' The signed DTE goes whole into the ceded document, before its time stamp.
            Dim cedido = CType(aec.GetElementsByTagName("DocumentoDTECedido", ns.NamespaceName)(0), Xml.XmlElement)
            cedido.PrependChild(aec.ImportNode(dte.DocumentElement, True))
            Firmar(aec, "DTECedido_" & sufijo, CType(cedido.ParentNode, Xml.XmlElement))
            Firmar(aec, "Cesion_" & sufijo, CType(aec.GetElementsByTagName("Cesion", ns.NamespaceName)(0), Xml.XmlElement))
            Firmar(aec, "AEC_" & sufijo)

            Using cn As New SqlClient.SqlConnection(cnxGlobalProducion)
                Dim cmd As New SqlClient.SqlCommand("DELETE FROM " & tabla & " WHERE tipo_sii = @tipo AND numdoc = @numdoc; " &
                    "INSERT INTO " & tabla & " (tipo_sii, numdoc, fecha_ingreso, cesionario, estado_sii, estado_cesion, aec_xml) VALUES (@tipo, @numdoc, @fecha, @cesionario, @estado, 1, @xml)", cn)
                cmd.Parameters.AddWithValue("@tipo", CInt(documento.Codsii))
                cmd.Parameters.AddWithValue("@numdoc", CLng(documento.Numdoc))
                cmd.Parameters.AddWithValue("@fecha", Now)
                cmd.Parameters.AddWithValue("@cesionario", TxtNombreCesionario.Text.Trim)
                cmd.Parameters.AddWithValue("@estado", estadoSii)
                cmd.Parameters.Add("@xml", SqlDbType.VarBinary).Value = System.Text.Encoding.GetEncoding("ISO-8859-1").GetBytes("<?xml version=""1.0"" encoding=""ISO-8859-1""?>" & aec.OuterXml)
                cn.Open()
                cmd.ExecuteNonQuery()
            End Using
        Next
    End Sub
End Class
