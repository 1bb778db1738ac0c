/*
 * Builds the SQL text for seven Stimulsoft SQL data sources that follow one order number, np,
 * through its production orders, its unplanned lines, its dispatch and billing references, and its
 * header and detail lines, plus a company record looked up by RutEmpresa. Each Get..._SqlCommand
 * handler has the usual event-handler signature but ignores its sender and arguments. It
 * overwrites the SqlCommand of one source with text that has the current np or RutEmpresa value
 * spliced in after passing through NumeroSql, so the value in effect when a handler runs is the
 * one its query uses. The nested ...DataSource classes expose each result column as a typed
 * read-only property, and the column names in those properties must match the names or aliases
 * that the queries produce.
 */
namespace Reports {
    using System;
    using System.Globalization;
    using System.Drawing.Printing;
    using System.Windows.Forms;
    using Stimulsoft.Controls;
    using Stimulsoft.Base.Drawing;
    using Stimulsoft.Report;
    using Stimulsoft.Report.Dialogs;
    using Stimulsoft.Report.Components;
    
    /// <summary>
    /// Summary description for Report.
    /// </summary>
    public partial class Report : Stimulsoft.Report.StiReport {
        
        /// <summary>
        /// Turns any value convertible to a 64-bit integer into invariant-culture digits, so the
        /// only text spliced into the SQL is an optional minus sign followed by digits. The string
        /// "1234" becomes 1234 and then "1234" whatever the machine's regional settings are. A null
        /// gives "0". A decimal such as 12.5 is rounded by Convert to the even neighbour, 12. Text
        /// that is not an integer, or a value outside the Int64 range, throws a FormatException or
        /// an OverflowException, and no query is built.
        /// </summary>
        private static string NumeroSql(object valor) {
            return System.Convert.ToInt64(valor, CultureInfo.InvariantCulture).ToString(CultureInfo.InvariantCulture);
        }
        
        /// <summary>
        /// Points sp_Registro_Sel at the stored procedure with the company number written into the
        /// command text, so a RutEmpresa of 1234 yields "execute sp_Registro_Sel 1234".
        /// </summary>
        public void Getsp_Registro_Sel_SqlCommand(object sender, System.EventArgs e) {
            this.sp_Registro_Sel.SqlCommand = ("execute sp_Registro_Sel " 
                        + (NumeroSql(RutEmpresa) + ""));
            // Indexing Parameters by "@RutEmpresa" needs a parameter of that exact name on the
            // source. Unlike the command text, this value is RutEmpresa as it stands, not the
            // NumeroSql digits.
            this.sp_Registro_Sel.Parameters["@RutEmpresa"].ParameterValue = RutEmpresa;
        }
        
