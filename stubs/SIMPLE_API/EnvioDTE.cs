// Stand-in for sending an envelope to the tax authority's (SII) reception service, which answers
// with a track ID. It lives in this assembly because it takes SIMPLE_API's Empresa and X509.
// That service is a host that is not here: the envelope's signature is checked as the reception
// would, nothing is sent, and the answer carries no track ID (0); log says why.
using System;
using System.Xml;
using SIMPLE_API;
using SIMPLE_API.AutoGeneradorDTE;
using SIMPLE_API.CertificadoX509;

namespace ChileSystems.DTE.WS.EnvioDTE
{
    public static class EnvioDTE
    {
        public static ResultadoEnvio EnviarPaquete(Uri uriPaquete, Empresa empresa, X509 certificado, bool produccion, Uri dteRaiz, out string log)
        {
            var doc = FirmaXml.Cargar(uriPaquete.LocalPath);
            var firma = doc.DocumentElement.LastChild as XmlElement;
            if (firma == null || firma.LocalName != "Signature" || !FirmaXml.Verificar(doc, firma))
                log = "El sobre " + uriPaquete.LocalPath + " no tiene una firma válida.";
            else
                log = "Sin servicio de recepción del SII: el sobre " + uriPaquete.LocalPath + " no se envió.";
            return new ResultadoEnvio();
        }
    }

    public class ResultadoEnvio
    {
        public long TrackId { get; }
    }
}
