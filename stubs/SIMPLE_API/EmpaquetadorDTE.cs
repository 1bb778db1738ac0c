// Stand-in for the envelope packer: puts signed documents (as written by GeneradorDTE) into one
// EnvioDTE envelope for a receiver, with the cover (Caratula) from the caller's Empresa, signs
// the set with the caller's certificate and writes it into dteRaiz. The schemas folder is not
// read: the SII's XSD files are not shipped.
using System;
using System.Collections.Generic;
using System.Linq;
using System.Security.Cryptography.X509Certificates;
using System.Text.RegularExpressions;
using System.Xml;
using System.Xml.Linq;

namespace SIMPLE_API.AutoGeneradorDTE
{
    public class EmpaquetadorDTE
    {
        private static readonly XNamespace ns = FirmaXml.NamespaceSii;

        private readonly Empresa empresa;
        private readonly X509Certificate2 certificado;
        private readonly Uri dteRaiz;

        public EmpaquetadorDTE(Empresa empresa, X509Certificate2 certificado, Uri dteRaiz, Uri esquemas)
        {
            this.empresa = empresa;
            this.certificado = certificado;
            this.dteRaiz = dteRaiz;
        }

        public Uri EmpaquetarDTE(List<Uri> uriDTE, string rutReceptor)
        {
            var dtes = uriDTE.Select(u => FirmaXml.Cargar(u.LocalPath).DocumentElement).ToList();
            string rutEmisor = empresa.Rut + "-" + empresa.DV;
            // The sender is the certificate's holder, whose RUT the SII puts in its subject.
            var rutEnvia = Regex.Match(certificado.Subject, @"\d{7,8}-[\dkK]");
            var caratula = new XElement(ns + "Caratula", new XAttribute("version", "1.0"),
                new XElement(ns + "RutEmisor", rutEmisor),
                new XElement(ns + "RutEnvia", rutEnvia.Success ? rutEnvia.Value : rutEmisor),
                new XElement(ns + "RutReceptor", rutReceptor),
                new XElement(ns + "FchResol", empresa.FechaResolucion.ToString("yyyy-MM-dd")),
                new XElement(ns + "NroResol", empresa.NumeroResolucion),
                new XElement(ns + "TmstFirmaEnv", DateTime.Now.ToString("yyyy-MM-ddTHH:mm:ss")),
                dtes.GroupBy(d => d.GetElementsByTagName("TipoDTE", FirmaXml.NamespaceSii)[0].InnerText)
                    .Select(g => new XElement(ns + "SubTotDTE", new XElement(ns + "TpoDTE", g.Key), new XElement(ns + "NroDTE", g.Count()))));

            var doc = new XmlDocument { PreserveWhitespace = true };
            doc.LoadXml(new XElement(ns + "EnvioDTE", new XAttribute("version", "1.0"),
                new XElement(ns + "SetDTE", new XAttribute("ID", "SetDoc"), caratula)).ToString(SaveOptions.DisableFormatting));
            foreach (var dte in dtes)
                doc.DocumentElement.FirstChild.AppendChild(doc.ImportNode(dte, true));
            FirmaXml.Firmar(doc, "SetDoc", certificado);

            var uriSobre = new Uri(dteRaiz, "EnvioDTE_" + rutReceptor + "_" + DateTime.Now.ToString("yyyyMMddHHmmss") + ".xml");
            FirmaXml.Guardar(doc, uriSobre.LocalPath);
            return uriSobre;
        }
    }
}
