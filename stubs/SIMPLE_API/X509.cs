// Stand-in for SIMPLE_API's certificate helpers: loads the company's signing certificate (a
// Base64 PFX kept in venParametros.dteCertificado) and reports its validity from its own dates.
using System;
using System.Security.Cryptography.X509Certificates;

namespace SIMPLE_API.CertificadoX509
{
    public static class X509Handler
    {
        public static X509Certificate2 ObtenerX509(string base64, string clave)
        {
            return new X509Certificate2(Convert.FromBase64String(base64), clave, X509KeyStorageFlags.Exportable);
        }
    }

    public class X509
    {
        public X509()
        {
        }

        public X509(X509Certificate2 certificado)
        {
            Certificado = certificado;
        }

        public X509Certificate2 Certificado { get; }

        // Whole days left until the certificate expires; 0 or less once it has.
        public int VigentePor
        {
            get { return Certificado == null ? 0 : (int)Math.Floor((Certificado.NotAfter - DateTime.Now).TotalDays); }
        }

        public bool EsValidoAhora
        {
            get { return Certificado != null && Certificado.NotBefore <= DateTime.Now && DateTime.Now <= Certificado.NotAfter; }
        }
    }
}
