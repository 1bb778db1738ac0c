// Generation, stamp, signature and packing of electronic tax documents through the SIMPLE_API and
// ChileSystems.DTE stand-ins, called as 020 calls them (ClsDocumentos.vb, clsAwsDte.vb,
// MdlVariables.vb), with a certificate and a CAF made here.
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Security.Cryptography;
using System.Security.Cryptography.X509Certificates;
using System.Security.Cryptography.Xml;
using System.Text;
using System.Xml;
using System.Xml.Linq;
using System.Xml.Serialization;
using ChileSystems.DTE.Engine.Documento;
using SIMPLE_API.AutoGeneradorDTE;
using SIMPLE_API.CertificadoX509;
using Xunit;

/// <summary>
/// xUnit makes a new instance for each test, so each test gets its own temp folder, certificate and
/// CAF key. Dispose removes the folder with everything written into it, including the openssl files
/// and the generated XML.
/// </summary>
public class DteTests : IDisposable
{
    private static readonly XNamespace Sii = "http://www.sii.cl/SiiDte";
    /// <summary>
    /// Flat files, the CAF and the stamp text are all encoded as ISO-8859-1, so characters such as
    /// Ñ round-trip as single bytes.
    /// </summary>
    private static readonly Encoding Latin1 = Encoding.GetEncoding("ISO-8859-1");
    private readonly string dir = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "dte-" + Guid.NewGuid())).FullName;
    /// <summary>
    /// Key of the CAF: its public half goes in RSAPK and its private half in RSASK, and the stamp's
    /// FRMT is verified against it.
    /// </summary>
    private readonly RSA llaveCaf = RSA.Create(1024);
    private readonly X509Certificate2 certificado;
    /// <summary>
    /// Rut and DV agree with the CAF's RE and with the emitter line of the flat files.
    /// </summary>
    private readonly Empresa empresa = new Empresa { Rut = "76543210", DV = "3", RazonSocial = "EMPRESA DE PRUEBA", GiroComercial = "VENTAS", Comuna = "SANTIAGO", Direccion = "CALLE 1", FechaResolucion = new DateTime(2020, 1, 1), NumeroResolucion = "0", DatosOK = true };

    public DteTests()
    {
        // Runs after the field initializers, so dir already exists when Certificado writes its
        // files there. The certificate is valid from yesterday to a year ahead, which
        // UnCertificadoVencidoNoEsValido reads as 364 to 365 days.
        certificado = Certificado(DateTime.Now.AddDays(-1), DateTime.Now.AddYears(1));
    }

    public void Dispose() => Directory.Delete(dir, true);

    // A self-signed certificate built here (Mono has no CertificateRequest) and put in a PFX by
    // openssl, handed in as MdlVariables.ObtenerCertificado does: Base64 through X509Handler.
    private X509Certificate2 Certificado(DateTime desde, DateTime hasta)
    {
        var rsa = new RSACryptoServiceProvider(2048);
        var p = rsa.ExportParameters(false);
        // Signature algorithm identifier with NULL parameters, used both inside tbs and in the
        // outer certificate sequence, as X.509 requires.
        var algoritmo = Der(0x30, CryptoConfig.EncodeOID("1.2.840.113549.1.1.11"), new byte[] { 5, 0 });
        var nombre = Der(0x30, Der(0x31, Der(0x30, CryptoConfig.EncodeOID("2.5.4.3"), Der(0x0C, Encoding.UTF8.GetBytes("Firmante 11111111-1")))));
        byte[] Fecha(DateTime f) => Der(0x17, Encoding.ASCII.GetBytes(f.ToUniversalTime().ToString("yyMMddHHmmss") + "Z"));
        // The to-be-signed part holds the explicit version, serial 1, the algorithm, the issuer,
        // the validity and the subject. Issuer and subject are both nombre, so the certificate is
        // self-signed. The public key's BIT STRING starts with a zero unused-bits byte.
        var tbs = Der(0x30, Der(0xA0, Entero(new byte[] { 2 })), Entero(new byte[] { 1 }), algoritmo, nombre, Der(0x30, Fecha(desde), Fecha(hasta)),
            nombre, Der(0x30, Der(0x30, CryptoConfig.EncodeOID("1.2.840.113549.1.1.1"), new byte[] { 5, 0 }), Der(3, new byte[1], Der(0x30, Entero(p.Modulus), Entero(p.Exponent)))));
        // The final certificate wraps tbs, the algorithm again and a SHA-256 PKCS#1 signature over
        // exactly the tbs bytes.
        File.WriteAllText(Path.Combine(dir, "c.pem"), Pem("CERTIFICATE", Der(0x30, tbs, algoritmo, Der(3, new byte[1], rsa.SignData(tbs, HashAlgorithmName.SHA256, RSASignaturePadding.Pkcs1)))));
        File.WriteAllText(Path.Combine(dir, "k.pem"), Pem("RSA PRIVATE KEY", Pkcs1(rsa)));
        // openssl reads c.pem and k.pem relative to WorkingDirectory and writes c.pfx there, so
        // WaitForExit must come before the file is read.
        var openssl = Process.Start(new ProcessStartInfo("openssl", "pkcs12 -export -in c.pem -inkey k.pem -passout pass:clave -out c.pfx -keypbe PBE-SHA1-3DES -certpbe PBE-SHA1-3DES -macalg sha1") { WorkingDirectory = dir, UseShellExecute = false });
        openssl.WaitForExit();
        // The PFX goes in as Base64 with the same password given to openssl.
        return X509Handler.ObtenerX509(Convert.ToBase64String(File.ReadAllBytes(Path.Combine(dir, "c.pfx"))), "clave");
    }

    // As ClsDocumentos.ObtenerCaf: the CAF file's bytes through XmlSerializer.
    private Autorizacion Caf(int tipo, int desde, int hasta)
    {
        var p = llaveCaf.ExportParameters(false);
        // D and H bound the folios this CAF covers: folio 201 against a range of 100 to 200 is
        // refused in UnFolioFueraDelCafNoSeGenera.
        var xml = $"<AUTORIZACION><CAF version=\"1.0\"><DA><RE>76543210-3</RE><RS>EMPRESA DE PRUEBA</RS><TD>{tipo}</TD><RNG><D>{desde}</D><H>{hasta}</H></RNG>"
            + $"<FA>2026-01-05</FA><RSAPK><M>{Convert.ToBase64String(p.Modulus)}</M><E>{Convert.ToBase64String(p.Exponent)}</E></RSAPK><IDK>100</IDK></DA>"
            + $"<FRMA algoritmo=\"SHA1withRSA\">AA==</FRMA></CAF>\n<RSASK>{Pem("RSA PRIVATE KEY", Pkcs1(llaveCaf))}</RSASK></AUTORIZACION>";
        return (Autorizacion)new XmlSerializer(typeof(Autorizacion)).Deserialize(new MemoryStream(Latin1.GetBytes(xml)));
    }

    private static byte[] Pkcs1(RSA rsa)
    {
        var p = rsa.ExportParameters(true);
        // PKCS#1 RSAPrivateKey: version 0 (a single zero byte) followed by n, e, d, p, q, dp, dq
        // and qinv, each as an INTEGER.
        return Der(0x30, new[] { new byte[1], p.Modulus, p.Exponent, p.D, p.P, p.Q, p.DP, p.DQ, p.InverseQ }.Select(Entero).ToArray());
    }

    private static string Pem(string tipo, byte[] der) =>
        $"-----BEGIN {tipo}-----\n{Convert.ToBase64String(der, Base64FormattingOptions.InsertLineBreaks)}\n-----END {tipo}-----\n";

    /// <summary>
    /// Prepends a zero byte when the top bit is set, so DER reads the value as positive: modulus
    /// bytes C3 ... become 02, the length, 00, C3 ...
    /// </summary>
    private static byte[] Entero(byte[] v) => Der(2, v[0] >= 0x80 ? new byte[1].Concat(v).ToArray() : v);

    private static byte[] Der(byte tag, params byte[][] partes)
    {
        var v = partes.SelectMany(x => x).ToArray();
        // Short form below 128, else 0x81 plus one byte below 256, else 0x82 plus two bytes: a
        // 300-byte value gets 82 01 2C.
        var largo = v.Length < 0x80 ? new[] { (byte)v.Length } : v.Length < 0x100 ? new byte[] { 0x81, (byte)v.Length } : new byte[] { 0x82, (byte)(v.Length >> 8), (byte)v.Length };
        return new[] { tag }.Concat(largo).Concat(v).ToArray();
    }

    // The flat file 020 writes for a document (AutoServicioGeneradorArchivoBoleta.vb).
    private GeneradorDTE Generador(int folio, int cafDesde, int cafHasta)
    {
        var archivo = Path.Combine(dir, "33_" + folio + ".txt");
        // Records end in } and CRLF, sections in ~ and the file in a backslash. Only this first
        // piece is interpolated, so its closing brace is doubled. The figures agree: 2 × 5000 =
        // 10000, 19 percent of that is 1900, and 10000 + 1900 = 11900, the MntTotal the first test
        // expects.
        File.WriteAllText(archivo, $"33|{folio}|2026-12-14|1|2026-12-14|2026-12-14|2027-01-13||}}\r\n"
            + "76543210-3|EMPRESA DE PRUEBA|VENTAS||CALLE 1|SANTIAGO|SANTIAGO|}\r\n"
            + "12345678-5|C01|CLIENTE ÑUÑOA LTDA|ANA|AV 2|ÑUÑOA|SANTIAGO|}\r\n"
            + "0|11900|11900|0|0|11900|10000|1900|19}\r\n~\r\n"
            + "|A1||A1-TORNILLO|ACERO|2|UN|5000|10000|0|0|0|}\r\n~\r\n||||||}\r\n~\r\n2026-12-14T10:00:00|SANTIAGO|2020-01-01|000|11111111-1||}\r\n~\r\n\\\r\n", Latin1);
        // The output folders end in a slash, so relative paths resolve inside dir rather than
        // beside it.
        return new GeneradorDTE(empresa, Caf(33, cafDesde, cafHasta), certificado, new Uri(archivo), new Uri(dir + "/"), new Uri(dir + "/"), false);
    }

    private bool FirmaValida(XmlDocument doc, XmlElement firma)
    {
        var signed = new SignedXml(doc);
        signed.LoadXml(firma);
        // With verifySignatureOnly true, the signature is checked with the certificate's key
        // without validating a chain.
        return signed.CheckSignature(certificado, true);
    }

    [Fact]
    public void GenerarTimbraYFirmaConLosDatosDelLlamador()
    {
        var generador = Generador(120, 100, 200);
        generador.GenerarI();
        var ruta = generador.ObtenerUriDTE().LocalPath;

        var xml = XDocument.Load(ruta);
        Assert.Equal("120", xml.Descendants(Sii + "Folio").Single().Value);
        Assert.Equal("76543210-3", xml.Descendants(Sii + "RUTEmisor").Single().Value);
        Assert.Equal("CLIENTE ÑUÑOA LTDA", xml.Descendants(Sii + "RznSocRecep").Single().Value);
        Assert.Equal("11900", xml.Descendants(Sii + "MntTotal").Single().Value);
        Assert.Equal("A1-TORNILLO", xml.Descendants(Sii + "NmbItem").Single().Value);

        // PreserveWhitespace keeps the signed bytes intact; reformatted whitespace could make the
        // reference digest fail.
        var doc = new XmlDocument { PreserveWhitespace = true };
        doc.Load(ruta);
        Assert.True(FirmaValida(doc, (XmlElement)doc.GetElementsByTagName("Signature", SignedXml.XmlDsigNamespaceUrl)[0]));

        // The stamp is signed with the CAF's key over the flat text of its basic data.
        var dd = new XElement(xml.Descendants(Sii + "DD").Single());
        // The signed text carries no namespace, so the copy's elements are renamed to their local
        // names before it is serialized without formatting.
        foreach (var e in dd.DescendantsAndSelf())
            e.Name = e.Name.LocalName;
        var textoDD = dd.ToString(SaveOptions.DisableFormatting);
        var frmt = Convert.FromBase64String(xml.Descendants(Sii + "FRMT").Single().Value);
        Assert.True(llaveCaf.VerifyData(Latin1.GetBytes(textoDD), frmt, HashAlgorithmName.SHA1, RSASignaturePadding.Pkcs1));

        // As clsAwsDte.ProcesarPdf417 reads it.
        DTE dte;
        using (var lector = File.OpenRead(ruta))
            dte = (DTE)new XmlSerializer(typeof(DTE)).Deserialize(lector);
        Assert.Equal(33, dte.Documento.TED.DatosBasicos.TipoDTE);
        Assert.Equal(120, dte.Documento.TED.DatosBasicos.FolioDTE);
        using (var imagen = dte.TimbrePDF417(out var log))
        {
            Assert.True(imagen != null, log);
            var leido = new ZXing.BarcodeReader { Options = { PossibleFormats = new[] { ZXing.BarcodeFormat.PDF_417 }, TryHarder = true } }.Decode(imagen);
            // The decoded barcode carries the TED with the same unformatted DD text, followed by
            // its FRMT.
            Assert.StartsWith("<TED version=\"1.0\">" + textoDD + "<FRMT algoritmo=\"SHA1withRSA\">", leido.Text);
        }
    }

    [Fact]
    public void EmpaquetarFirmaElSobreYConservaLaFirmaDelDocumento()
    {
        var generador = Generador(150, 100, 200);
        var uriSobre = new EmpaquetadorDTE(empresa, certificado, new Uri(dir + "/"), null)
            .EmpaquetarDTE(new List<Uri> { generador.GenerarII() }, "12345678-5");

        var doc = new XmlDocument { PreserveWhitespace = true };
        doc.Load(uriSobre.LocalPath);
        var firmas = doc.GetElementsByTagName("Signature", SignedXml.XmlDsigNamespaceUrl).Cast<XmlElement>().ToList();
        // One signature belongs to the document and one to the envelope. Both are checked against
        // the same loaded file, so packing must leave the document's signed content unchanged.
        Assert.Equal(2, firmas.Count);
        Assert.All(firmas, f => Assert.True(FirmaValida(doc, f)));
        Assert.Equal("11111111-1", doc.GetElementsByTagName("RutEnvia", Sii.NamespaceName)[0].InnerText);
        Assert.Equal("12345678-5", doc.GetElementsByTagName("RutReceptor", Sii.NamespaceName)[0].InnerText);
    }

    // The export invoice's file (ClsAcepta.ArchivoExportacion): its customs, currency and peso totals, lines and references.
    [Fact]
    public void FacturaDeExportacionConSuAduanaTotalesEnMonedaYPesosLineasYReferencias()
    {
        var archivo = Path.Combine(dir, "110_7.txt");
        // Export layout: there is no tax line, and the currency and peso totals use an exchange
        // rate of 950.5, so 100 in currency is 95050 pesos.
        File.WriteAllText(archivo, "110|7|2026-12-14|||1|2027-01-13}\r\n"
            + "76543210-3|EMPRESA DE PRUEBA|VENTAS|123456|||CALLE 1|SANTIAGO|SANTIAGO|ANA}\r\n"
            + "55.555.555-5|C01|IMPORTADORA ANDINA|0|IMPORTACIONES|compras@andina.pe|AV LIMA 100|LIMA|LIMA}\r\n~\r\n"
            + "1|5|100|1||||906||||0||120|6|100|6|219|224|3}\r\n4|3|FX-1||}\r\n~\r\n"
            + "DOLAR USA|0|100|2026-12-14T10:00:00|PESO CL|950.5|0|95050}\r\n~\r\n"
            + "INT1|A1|A1-TORNILLO||2|UN|50|100}\r\n~\r\n801||55|2026-12-01|}\r\n~\r\n", Latin1);
        var uri = new GeneradorDTE(empresa, Caf(110, 1, 100), certificado, new Uri(archivo), new Uri(dir + "/"), new Uri(dir + "/"), false).GenerarII();

        var xml = XDocument.Load(uri.LocalPath);
        // Joins all matching values with |, so two TpoMoneda elements give DOLAR USA|PESO CL and a
        // missing element gives an empty string.
        string Valor(string nombre) => string.Join("|", xml.Descendants(Sii + nombre).Select(e => e.Value));
        // The ID is F, folio, T, type: folio 7 and type 110 give F7T110.
        Assert.Equal("F7T110", xml.Root.Element(Sii + "Exportaciones").Attribute("ID").Value);
        Assert.Equal("1|2027-01-13", Valor("FmaPago") + "|" + Valor("FchVenc"));
        Assert.Equal("5|906|224|3|FX-1", string.Join("|", Valor("CodClauVenta"), Valor("CodPtoEmbarque"), Valor("CodPaisDestin"), Valor("TotBultos"), Valor("Marcas")));
        Assert.Equal("DOLAR USA|PESO CL", Valor("TpoMoneda"));
        // The trailing | is the empty join for IVA, since the export invoice carries no IVA value.
        Assert.Equal("100|950.5|95050|", Valor("MntTotal") + "|" + Valor("TpoCambio") + "|" + Valor("MntTotOtrMnda") + "|" + Valor("IVA"));
        Assert.Equal("A1-TORNILLO|2|50|100", string.Join("|", Valor("NmbItem"), Valor("QtyItem"), Valor("PrcItem"), Valor("MontoItem")));
        Assert.Equal("801|55|2026-12-01", string.Join("|", Valor("TpoDocRef"), Valor("FolioRef"), Valor("FchRef")));
        // MNT in the stamp equals MntTotal, 100, and not the peso amount of 95050.
        Assert.Equal("100", xml.Descendants(Sii + "MNT").Single().Value);
    }

    [Fact]
    public void UnFolioFueraDelCafNoSeGenera()
    {
        // Folio 201 is one past the CAF's upper bound of 200, so generation throws.
        Assert.Throws<InvalidOperationException>(() => Generador(201, 100, 200).GenerarII());
        Assert.Empty(Directory.GetFiles(dir, "*.xml"));
    }

    [Fact]
    public void UnCertificadoVencidoNoEsValido()
    {
        var vencido = new X509(Certificado(DateTime.Now.AddYears(-2), DateTime.Now.AddDays(-3)));
        Assert.False(vencido.EsValidoAhora);
        Assert.True(vencido.VigentePor <= -3);
        var vigente = new X509(certificado);
        Assert.True(vigente.EsValidoAhora);
        Assert.InRange(vigente.VigentePor, 364, 365);
    }
}
