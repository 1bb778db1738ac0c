// Stand-in for SIMPLE_API's document generator. It reads the flat file 020 writes for a document
// (records closed by "}", blocks by "~": header, issuer, receiver and totals; detail lines;
// discount; additional data; see AutoServicioGeneradorArchivoBoleta.vb; an invoice's file from
// ClsAcepta.ArchivoFACTURA adds a transport record and a block of references; the export file of
// ClsAcepta.ArchivoExportacion, types 110 to 112, has three header records, then blocks of customs data,
// totals in the document's currency and in pesos, detail lines and references), builds the DTE XML with
// the issuer from the Empresa the caller filled, stamps it (TED) with the folio authorisation
// (CAF) the caller passes, signs it with the caller's certificate and writes it into dteRaiz.
// The schemas folder is not read: the SII's XSD files are not shipped.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Security.Cryptography;
using System.Security.Cryptography.X509Certificates;
using System.Text.RegularExpressions;
using System.Xml;
using System.Xml.Linq;
using ChileSystems.DTE.Engine.Documento;
using ChileSystems.DTE.WS.EnvioDTE;
using SIMPLE_API.CertificadoX509;

namespace SIMPLE_API.AutoGeneradorDTE
{
    public class GeneradorDTE
    {
        private const string RutSii = "60803000-K";
        private static readonly XNamespace ns = FirmaXml.NamespaceSii;

        private readonly Empresa empresa;
        private readonly Autorizacion caf;
        private readonly X509Certificate2 certificado;
        private readonly Uri archivo;
        private readonly Uri dteRaiz;
        private readonly bool produccion;
        private Uri uriDte;

        public GeneradorDTE(Empresa empresa, Autorizacion caf, X509Certificate2 certificado, Uri archivo, Uri dteRaiz, Uri esquemas, bool produccion)
        {
            this.empresa = empresa;
            this.caf = caf;
            this.certificado = certificado;
            this.archivo = archivo;
            this.dteRaiz = dteRaiz;
            this.produccion = produccion;
        }

        // Generates the document, packs it for the SII and sends it; the answer's track ID.
        public long GenerarI()
        {
            var sobre = new EmpaquetadorDTE(empresa, certificado, dteRaiz, null).EmpaquetarDTE(new List<Uri> { GenerarII() }, RutSii);
            string log;
            return EnvioDTE.EnviarPaquete(sobre, empresa, new X509(certificado), produccion, dteRaiz, out log).TrackId;
        }

