// Stand-in for the ChileSystems.DTE.Engine document model: the electronic tax document (DTE) and
// the folio authorisation (CAF) in the XML the tax authority (SII) defines, read with
// XmlSerializer. Only what 020 reads is mapped: the document's ID and stamp (TED) for
// clsAwsDte.vb, and the CAF that ClsDocumentos.vb deserializes and hands to SIMPLE_API.
using System;
using System.Drawing;
using System.Text;
using System.Text.RegularExpressions;
using System.Xml;
using System.Xml.Serialization;
using ZXing;
using ZXing.PDF417;
using ZXing.PDF417.Internal;

namespace ChileSystems.DTE.Engine.Documento
{
    [XmlRoot("DTE", Namespace = NamespaceSii)]
    public class DTE
    {
        public const string NamespaceSii = "http://www.sii.cl/SiiDte";

        [XmlAttribute("version")] public string Version = "1.0";
        [XmlElement("Documento")] public DocumentoDTE Documento;
        [XmlElement("Exportaciones")] public DocumentoDTE Exportaciones;

        // The stamp printed on the document: its TED as flat XML without namespaces, in a PDF417
        // barcode (error correction level 5, ISO-8859-1). On failure it returns null and says why
        // in log.
        public Bitmap TimbrePDF417(out string log)
        {
            var doc = Documento != null && !string.IsNullOrEmpty(Documento.Id) ? Documento : Exportaciones;
            if (doc == null || doc.TED == null)
            {
                log = "El documento no tiene TED.";
                return null;
            }
            try
            {
                var writer = new BarcodeWriter
                {
                    Format = BarcodeFormat.PDF_417,
                    Options = new PDF417EncodingOptions { ErrorCorrection = PDF417ErrorCorrectionLevel.L5, CharacterSet = "ISO-8859-1", Margin = 2 }
                };
                log = "";
                return writer.Write(doc.TED.TextoPlano());
            }
            catch (Exception ex)
            {
                log = ex.Message;
                return null;
            }
        }
    }

    public class DocumentoDTE
    {
        [XmlAttribute("ID")] public string Id;
        [XmlElement("TED")] public TimbreElectronico TED;
    }

    // The TED: the document's basic data (DD) signed with the CAF's private key (FRMT).
    public class TimbreElectronico
    {
        [XmlAttribute("version")] public string Version = "1.0";
        [XmlElement("DD")] public DatosBasicos DatosBasicos;
        [XmlElement("FRMT")] public FirmaTimbre Firma;

        internal string TextoPlano()
        {
            var sb = new StringBuilder();
            var ajustes = new XmlWriterSettings { OmitXmlDeclaration = true, Indent = false };
            using (var xw = XmlWriter.Create(sb, ajustes))
                new XmlSerializer(typeof(TimbreElectronico), new XmlRootAttribute("TED") { Namespace = DTE.NamespaceSii }).Serialize(xw, this);
            var texto = Regex.Replace(sb.ToString(), @"\s+xmlns(:\w+)?=""[^""]*""", "");
            return Regex.Replace(texto, @">\s+<", "><");
        }
    }

    public class DatosBasicos
    {
        [XmlElement("RE")] public string RutEmisor;
        [XmlElement("TD")] public int TipoDTE;
        [XmlElement("F")] public long FolioDTE;
        [XmlElement("FE")] public string FechaEmision;
        [XmlElement("RR")] public string RutReceptor;
        [XmlElement("RSR")] public string RazonSocialReceptor;
        [XmlElement("MNT")] public long MontoTotal;
        [XmlElement("IT1")] public string PrimerItem;
        [XmlAnyElement("CAF")] public XmlElement CAF;
        [XmlElement("TSTED")] public string Timestamp;
    }

    public class FirmaTimbre
    {
        [XmlAttribute("algoritmo")] public string Algoritmo;
        [XmlText] public string Valor;
    }

    // The CAF file as the SII hands it out: the authorisation (CAF, kept as it is, since the stamp
    // carries it verbatim) and the private key (RSASK, PEM) that stamps the folios it covers.
    [XmlRoot("AUTORIZACION")]
    public class Autorizacion
    {
        [XmlAnyElement("CAF")] public XmlElement CAF;
        [XmlElement("RSASK")] public string RSASK;
    }
}
