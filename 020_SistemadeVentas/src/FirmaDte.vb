Imports System.Security.Cryptography.Xml
Imports System.Security.Cryptography.X509Certificates

''' <summary>
''' The XML signature the SII asks for on the RCOF and the assignment (AEC): enveloped, RSA-SHA1,
''' over the element with the ID given, with the company's certificate (venParametros.dteCertificado).
''' </summary>
Module FirmaDte
    Public Sub Firmar(ByVal doc As Xml.XmlDocument, ByVal id As String, Optional ByVal destino As Xml.XmlElement = Nothing)
        Dim certificado = ObtenerCertificado().Certificado
        Dim firma As New SignedXml(doc) With {.SigningKey = certificado.GetRSAPrivateKey()}
        firma.SignedInfo.SignatureMethod = SignedXml.XmlDsigRSASHA1Url
        Dim referencia As New Reference("#" & id) With {.DigestMethod = SignedXml.XmlDsigSHA1Url}
        firma.AddReference(referencia)
        firma.KeyInfo = New KeyInfo()
        firma.KeyInfo.AddClause(New RSAKeyValue(certificado.GetRSAPublicKey()))
        firma.KeyInfo.AddClause(New KeyInfoX509Data(certificado))
        firma.ComputeSignature()
        If destino Is Nothing Then destino = doc.DocumentElement
        destino.AppendChild(doc.ImportNode(firma.GetXml(), True))
    End Sub
End Module