        /// <summary>
        /// Lists each production order linked to the article lines of document coddoc 2, number np.
        /// Each row gives the earliest stage start, the latest stage end, the quantity on the order
        /// link, the stage total and the summed released base quantity, with ISNULL turning a
        /// missing value into 0.
        /// </summary>
        public void GetconPlanificacion_SqlCommand(object sender, System.EventArgs e) {
            // The joins chain the order header to its lines on coddoc and numdoc, the lines to
            // proOPDetalleNP on order number and article code, then to the order's stages, then to
            // releases that match both order and stage. The filter proop.idOP <> 0 also drops
            // lines with no proOPDetalleNP row, because a NULL idOP does not satisfy it. Grouping
            // on o.cantTotal and o.cantProceso splits one order into several rows when its stages
            // carry different values there. Releases of 5 and 3 on two stages that share those
            // values give cantProceso 8.
            this.conPlanificacion.SqlCommand = @"SELECT
	proop.idOP
	,npd.cod_articulo
	,npd.nomart
	,ISNULL(MIN(o.inicio), 0) AS inicio
	,ISNULL(MAX(o.termino), 0) AS termino
	,proop.cantidad AS cantidadNp
	,ISNULL(o.cantTotal, 0) AS cantTotal
	,ISNULL(sum(prolib.cantidadBase), 0) AS cantProceso
	FROM cotNotaPedido np
INNER JOIN cotNotaPedidoDetalle npd
	ON np.coddoc = npd.coddoc
		AND np.numdoc = npd.numdoc
LEFT OUTER JOIN proOPDetalleNP proop
	ON np.numdoc = proop.np
		AND proop.codbus = npd.cod_articulo
LEFT OUTER JOIN proOPEtapas o
	ON proop.idOP = o.idOP
left outer join	proLiberacion prolib
on o.idOp = prolib.idOP and o.etapa = prolib.etapa
WHERE np.coddoc = 2
AND np.numdoc = " 
                        + (NumeroSql(np) + @"
AND proop.idOP <> 0
GROUP BY proop.idOP
		,npd.cod_articulo
		,npd.nomart
		,npd.cantidad
		,o.cantProceso
		,o.cantTotal
		,proop.cantidad
order by idOp");
        }
        
        /// <summary>
        /// Selects the article lines of document coddoc 2, number np, that have no row at all in
        /// proOPDetalleNP for the same order number and article code. An article linked only under
        /// idOP 0 appears neither here nor in conPlanificacion, which excludes idOP 0.
        /// </summary>
        public void GetsinPlanificacion_SqlCommand(object sender, System.EventArgs e) {
            // The subquery links OP.np to npd.numdoc and OP.codbus to npd.cod_articulo, the same
            // keys that conPlanificacion joins on. The two lists split the lines cleanly only
            // while both queries use the same keys.
            this.sinPlanificacion.SqlCommand = ("SELECT\r\n\tnpd.cod_articulo\r\n\t,npd.nomart\r\n\t,npd.cantidad\r\n\tFROM cot" +
                    "NotaPedidoDetalle npd\r\nWHERE npd.coddoc = 2\r\nAND npd.numdoc = " 
                        + (NumeroSql(np) + " AND NOT EXISTS(SELECT * FROM proOPDetalleNP AS OP WHERE npd.numdoc = OP.np AND " +
                            "npd.cod_articulo = OP.codbus)"));
        }
        
        /// <summary>
        /// Lists the reference rows of order np whose numeric Tip_ref is 50 or 52. Each row carries
        /// the document alias, number and time from the sales header, the article name, the ordered
        /// and referenced quantities, and the net amount of the matching venDetalle line.
        /// </summary>
        public void Getdespachos_SqlCommand(object sender, System.EventArgs e) {
            // saldo is computed per reference row as ordered minus referenced, not as a running
            // balance. An order line of 100 referenced by two rows of 30 shows saldo 70 on both
            // rows. Every join is LEFT OUTER, so a reference with no matching sales header still
            // appears, with null alias, time and neto. The venDetalle match needs the reference
            // line id, the order number, the document number and the header's coddoc together. The
            // Tip_ref in the result is ds.alias_doc, not the numeric r.Tip_ref used in the filter.
            this.despachos.SqlCommand = ("SELECT\r\n\tds.alias_doc AS Tip_ref\r\n\t,r.Num_ref\r\n\t,e.hordoc AS fecdoc\r\n\t,r.Cod" +
                    "_bus\r\n\t,npd.nomart\r\n\t,npd.cantidad AS npdCantidad\r\n\t,r.cantidad\r\n\t,npd.cantidad " +
                    "- r.cantidad AS saldo\r\n\t,d.pretot AS neto\r\n\tFROM cotReferencias r\r\nLEFT OUTER JOIN " +
                    "cotNotaPedidoDetalle npd\r\n\tON r.Num_NP = npd.numdoc\r\n\t\tAND r.Cod_bus = npd.cod_articul" +
                    "o\r\nLEFT OUTER JOIN venEncabezado e\r\n\tON r.Tip_ref = e.codsii\r\n\t\tAND r.Num_ref = e.nu" +
                    "minv\r\nLEFT OUTER JOIN venDocumentos ds\r\n\tON e.coddoc = ds.coddoc\r\n\t\tAND e.grudoc = ds" +
                    ".grudoc\r\nLEFT OUTER JOIN venDetalle d\r\n\tON r.idlinea = d.idlinearef AND r.Num_NP = d.n" +
                    "p and r.Num_ref = d.numinv  and  e.coddoc = d.coddoc\r\nWHERE r.Num_NP = " 
                        + (NumeroSql(np) + @"
AND (r.Tip_ref = 52
OR r.Tip_ref = 50)"));
        }
        
        /// <summary>
        /// Uses the same joins and columns as despachos, but for every reference row of np whose
        /// Tip_ref is neither 50 nor 52. Any row with a non-null Tip_ref therefore lands in exactly
        /// one of the two lists, while a NULL Tip_ref fails both filters.
        /// </summary>
        public void Getfacturacion_SqlCommand(object sender, System.EventArgs e) {
            // The CASE on the numeric r.Tip_ref flips the sign of neto for types 60 and 61. A
            // pretot of 1000 on a type 61 row is reported as -1000, while other types keep 1000,
            // so a sum of neto subtracts those rows from the rest.
            this.facturacion.SqlCommand = ("\r\nSELECT\r\n\tds.alias_doc AS Tip_ref\r\n\t,r.Num_ref\r\n\t,e.hordoc AS fecdoc\r\n\t" +
                    ",r.Cod_bus\r\n\t,npd.nomart\r\n\t,npd.cantidad AS npdCantidad\r\n\t,r.cantidad\r\n\t,npd.cant" +
                    "idad - r.cantidad AS saldo\r\n\t,CASE r.Tip_ref\r\n\t\tWHEN 61 THEN d.pretot * -1\r\n\t\tWHEN 6" +
                    "0 THEN d.pretot * -1\r\n\t\tELSE d.pretot\r\n\tEND AS neto\r\n\tFROM cotReferencias r\r\nLEFT " +
                    "OUTER JOIN cotNotaPedidoDetalle npd\r\n\tON r.Num_NP = npd.numdoc\r\n\t\tAND r.Cod_bus = n" +
                    "pd.cod_articulo\r\nLEFT OUTER JOIN venEncabezado e\r\n\tON r.Tip_ref = e.codsii\r\n\t\tAND r.N" +
                    "um_ref = e.numinv\r\nLEFT OUTER JOIN venDocumentos ds\r\n\tON e.coddoc = ds.coddoc\r\n\t\tAND e" +
                    ".grudoc = ds.grudoc\r\nLEFT OUTER JOIN venDetalle d\r\n\tON r.idlinea = d.idlinearef AND r.N" +
                    "um_NP = d.np and r.Num_ref = d.numinv  and  e.coddoc = d.coddoc\r\nWHERE r.Num_NP = " 
                        + (NumeroSql(np) + @"
AND (r.Tip_ref <> 52
and r.Tip_ref <> 50)



"));
        }
        
        /// <summary>
        /// Reads the header of order np together with the customer's check digit and name from
        /// conCtacte, matched on np.cliente = c.rutcte. Unlike the other order queries it filters
        /// on numdoc alone, without coddoc 2, so it returns one row for each document type that
        /// shares that number.
        /// </summary>
        public void GetnpEncabezado_SqlCommand(object sender, System.EventArgs e) {
            // The LEFT OUTER JOIN keeps the header row when no customer matches, leaving digcte
            // and nomcte null in the result.
            this.npEncabezado.SqlCommand = ("SELECT\r\n\tnp.numdoc\r\n\t,np.cliente\r\n\t,c.digcte\r\n\t,c.nomcte\r\n\t,np.cotiz" +
                    "acion\r\n\t,np.fecha_ingreso\r\n\t,np.fecha_termino\r\n\tFROM cotNotaPedido np\r\nLEFT OUTER " +
                    "JOIN conCtacte c ON np.cliente = c.rutcte\r\nWHERE np.numdoc = " 
                        + NumeroSql(np));
        }
        
        /// <summary>
        /// Returns every column of the detail lines of document coddoc 2, number np.
        /// </summary>
        public void GetnpDetalle_SqlCommand(object sender, System.EventArgs e) {
            // Because of select *, the columns that npDetalleDataSource can read follow the
            // table's own layout rather than a list written in this query.
            this.npDetalle.SqlCommand = ("select * from cotnotapedidodetalle where coddoc=2 and numdoc = " + NumeroSql(np));
        }
        
        /// <summary>
        /// Typed view over the rows that sp_Registro_Sel returns. Each property reads one column of
        /// the current row by name and converts it to the declared type with StiReport.ChangeType.
        /// </summary>
        public class sp_Registro_SelDataSource : Stimulsoft.Report.Dictionary.StiSqlSource {
            /// <summary>
            /// All seven data source classes pass the same constructor arguments apart from their
            /// own name, so they differ only in name, in the columns they expose and in the SQL
            /// their handler assigns.
            /// </summary>
            public sp_Registro_SelDataSource() : 
                    base("Conexión", "sp_Registro_Sel", "sp_Registro_Sel", "", true, false, 30) {
            }
            
            /// <summary>
            /// The string index must match the procedure's result column exactly, so renaming a
            /// column in the procedure breaks this getter and every other getter like it.
            /// </summary>
            public virtual int idcomuna {
                get {
                    return ((int)(StiReport.ChangeType(this["idcomuna"], typeof(int), true)));
                }
            }
            
            public virtual string empresa {
                get {
                    return ((string)(StiReport.ChangeType(this["empresa"], typeof(string), true)));
                }
            }
            
            public virtual int rutemp {
                get {
                    return ((int)(StiReport.ChangeType(this["rutemp"], typeof(int), true)));
                }
            }
            
            public virtual string digemp {
                get {
                    return ((string)(StiReport.ChangeType(this["digemp"], typeof(string), true)));
                }
            }
            
            public virtual string diremp {
                get {
                    return ((string)(StiReport.ChangeType(this["diremp"], typeof(string), true)));
                }
            }
            
            public virtual int regemp {
                get {
                    return ((int)(StiReport.ChangeType(this["regemp"], typeof(int), true)));
                }
            }
            
            public virtual string ciudad {
                get {
                    return ((string)(StiReport.ChangeType(this["ciudad"], typeof(string), true)));
                }
            }
            
            public virtual string fonemp1 {
                get {
                    return ((string)(StiReport.ChangeType(this["fonemp1"], typeof(string), true)));
                }
            }
            
            public virtual string faxemp1 {
                get {
                    return ((string)(StiReport.ChangeType(this["faxemp1"], typeof(string), true)));
                }
            }
            
            public virtual string emaemp {
                get {
                    return ((string)(StiReport.ChangeType(this["emaemp"], typeof(string), true)));
                }
            }
            
            public virtual string giremp {
                get {
                    return ((string)(StiReport.ChangeType(this["giremp"], typeof(string), true)));
                }
            }
            
            public virtual string codigo_postal {
                get {
                    return ((string)(StiReport.ChangeType(this["codigo_postal"], typeof(string), true)));
                }
            }
            
            public virtual int codigo_actividad {
                get {
                    return ((int)(StiReport.ChangeType(this["codigo_actividad"], typeof(int), true)));
                }
            }
            
            public virtual string nombre_rep {
                get {
                    return ((string)(StiReport.ChangeType(this["nombre_rep"], typeof(string), true)));
                }
            }
            
            public virtual int rut_rep {
                get {
                    return ((int)(StiReport.ChangeType(this["rut_rep"], typeof(int), true)));
                }
            }
            
            public virtual string dv_rep {
                get {
                    return ((string)(StiReport.ChangeType(this["dv_rep"], typeof(string), true)));
                }
            }
            
            public virtual string giro {
                get {
                    return ((string)(StiReport.ChangeType(this["giro"], typeof(string), true)));
                }
            }
            
            public virtual string oficina_sii {
                get {
                    return ((string)(StiReport.ChangeType(this["oficina_sii"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// Converted to DateTime by ChangeType, like the other date columns in these classes.
            /// </summary>
            public virtual System.DateTime fecha_resol {
                get {
                    return ((System.DateTime)(StiReport.ChangeType(this["fecha_resol"], typeof(System.DateTime), true)));
                }
            }
            
            public virtual int numero_resol {
                get {
                    return ((int)(StiReport.ChangeType(this["numero_resol"], typeof(int), true)));
                }
            }
            
            public virtual string observaciones {
                get {
                    return ((string)(StiReport.ChangeType(this["observaciones"], typeof(string), true)));
                }
            }
            
            public virtual string nombre_fantasia {
                get {
                    return ((string)(StiReport.ChangeType(this["nombre_fantasia"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// Spelled with a capital C, unlike idcomuna, and looked up with that exact spelling.
            /// </summary>
            public virtual string Comuna {
                get {
                    return ((string)(StiReport.ChangeType(this["Comuna"], typeof(string), true)));
                }
            }
            
            public virtual string rut_firmante {
                get {
                    return ((string)(StiReport.ChangeType(this["rut_firmante"], typeof(string), true)));
                }
            }
            
            public virtual System.DateTime fecha_resol_bol {
                get {
                    return ((System.DateTime)(StiReport.ChangeType(this["fecha_resol_bol"], typeof(System.DateTime), true)));
                }
            }
            
            public virtual int numero_resol_bol {
                get {
                    return ((int)(StiReport.ChangeType(this["numero_resol_bol"], typeof(int), true)));
                }
            }
            
            public virtual string nombre_Acepta {
                get {
                    return ((string)(StiReport.ChangeType(this["nombre_Acepta"], typeof(string), true)));
                }
            }
        }
        
        /// <summary>
        /// Typed view over the rows built in GetconPlanificacion_SqlCommand, one per production
        /// order group.
        /// </summary>
        public class conPlanificacionDataSource : Stimulsoft.Report.Dictionary.StiSqlSource {
            /// <summary>
            /// Pairs by name with the text assigned in GetconPlanificacion_SqlCommand.
            /// </summary>
            public conPlanificacionDataSource() : 
                    base("Conexión", "conPlanificacion", "conPlanificacion", "", true, false, 30) {
            }
            
            /// <summary>
            /// Always non-zero in this query's rows, because the query filters out idOP 0 and NULL.
            /// </summary>
            public virtual int idOP {
                get {
                    return ((int)(StiReport.ChangeType(this["idOP"], typeof(int), true)));
                }
            }
            
            public virtual string cod_articulo {
                get {
                    return ((string)(StiReport.ChangeType(this["cod_articulo"], typeof(string), true)));
                }
            }
            
            public virtual string nomart {
                get {
                    return ((string)(StiReport.ChangeType(this["nomart"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// Fed by ISNULL(MIN(o.inicio), 0), so an order without stage dates returns 0 converted
            /// to the column's type in the database rather than a null.
            /// </summary>
            public virtual System.DateTime inicio {
                get {
                    return ((System.DateTime)(StiReport.ChangeType(this["inicio"], typeof(System.DateTime), true)));
                }
            }
            
            public virtual System.DateTime termino {
                get {
                    return ((System.DateTime)(StiReport.ChangeType(this["termino"], typeof(System.DateTime), true)));
                }
            }
            
            /// <summary>
            /// Reads the alias cantidadNp given to proop.cantidad, not the underlying column name.
            /// </summary>
            public virtual decimal cantidadNp {
                get {
                    return ((decimal)(StiReport.ChangeType(this["cantidadNp"], typeof(decimal), true)));
                }
            }
            
            public virtual decimal cantTotal {
                get {
                    return ((decimal)(StiReport.ChangeType(this["cantTotal"], typeof(decimal), true)));
                }
            }
            
            /// <summary>
            /// Holds the sum of proLiberacion.cantidadBase for the group, or 0 when nothing was
            /// released.
            /// </summary>
            public virtual decimal cantProceso {
                get {
                    return ((decimal)(StiReport.ChangeType(this["cantProceso"], typeof(decimal), true)));
                }
            }
        }
        
        /// <summary>
        /// Typed view over the article lines of order np that have no production-order link.
        /// </summary>
        public class sinPlanificacionDataSource : Stimulsoft.Report.Dictionary.StiSqlSource {
            /// <summary>
            /// Pairs by name with the text assigned in GetsinPlanificacion_SqlCommand.
            /// </summary>
            public sinPlanificacionDataSource() : 
                    base("Conexión", "sinPlanificacion", "sinPlanificacion", "", true, false, 30) {
            }
            
            public virtual string cod_articulo {
                get {
                    return ((string)(StiReport.ChangeType(this["cod_articulo"], typeof(string), true)));
                }
            }
            
            public virtual string nomart {
                get {
                    return ((string)(StiReport.ChangeType(this["nomart"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// Holds the full ordered quantity of the line, npd.cantidad.
            /// </summary>
            public virtual decimal cantidad {
                get {
                    return ((decimal)(StiReport.ChangeType(this["cantidad"], typeof(decimal), true)));
                }
            }
        }
        
        /// <summary>
        /// Typed view over the reference rows of order np with numeric type 50 or 52.
        /// </summary>
        public class despachosDataSource : Stimulsoft.Report.Dictionary.StiSqlSource {
            /// <summary>
            /// Pairs by name with the text assigned in Getdespachos_SqlCommand.
            /// </summary>
            public despachosDataSource() : 
                    base("Conexión", "despachos", "despachos", "", true, false, 30) {
            }
            
            /// <summary>
            /// Read as a string because the query fills it with ds.alias_doc, the document alias,
            /// and not the numeric reference type.
            /// </summary>
            public virtual string Tip_ref {
                get {
                    return ((string)(StiReport.ChangeType(this["Tip_ref"], typeof(string), true)));
                }
            }
            
            public virtual string Num_ref {
                get {
                    return ((string)(StiReport.ChangeType(this["Num_ref"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// Comes from e.hordoc under the alias fecdoc, and is null in the query result when no
            /// sales header matches.
            /// </summary>
            public virtual System.DateTime fecdoc {
                get {
                    return ((System.DateTime)(StiReport.ChangeType(this["fecdoc"], typeof(System.DateTime), true)));
                }
            }
            
            public virtual string Cod_bus {
                get {
                    return ((string)(StiReport.ChangeType(this["Cod_bus"], typeof(string), true)));
                }
            }
            
            public virtual string nomart {
                get {
                    return ((string)(StiReport.ChangeType(this["nomart"], typeof(string), true)));
                }
            }
            
            public virtual decimal npdCantidad {
                get {
                    return ((decimal)(StiReport.ChangeType(this["npdCantidad"], typeof(decimal), true)));
                }
            }
            
            public virtual decimal cantidad {
                get {
                    return ((decimal)(StiReport.ChangeType(this["cantidad"], typeof(decimal), true)));
                }
            }
            
            /// <summary>
            /// Ordered minus referenced for this one row only, as traced in
            /// Getdespachos_SqlCommand.
            /// </summary>
            public virtual decimal saldo {
                get {
                    return ((decimal)(StiReport.ChangeType(this["saldo"], typeof(decimal), true)));
                }
            }
            
            /// <summary>
            /// Holds d.pretot unchanged; the sign is never flipped for these types.
            /// </summary>
            public virtual decimal neto {
                get {
                    return ((decimal)(StiReport.ChangeType(this["neto"], typeof(decimal), true)));
                }
            }
        }
        
        /// <summary>
        /// Exposes the same nine columns as despachosDataSource, over reference rows of every other
        /// non-null type.
        /// </summary>
        public class facturacionDataSource : Stimulsoft.Report.Dictionary.StiSqlSource {
            /// <summary>
            /// Pairs by name with the text assigned in Getfacturacion_SqlCommand.
            /// </summary>
            public facturacionDataSource() : 
                    base("Conexión", "facturacion", "facturacion", "", true, false, 30) {
            }
            
            public virtual string Tip_ref {
                get {
                    return ((string)(StiReport.ChangeType(this["Tip_ref"], typeof(string), true)));
                }
            }
            
            public virtual string Num_ref {
                get {
                    return ((string)(StiReport.ChangeType(this["Num_ref"], typeof(string), true)));
                }
            }
            
            public virtual System.DateTime fecdoc {
                get {
                    return ((System.DateTime)(StiReport.ChangeType(this["fecdoc"], typeof(System.DateTime), true)));
                }
            }
            
            public virtual string Cod_bus {
                get {
                    return ((string)(StiReport.ChangeType(this["Cod_bus"], typeof(string), true)));
                }
            }
            
            public virtual string nomart {
                get {
                    return ((string)(StiReport.ChangeType(this["nomart"], typeof(string), true)));
                }
            }
            
            public virtual decimal npdCantidad {
                get {
                    return ((decimal)(StiReport.ChangeType(this["npdCantidad"], typeof(decimal), true)));
                }
            }
            
            public virtual decimal cantidad {
                get {
                    return ((decimal)(StiReport.ChangeType(this["cantidad"], typeof(decimal), true)));
                }
            }
            
            public virtual decimal saldo {
                get {
                    return ((decimal)(StiReport.ChangeType(this["saldo"], typeof(decimal), true)));
                }
            }
            
            /// <summary>
            /// Negative for reference types 60 and 61 and positive otherwise, as produced by the
            /// CASE in the query.
            /// </summary>
            public virtual decimal neto {
                get {
                    return ((decimal)(StiReport.ChangeType(this["neto"], typeof(decimal), true)));
                }
            }
        }
        
        /// <summary>
        /// Typed view over the header of order np and its customer name.
        /// </summary>
        public class npEncabezadoDataSource : Stimulsoft.Report.Dictionary.StiSqlSource {
            /// <summary>
            /// Pairs by name with the text assigned in GetnpEncabezado_SqlCommand.
            /// </summary>
            public npEncabezadoDataSource() : 
                    base("Conexión", "npEncabezado", "npEncabezado", "", true, false, 30) {
            }
            
            public virtual int numdoc {
                get {
                    return ((int)(StiReport.ChangeType(this["numdoc"], typeof(int), true)));
                }
            }
            
            /// <summary>
            /// Read as an int, and the value the query matches against conCtacte.rutcte.
            /// </summary>
            public virtual int cliente {
                get {
                    return ((int)(StiReport.ChangeType(this["cliente"], typeof(int), true)));
                }
            }
            
            /// <summary>
            /// Comes from the left-joined conCtacte and is null in the query result when no
            /// customer matches, as is nomcte.
            /// </summary>
            public virtual string digcte {
                get {
                    return ((string)(StiReport.ChangeType(this["digcte"], typeof(string), true)));
                }
            }
            
            public virtual string nomcte {
                get {
                    return ((string)(StiReport.ChangeType(this["nomcte"], typeof(string), true)));
                }
            }
            
            public virtual int cotizacion {
                get {
                    return ((int)(StiReport.ChangeType(this["cotizacion"], typeof(int), true)));
                }
            }
            
            public virtual System.DateTime fecha_ingreso {
                get {
                    return ((System.DateTime)(StiReport.ChangeType(this["fecha_ingreso"], typeof(System.DateTime), true)));
                }
            }
            
            public virtual System.DateTime fecha_termino {
                get {
                    return ((System.DateTime)(StiReport.ChangeType(this["fecha_termino"], typeof(System.DateTime), true)));
                }
            }
        }
        
        public partial class npDetalleDataSource : Stimulsoft.Report.Dictionary.StiSqlSource {
            /// <summary>
            /// Pairs by name with the text assigned in GetnpDetalle_SqlCommand, whose select *
            /// decides which of these columns exist.
            /// </summary>
            public npDetalleDataSource() : 
                    base("Conexión", "npDetalle", "npDetalle", "", true, false, 30) {
            }
            
            /// <summary>
            /// Always 2 in the rows that GetnpDetalle_SqlCommand selects.
            /// </summary>
            public virtual int coddoc {
                get {
                    return ((int)(StiReport.ChangeType(this["coddoc"], typeof(int), true)));
                }
            }
            
            /// <summary>
            /// Always equals np at the time GetnpDetalle_SqlCommand ran.
            /// </summary>
            public virtual int numdoc {
                get {
                    return ((int)(StiReport.ChangeType(this["numdoc"], typeof(int), true)));
                }
            }
            
            public virtual int numlin {
                get {
                    return ((int)(StiReport.ChangeType(this["numlin"], typeof(int), true)));
                }
            }
            
            public virtual string cod_articulo {
                get {
                    return ((string)(StiReport.ChangeType(this["cod_articulo"], typeof(string), true)));
                }
            }
            
            public virtual decimal cantidad {
                get {
                    return ((decimal)(StiReport.ChangeType(this["cantidad"], typeof(decimal), true)));
                }
            }
            
            public virtual decimal precio {
                get {
                    return ((decimal)(StiReport.ChangeType(this["precio"], typeof(decimal), true)));
                }
            }
            
            public virtual decimal porcdescuento {
                get {
                    return ((decimal)(StiReport.ChangeType(this["porcdescuento"], typeof(decimal), true)));
                }
            }
            
            public virtual decimal descuento {
                get {
                    return ((decimal)(StiReport.ChangeType(this["descuento"], typeof(decimal), true)));
                }
            }
            
            public virtual decimal total {
                get {
                    return ((decimal)(StiReport.ChangeType(this["total"], typeof(decimal), true)));
                }
            }
            
            public virtual decimal prelis {
                get {
                    return ((decimal)(StiReport.ChangeType(this["prelis"], typeof(decimal), true)));
                }
            }
            
            public virtual string glosa {
                get {
                    return ((string)(StiReport.ChangeType(this["glosa"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// Read as an int, while the neighbouring cant_des is read as a decimal.
            /// </summary>
            public virtual int cant_pro {
                get {
                    return ((int)(StiReport.ChangeType(this["cant_pro"], typeof(int), true)));
                }
            }
            
            public virtual decimal cant_des {
                get {
                    return ((decimal)(StiReport.ChangeType(this["cant_des"], typeof(decimal), true)));
                }
            }
            
            public virtual decimal canalt {
                get {
                    return ((decimal)(StiReport.ChangeType(this["canalt"], typeof(decimal), true)));
                }
            }
            
            public virtual decimal porcadicional {
                get {
                    return ((decimal)(StiReport.ChangeType(this["porcadicional"], typeof(decimal), true)));
                }
            }
            
            public virtual decimal adicional {
                get {
                    return ((decimal)(StiReport.ChangeType(this["adicional"], typeof(decimal), true)));
                }
            }
            
            public virtual int codcen {
                get {
                    return ((int)(StiReport.ChangeType(this["codcen"], typeof(int), true)));
                }
            }
            
            public virtual int codana {
                get {
                    return ((int)(StiReport.ChangeType(this["codana"], typeof(int), true)));
                }
            }
            
            public virtual int tip_impadi {
                get {
                    return ((int)(StiReport.ChangeType(this["tip_impadi"], typeof(int), true)));
                }
            }
            
            public virtual System.DateTime fecha_entrega {
                get {
                    return ((System.DateTime)(StiReport.ChangeType(this["fecha_entrega"], typeof(System.DateTime), true)));
                }
            }
            
            public virtual System.DateTime fecha_termino {
                get {
                    return ((System.DateTime)(StiReport.ChangeType(this["fecha_termino"], typeof(System.DateTime), true)));
                }
            }
            
            public virtual string dirdes {
                get {
                    return ((string)(StiReport.ChangeType(this["dirdes"], typeof(string), true)));
                }
            }
            
            public virtual string comdes {
                get {
                    return ((string)(StiReport.ChangeType(this["comdes"], typeof(string), true)));
                }
            }
            
            public virtual string ciudes {
                get {
                    return ((string)(StiReport.ChangeType(this["ciudes"], typeof(string), true)));
                }
            }
            
            public virtual string regdes {
                get {
                    return ((string)(StiReport.ChangeType(this["regdes"], typeof(string), true)));
                }
            }
            
            public virtual string nomart {
                get {
                    return ((string)(StiReport.ChangeType(this["nomart"], typeof(string), true)));
                }
            }
            
            public virtual decimal preunibruto {
                get {
                    return ((decimal)(StiReport.ChangeType(this["preunibruto"], typeof(decimal), true)));
                }
            }
            
            /// <summary>
            /// Found only while cotnotapedidodetalle has a column named saldoGral, since this
            /// source selects every column rather than naming them.
            /// </summary>
            public virtual decimal saldoGral {
                get {
                    return ((decimal)(StiReport.ChangeType(this["saldoGral"], typeof(decimal), true)));
                }
            }
        }
    }
}
