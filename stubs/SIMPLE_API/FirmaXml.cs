// Part of the SIMPLE_API stand-in: the XML signature the tax authority (SII) asks for on documents
// and envelopes (enveloped beside the signed element, RSA-SHA1, the certificate in KeyInfo), made
// and checked with System.Security.Cryptography.Xml.
using System.Security.Cryptography.X509Certificates;
using System.Security.Cryptography.Xml;
using System.Text;
using System.Xml;

namespace SIMPLE_API
{
    internal static class FirmaXml
    {
        internal const string NamespaceSii = "http://www.sii.cl/SiiDte";
        internal static readonly Encoding Latin1 = Encoding.GetEncoding("ISO-8859-1");

        // Signs the element whose ID is id and appends the signature to the document's root.
        internal static void Firmar(XmlDocument doc, string id, X509Certificate2 certificado)
        {
            var firma = new SignedXml(doc) { SigningKey = certificado.GetRSAPrivateKey() };
            firma.SignedInfo.SignatureMethod = SignedXml.XmlDsigRSASHA1Url;
            firma.AddReference(new Reference("#" + id) { DigestMethod = SignedXml.XmlDsigSHA1Url });
            firma.KeyInfo = new KeyInfo();
            firma.KeyInfo.AddClause(new RSAKeyValue(certificado.GetRSAPublicKey()));
            firma.KeyInfo.AddClause(new KeyInfoX509Data(certificado));
            firma.ComputeSignature();
            doc.DocumentElement.AppendChild(doc.ImportNode(firma.GetXml(), true));
        }

        internal static bool Verificar(XmlDocument doc, XmlElement signature)
        {
            var firma = new SignedXml(doc);
            firma.LoadXml(signature);
            return firma.CheckSignature();
        }

        internal static XmlDocument Cargar(string ruta)
        {
            var doc = new XmlDocument { PreserveWhitespace = true };
            doc.Load(ruta);
            return doc;
        }

        internal static void Guardar(XmlDocument doc, string ruta)
        {
            using (var writer = XmlWriter.Create(ruta, new XmlWriterSettings { Encoding = Latin1 }))
                doc.Save(writer);
        }
    }
}
