// Stand-in for 020's own web service (MdlVariables.urlApiSync), which is not here. It listens on
// 127.0.0.1 and serves what 020 asks of it (LibreDte.Rest.ServiceDTE, ClsSyncMaestros):
//   GET  dte/{tipo}/{id}       the DTEs the program stored (VenDte of the company database) with folio id,
//                              tipo "fact" = invoices (SII 33, 34) or an SII code: {"Items":[{"Id":folio,...}]}
//   GET  dte/{tipo}/{id}/pdf   that DTE printed from its XML as a PDF
//   GET  dte/{tipo}/{id}/xml   that DTE's signed XML as stored
//   POST peldarex/sync/maestros/{entidad}   a master sent by a central database: appended to the posts file,
//                              once per Idempotency-Key; 401 without a bearer token
//   POST dte/aceptacionreclamo a buyer's acceptance or claim of a received document (ClsAcuseReclamoSii, at the
//                              setting VENTAS_API_GESTION): recorded in facturas.xmlcompras_<rut> beside the --db file
// It reads the company database from the SQLite file the SQL Server stand-in keeps it in, and its neighbours.
// Usage: ApiSync --port N --db <data folder>/prixus_<rut>.db [--posts file]
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using System.Text.Json;
using System.Xml.Linq;
using Microsoft.Data.Sqlite;
using PdfSharp.Drawing;
using PdfSharp.Fonts;
using PdfSharp.Pdf;

namespace ApiSync
{
    public static class Program
    {
        private static string db;
        private static string posts = "sync-posts.jsonl";
        private static readonly HashSet<string> claves = new HashSet<string>();

        public static void Main(string[] args)
        {
            int port = 8085;
            for (int i = 0; i + 1 < args.Length; i += 2)
            {
                if (args[i] == "--port") port = int.Parse(args[i + 1]);
                else if (args[i] == "--db") db = args[i + 1];
                else if (args[i] == "--posts") posts = args[i + 1];
            }
            GlobalFontSettings.FontResolver = new Fuentes();
            var listener = new HttpListener();
            listener.Prefixes.Add("http://127.0.0.1:" + port + "/");
            listener.Start();
            Console.WriteLine("listening on 127.0.0.1:" + port);
            while (true)
            {
                var ctx = listener.GetContext();
                try { Atender(ctx); }
                catch (Exception ex) { Responder(ctx, 500, "application/json", Encoding.UTF8.GetBytes(JsonSerializer.Serialize(new { message = ex.Message }))); }
            }
        }

