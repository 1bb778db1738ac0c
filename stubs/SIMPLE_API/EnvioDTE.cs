// Stand-in for sending an envelope to the tax authority's (SII) reception service, which answers
// with a track ID. It lives in this assembly because it takes SIMPLE_API's Empresa and X509.
// That service is a host that is not here, so this does the reception's work on this machine: the
// envelope's signature is checked as the reception would; a refused envelope gets track ID 0 (log
// says why); an accepted one is kept in the reception folder "RecepcionSII" under dteRaiz as
// <track ID>.xml, its track ID one more than the highest kept there (so increasing across runs).
using System;
using System.IO;
using System.Linq;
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
            {
                log = "El sobre " + uriPaquete.LocalPath + " no tiene una firma válida.";
                return new ResultadoEnvio();
            }
            var carpeta = new Uri(dteRaiz, "RecepcionSII/").LocalPath;
            Directory.CreateDirectory(carpeta);
            long trackId = Directory.GetFiles(carpeta, "*.xml")
                .Select(f => long.TryParse(Path.GetFileNameWithoutExtension(f), out var n) ? n : 0).DefaultIfEmpty(0).Max() + 1;
            // Another sender may take the same number at the same time: the next free one then.
            while (true)
            {
                try { File.Copy(uriPaquete.LocalPath, Path.Combine(carpeta, trackId + ".xml")); break; }
                catch (IOException) when (File.Exists(Path.Combine(carpeta, trackId + ".xml"))) { trackId++; }
            }
            log = "Sobre " + uriPaquete.LocalPath + " recibido con el número de atención " + trackId + ".";
            return new ResultadoEnvio { TrackId = trackId };
        }
    }

    public class ResultadoEnvio
    {
        public long TrackId { get; internal set; }
    }
}