        public Uri GenerarII()
        {
            if (!empresa.DatosOK)
                throw new InvalidOperationException("Los datos de la empresa están incompletos.");

            var bloques = File.ReadAllText(archivo.LocalPath, FirmaXml.Latin1).Split('~')
                .Select(b => b.Split('}').Select(r => r.Trim('\r', '\n')).Where(r => r.Length > 0 && r != "\\").Select(r => r.Split('|')).ToList())
                .ToList();
            string[] Registro(int bloque, int n) => bloque < bloques.Count && n < bloques[bloque].Count ? bloques[bloque][n] : new string[0];
            // The invoice file (ClsAcepta.ArchivoFACTURA) has a transport record before the totals and
            // its own field order; the receipt file has four header records; the export file its own
            // blocks (position -1: a field it does not carry).
            string[] enc = Registro(0, 0), rec = Registro(0, 2);
            int tipo = int.Parse(Campo(enc, 0));
            bool exportacion = tipo >= 110 && tipo <= 112, factura = bloques[0].Count >= 5;
            string[] tot = exportacion ? Registro(2, 0) : Registro(0, factura ? 4 : 3), dsc = exportacion ? new string[0] : Registro(2, 0);
            int[] pEnc = exportacion ? new[] { 5, 6 } : factura ? new[] { 7, 8 } : new[] { 3, 6 }, pRec = exportacion ? new[] { 5, 6, 7, 8 } : factura ? new[] { 4, 6, 7, 8 } : new[] { 3, 4, 5, 6 };
            int[] pTot = exportacion ? new[] { -1, 1, -1, -1, 2 } : factura ? new[] { 0, 1, 2, 3, 15 } : new[] { 6, 0, 8, 7, 2 };
            int[] pDet = exportacion ? new[] { 2, 3, 4, 5, 6, 7, -1 } : factura ? new[] { 5, 6, 7, 8, 9, 15, 11 } : new[] { 3, 4, 5, 6, 7, 8, -1 };
            int[] pDsc = factura ? new[] { 2, 3 } : new[] { 3, 4 }, pRef = exportacion ? new[] { 3, 4, -1 } : new[] { 4, 5, 6 };
            int bDet = exportacion ? 3 : 1, bRef = exportacion ? 4 : 3;
            var detalles = bloques.Count > bDet ? bloques[bDet] : new List<string[]>();
            var referencias = (factura || exportacion) && bloques.Count > bRef ? bloques[bRef].Where(r => Campo(r, 0) != "").ToList() : new List<string[]>();
            // The export's customs record (sale mode and clause, transport, ports, weights, countries,
            // packages) and its packages record.
            string[] adu = Registro(1, 0), bul = Registro(1, 1);
            var aduana = !exportacion ? null : new XElement(ns + "Transporte", new XElement(ns + "Aduana",
                new[] { "CodModVenta", "CodClauVenta", "TotClauVenta", "CodViaTransp", "NombreTransp", "RUTCiaTransp", "NomCiaTransp", "CodPtoEmbarque", "IdAdicPtoEmb",
                    "CodPtoDesemb", "IdAdicPtoDesemb", "Tara", "CodUnidMedTara", "PesoBruto", "CodUnidPesoBruto", "PesoNeto", "CodUnidPesoNeto" }.Select((n, i) => El(n, Campo(adu, i))),
                El("TotBultos", Campo(adu, 19)),
                Campo(bul, 0) == "" ? null : new XElement(ns + "TipoBultos", new[] { "CodTpoBultos", "CantBultos", "Marcas", "IdContainer", "Sello" }.Select((n, i) => El(n, Campo(bul, i)))),
                El("CodPaisRecep", Campo(adu, 17)), El("CodPaisDestin", Campo(adu, 18))));

            long folio = long.Parse(Campo(enc, 1));
            var da = caf.CAF["DA"];
            int tipoCaf = int.Parse(da["TD"].InnerText);
            long desde = long.Parse(da["RNG"]["D"].InnerText), hasta = long.Parse(da["RNG"]["H"].InnerText);
            if (tipoCaf != tipo || folio < desde || folio > hasta)
                throw new InvalidOperationException($"El CAF (tipo {tipoCaf}, folios {desde} a {hasta}) no autoriza el folio {folio} del tipo {tipo}.");

            string rutEmisor = empresa.Rut + "-" + empresa.DV, fecha = Campo(enc, 2);
            var encabezado = new XElement(ns + "Encabezado",
                new XElement(ns + "IdDoc", El("TipoDTE", tipo.ToString()), El("Folio", folio.ToString()), El("FchEmis", fecha), El("FmaPago", Campo(enc, pEnc[0])), El("FchVenc", Campo(enc, pEnc[1]))),
                new XElement(ns + "Emisor", El("RUTEmisor", rutEmisor), El("RznSoc", empresa.RazonSocial), El("GiroEmis", empresa.GiroComercial), El("DirOrigen", empresa.Direccion), El("CmnaOrigen", empresa.Comuna)),
                new XElement(ns + "Receptor", El("RUTRecep", Campo(rec, 0)), El("CdgIntRecep", Campo(rec, 1)), El("RznSocRecep", Campo(rec, 2)), El("Contacto", Campo(rec, pRec[0])), El("DirRecep", Campo(rec, pRec[1])), El("CmnaRecep", Campo(rec, pRec[2])), El("CiudadRecep", Campo(rec, pRec[3]))),
                aduana,
                new XElement(ns + "Totales", exportacion ? El("TpoMoneda", Campo(tot, 0)) : null,
                    El("MntNeto", Campo(tot, pTot[0])), El("MntExe", Campo(tot, pTot[1])), El("TasaIVA", Campo(tot, pTot[2])), El("IVA", Campo(tot, pTot[3])), El("MntTotal", Campo(tot, pTot[4]))),
                !exportacion ? null : new XElement(ns + "OtraMoneda", El("TpoMoneda", Campo(tot, 4)), El("TpoCambio", Campo(tot, 5)), El("MntExeOtrMnda", Campo(tot, 6)), El("MntTotOtrMnda", Campo(tot, 7))));
            // A line's discount (only the invoice file carries it, 0 when none) is its DescuentoMonto.
            var lineas = detalles.Select((d, i) => new XElement(ns + "Detalle", El("NroLinDet", (i + 1).ToString()),
                Campo(d, 1) == "" ? null : new XElement(ns + "CdgItem", El("TpoCodigo", "INT1"), El("VlrCodigo", Campo(d, 1))),
                El("NmbItem", Campo(d, pDet[0])), El("DscItem", Campo(d, pDet[1])), El("QtyItem", Campo(d, pDet[2])), El("UnmdItem", Campo(d, pDet[3])), El("PrcItem", Campo(d, pDet[4])),
                El("DescuentoMonto", Campo(d, pDet[6]).TrimStart('0')), El("MontoItem", Campo(d, pDet[5])))).ToList();
            var descuento = Campo(dsc, 0) == "" ? null : new XElement(ns + "DscRcgGlobal", El("NroLinDR", "1"), El("TpoMov", Campo(dsc, 0)), El("TpoValor", Campo(dsc, pDsc[0])), El("ValorDR", Campo(dsc, pDsc[1])));
            var refs = referencias.Select((r, i) => new XElement(ns + "Referencia", El("NroLinRef", (i + 1).ToString()), El("TpoDocRef", Campo(r, 0)), El("IndGlobal", Campo(r, 1)),
                El("FolioRef", Campo(r, 2)), El("FchRef", Campo(r, pRef[0])), El("CodRef", Campo(r, pRef[1])), El("RazonRef", Campo(r, pRef[2])))).ToList();

            // The stamp: the document's basic data with the CAF, signed with the CAF's key over
            // its flat text, as it goes into the PDF417 barcode.
            string ahora = DateTime.Now.ToString("yyyy-MM-ddTHH:mm:ss");
            var dd = new XElement("DD", new XElement("RE", rutEmisor), new XElement("TD", tipo), new XElement("F", folio), new XElement("FE", fecha),
                new XElement("RR", Campo(rec, 0)), new XElement("RSR", Corto(Campo(rec, 2))), new XElement("MNT", Campo(tot, pTot[4])),
                new XElement("IT1", Corto(detalles.Select(d => Campo(d, pDet[0])).FirstOrDefault() ?? "")), XElement.Parse(caf.CAF.OuterXml), new XElement("TSTED", ahora));
            byte[] firmaDD;
            using (var llave = LlaveRsa(caf.RSASK))
                firmaDD = llave.SignData(FirmaXml.Latin1.GetBytes(dd.ToString(SaveOptions.DisableFormatting)), HashAlgorithmName.SHA1, RSASignaturePadding.Pkcs1);
            var ted = new XElement("TED", new XAttribute("version", "1.0"), dd, new XElement("FRMT", new XAttribute("algoritmo", "SHA1withRSA"), Convert.ToBase64String(firmaDD)));
            foreach (var e in ted.DescendantsAndSelf())
                e.Name = ns + e.Name.LocalName;

            string id = "F" + folio + "T" + tipo;
            var documento = new XElement(ns + (tipo >= 110 && tipo <= 112 ? "Exportaciones" : "Documento"), new XAttribute("ID", id),
                encabezado, lineas, descuento, refs, ted, new XElement(ns + "TmstFirma", ahora));
            var doc = new XmlDocument { PreserveWhitespace = true };
            doc.LoadXml(new XElement(ns + "DTE", new XAttribute("version", "1.0"), documento).ToString(SaveOptions.DisableFormatting));
            FirmaXml.Firmar(doc, id, certificado);

            uriDte = new Uri(dteRaiz, "DTE_" + tipo + "_" + folio + ".xml");
            FirmaXml.Guardar(doc, uriDte.LocalPath);
            return uriDte;
        }