        private static void Atender(HttpListenerContext ctx)
        {
            var partes = ctx.Request.Url.AbsolutePath.Trim('/').Split('/');
            if (ctx.Request.HttpMethod == "GET" && partes.Length >= 3 && partes[0] == "dte")
            {
                var dtes = Buscar(partes[1], Uri.UnescapeDataString(partes[2]));
                if (partes.Length == 4 && (partes[3] == "pdf" || partes[3] == "xml"))
                {
                    if (dtes.Count == 0) { Responder(ctx, 404, "application/json", Encoding.UTF8.GetBytes("{\"message\":\"DTE no encontrado\"}")); return; }
                    if (partes[3] == "xml") Responder(ctx, 200, "application/xml", Encoding.GetEncoding("ISO-8859-1").GetBytes(dtes[0].Xml));
                    else Responder(ctx, 200, "application/pdf", Pdf(XDocument.Parse(dtes[0].Xml)));
                    return;
                }
                var items = dtes.Select(d => new { Id = d.Folio, Tipo = d.Codsii, Folio = d.Folio, Fecha = d.Fecha });
                Responder(ctx, 200, "application/json", Encoding.UTF8.GetBytes(JsonSerializer.Serialize(new { Items = items })));
            }
            else if (ctx.Request.HttpMethod == "POST" && partes.Length == 4 && string.Join("/", partes.Take(3)) == "peldarex/sync/maestros")
            {
                if (!(ctx.Request.Headers["Authorization"] ?? "").StartsWith("Bearer ")) { Responder(ctx, 401, "application/json", Encoding.UTF8.GetBytes("{\"message\":\"Sin token\"}")); return; }
                string cuerpo = new StreamReader(ctx.Request.InputStream, Encoding.UTF8).ReadToEnd();
                string clave = ctx.Request.Headers["Idempotency-Key"] ?? Guid.NewGuid().ToString();
                if (claves.Add(clave))
                    File.AppendAllText(posts, JsonSerializer.Serialize(new { entidad = partes[3], clave, cuerpo = JsonDocument.Parse(cuerpo).RootElement }) + "\n");
                Responder(ctx, 200, "application/json", Encoding.UTF8.GetBytes("{\"ok\":true}"));
            }
            else if (ctx.Request.HttpMethod == "POST" && string.Join("/", partes) == "dte/aceptacionreclamo")
            {
                if (!(ctx.Request.Headers["Authorization"] ?? "").StartsWith("Bearer ")) { Responder(ctx, 401, "application/json", Encoding.UTF8.GetBytes("{\"message\":\"Sin token\"}")); return; }
                var acuse = JsonDocument.Parse(new StreamReader(ctx.Request.InputStream, Encoding.UTF8).ReadToEnd()).RootElement;
                string error = Acusar(acuse.GetProperty("IdContrato").GetInt32(), acuse.GetProperty("IdEmpresa").GetInt32(), acuse.GetProperty("RutEmisor").GetString() + "-" + acuse.GetProperty("DigEmisor").GetString(),
                    acuse.GetProperty("TipoDTE").GetInt32(), acuse.GetProperty("Folio").GetInt64(), acuse.GetProperty("CodReclamo").GetString());
                if (error != null) Responder(ctx, 400, "application/json", Encoding.UTF8.GetBytes(JsonSerializer.Serialize(new { message = error })));
                else Responder(ctx, 200, "application/json", Encoding.UTF8.GetBytes(JsonSerializer.Serialize(new { message = "Consulta realizada exitosamente" })));
            }
            else
                Responder(ctx, 404, "application/json", Encoding.UTF8.GetBytes("{\"message\":\"Ruta desconocida\"}"));
        }

        // The SII's texts of the buyer's answers, as the received-documents grid shows and filters them.
        private static readonly Dictionary<string, string> Motivos = new Dictionary<string, string>
        {
            ["ERM"] = "Acepta Contenido del Documento", ["ACD"] = "Acepta Contenido del Documento", ["RCD"] = "Reclama Contenido del Documento",
            ["RFP"] = "Reclamo por Falta Parcial de Mercaderías", ["RFT"] = "Reclamo por Falta Total de Mercaderías",
        };

        // Records the acceptance or claim of a received document (types 33, 34, 43) of the company of that contract in
        // facturas.xmlcompras_<rut> (state 15 and the answer's text), as the SII's registry gives it back; why not, or null.
        private static string Acusar(int contrato, int empresa, string rutEmisor, int tipo, long folio, string codigo)
        {
            if (!Motivos.ContainsKey(codigo)) return "Código de acuse o reclamo desconocido: " + codigo;
            if (tipo != 33 && tipo != 34 && tipo != 43) return "Tipo de documento sin acuse ni reclamo: " + tipo;
            string carpeta = Path.GetDirectoryName(Path.GetFullPath(db));
            object rut;
            using (var cn = Abrir(Path.Combine(carpeta, "peldarex.db")))
            {
                var cmd = cn.CreateCommand();
                cmd.CommandText = "SELECT rut FROM Empresas WHERE id_contrato = $contrato AND id_empresa = $empresa";
                cmd.Parameters.AddWithValue("$contrato", contrato);
                cmd.Parameters.AddWithValue("$empresa", empresa);
                rut = cmd.ExecuteScalar();
            }
            if (rut == null) return "Empresa desconocida";
            using (var cn = Abrir(Path.Combine(carpeta, "facturas.db")))
            {
                var cmd = cn.CreateCommand();
                cmd.CommandText = "UPDATE xmlcompras_" + Convert.ToInt64(rut) + " SET estado_sii = 15, motivo_sii = $motivo " +
                    "WHERE rut_dv = $emisor AND tipo_sii = $tipo AND numdoc = $folio AND estado_sii <> 15";
                cmd.Parameters.AddWithValue("$motivo", Motivos[codigo]);
                cmd.Parameters.AddWithValue("$emisor", rutEmisor);
                cmd.Parameters.AddWithValue("$tipo", tipo);
                cmd.Parameters.AddWithValue("$folio", folio);
                return cmd.ExecuteNonQuery() == 1 ? null : "Documento no recibido o ya acusado";
            }
        }

