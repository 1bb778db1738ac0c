// Stand-in for SIMPLE_API's folio statistics query. It asks the tax authority (SII) for the
// company's folio authorisations with its certificate; that service is a host that is not here,
// so the query always fails, and 020 (QuerysDocumentos.vb) keeps the answer it had.
using System;
using System.Security.Cryptography.X509Certificates;
using Hefesto.sii.get.cafs;

namespace SIMPLE_API.AutoFolios
{
    public static class AutoFolio
    {
        public static HefRespuesta ObtenerEstadisticas(string rut, string dv, X509Certificate2 certificado, bool produccion)
        {
            throw new InvalidOperationException("El servicio de folios del SII no está disponible: no se consultó " + rut + "-" + dv + ".");
        }
    }
}