        public Uri ObtenerUriDTE()
        {
            return uriDte;
        }

        private static string Campo(string[] registro, int i) => i >= 0 && i < registro.Length ? registro[i].Trim() : "";

        private static string Corto(string texto) => texto.Length > 40 ? texto.Substring(0, 40) : texto;

        private static XElement El(string nombre, string valor) => string.IsNullOrEmpty(valor) ? null : new XElement(ns + nombre, valor);

        // The CAF's private key: PEM over PKCS#1 DER (a sequence of nine integers).
        private static RSA LlaveRsa(string pem)
        {
            var der = Convert.FromBase64String(Regex.Replace(pem, "-----[^-]+-----|\\s", ""));
            int pos = 0;
            if (der[pos++] != 0x30) throw new FormatException("RSASK no es una llave RSA.");
            Largo(der, ref pos);
            var v = new byte[9][];
            for (int i = 0; i < 9; i++)
            {
                if (der[pos++] != 0x02) throw new FormatException("RSASK no es una llave RSA.");
                int largo = Largo(der, ref pos);
                v[i] = der.Skip(pos).Take(largo).SkipWhile(b => b == 0).ToArray();
                pos += largo;
            }
            int n = v[1].Length, m = (n + 1) / 2;
            var rsa = RSA.Create();
            rsa.ImportParameters(new RSAParameters
            {
                Modulus = v[1], Exponent = v[2], D = Rellenar(v[3], n),
                P = Rellenar(v[4], m), Q = Rellenar(v[5], m), DP = Rellenar(v[6], m), DQ = Rellenar(v[7], m), InverseQ = Rellenar(v[8], m)
            });
            return rsa;
        }

        private static int Largo(byte[] der, ref int pos)
        {
            int largo = der[pos++];
            if (largo < 0x80) return largo;
            int bytes = largo & 0x7f;
            for (largo = 0; bytes > 0; bytes--) largo = (largo << 8) | der[pos++];
            return largo;
        }

        private static byte[] Rellenar(byte[] valor, int largo) => new byte[largo - valor.Length].Concat(valor).ToArray();
    }
}