        // A database of the SQL Server stand-in, with the collation of its text columns (case ignored).
        private static SqliteConnection Abrir(string archivo)
        {
            var cn = new SqliteConnection("Data Source=" + archivo + ";Pooling=False;Default Timeout=30");
            cn.Open();
            cn.CreateCollation("CI", (a, b) => string.Compare(a.TrimEnd(), b.TrimEnd(), StringComparison.OrdinalIgnoreCase));
            return cn;
        }

        private class Dte { public int Codsii; public long Folio; public string Fecha; public string Xml; }

        private static List<Dte> Buscar(string tipo, string id)
        {
            var lista = new List<Dte>();
            using (var cn = new SqliteConnection("Data Source=" + db + ";Mode=ReadOnly;Pooling=False"))
            {
                cn.Open();
                var cmd = cn.CreateCommand();
                cmd.CommandText = "SELECT codsii, numinv, fecha, xml FROM VenDte WHERE numinv = $folio AND " +
                    (tipo == "fact" ? "codsii IN (33, 34)" : "codsii = $tipo") + " ORDER BY codsii";
                cmd.Parameters.AddWithValue("$folio", long.Parse(id));
                if (tipo != "fact") cmd.Parameters.AddWithValue("$tipo", int.Parse(tipo));
                using (var rdr = cmd.ExecuteReader())
                    while (rdr.Read())
                        lista.Add(new Dte { Codsii = rdr.GetInt32(0), Folio = rdr.GetInt64(1), Fecha = rdr.IsDBNull(2) ? "" : rdr.GetValue(2).ToString(), Xml = rdr.GetString(3) });
            }
            return lista;
        }

        // The DTE as a printed page: issuer, document, receiver, lines and totals, from its own XML.
        private static byte[] Pdf(XDocument dte)
        {
            string V(string nombre) => dte.Descendants().FirstOrDefault(e => e.Name.LocalName == nombre)?.Value ?? "";
            var lineas = new List<string>
            {
                V("RznSoc"), "RUT " + V("RUTEmisor") + "  " + V("GiroEmis"), V("DirOrigen") + " " + V("CmnaOrigen"), "",
                "DTE tipo " + V("TipoDTE") + "  N° " + V("Folio") + "  Fecha " + V("FchEmis"), "",
                "Señor(es): " + V("RznSocRecep") + "  RUT " + V("RUTRecep"), V("DirRecep") + " " + V("CmnaRecep"), ""
            };
            foreach (var d in dte.Descendants().Where(e => e.Name.LocalName == "Detalle"))
            {
                string C(string n) => d.Elements().FirstOrDefault(e => e.Name.LocalName == n)?.Value ?? "";
                lineas.Add(C("QtyItem") + " x " + C("NmbItem") + "  a " + C("PrcItem") + " = " + C("MontoItem"));
            }
            lineas.AddRange(new[] { "", "Neto " + V("MntNeto") + "  Exento " + V("MntExe") + "  IVA " + V("IVA"), "Total " + V("MntTotal") });
            using (var documento = new PdfDocument())
            {
                var pagina = documento.AddPage();
                using (var g = XGraphics.FromPdfPage(pagina))
                {
                    var fuente = new XFont("DejaVu Sans", 10);
                    for (int i = 0; i < lineas.Count; i++)
                        g.DrawString(lineas[i], fuente, XBrushes.Black, 40, 50 + i * 16);
                }
                var ms = new MemoryStream();
                documento.Save(ms);
                return ms.ToArray();
            }
        }

        private static void Responder(HttpListenerContext ctx, int estado, string tipo, byte[] cuerpo)
        {
            ctx.Response.StatusCode = estado;
            ctx.Response.ContentType = tipo;
            ctx.Response.OutputStream.Write(cuerpo, 0, cuerpo.Length);
            ctx.Response.Close();
        }

        // PDFsharp needs font files off Windows: the system's DejaVu Sans.
        private class Fuentes : IFontResolver
        {
            public FontResolverInfo ResolveTypeface(string familyName, bool bold, bool italic) => new FontResolverInfo("DejaVuSans");
            public byte[] GetFont(string faceName) => File.ReadAllBytes("/usr/share/fonts/truetype/dejavu/DejaVuSans.ttf");
        }
    }
}
