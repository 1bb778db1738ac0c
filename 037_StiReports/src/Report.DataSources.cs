/*
 * Supplies the data side of a Stimulsoft report on order lines still awaiting delivery: one
 * command handler and one typed row class for each SQL data source. Each handler rebuilds its
 * source's SqlCommand from report variables. The same variable, such as codsuc, analisis or
 * unineg, feeds both the main procedure call and the header lookups in DatosSucursal and
 * datosfiltro. Five of the pick-list queries add a synthetic row with key 0 and an all-items label
 * next to the real rows. The typed classes only read columns by name from the current row, and
 * none of them builds or runs a query itself.
 */
namespace StiReports
{
    using System;
    using System.Collections.Generic;
    using System.Drawing.Printing;
    using Stimulsoft.Controls;
    using Stimulsoft.Base.Drawing;
    using Stimulsoft.Report;
    using Stimulsoft.Report.Dialogs;
    using Stimulsoft.Report.Components;
    
    /// <summary>
    /// Report for customer order lines awaiting delivery. The public fields hold the report
    /// variables, and each Get..._SqlCommand handler splices them into the SQL text of its data
    /// source before that source is fetched.
    /// </summary>
    public partial class Report : Stimulsoft.Report.StiReport
    {
		
		
        /// <summary>
        /// Only this handler wraps a variable in quotes; every other spliced variable in this file
        /// is written unquoted. With RutEmpresa null the text is execute sp_Registro_Sel '', so the
        /// procedure still runs, with an empty argument.
        /// </summary>
        public void Getsp_Registro_Sel_SqlCommand(object sender, EventArgs e)
        {
            // Doubling each single quote keeps the value inside the T-SQL literal, so a name like
            // O'Neil is sent as 'O''Neil'. A null company key becomes an empty literal, not the
            // text null.
            sp_Registro_Sel.SqlCommand = ("execute sp_Registro_Sel \'" + (RutEmpresa ?? string.Empty).Replace("\'", "\'\'") + "\'");
        }
		
        /// <summary>
        /// Worked case: choosing the (TODAS) entry of priSucursales gives codsuc 0, and the text
        /// ends in where codsuc = 0. Unless a branch is really stored with code 0, the header
        /// source then comes back empty.
        /// </summary>
        public void GetDatosSucursal_SqlCommand(object sender, EventArgs e)
        {
            // codsuc is an int, so it is spliced in unquoted. The result is the header row for one
            // branch, or no row if that code does not exist.
            DatosSucursal.SqlCommand = ("select codsuc,nomsuc from priSucursales where codsuc = " + this.ToString(codsuc));
        }
		
        /// <summary>
        /// Lists only customers that appear as cliente in at least one cotNotaPedido row. DISTINCT
        /// keeps one row per customer, and the UNION with the 0 row removes exact duplicates again.
        /// </summary>
        public void GetconCtacte_SqlCommand(object sender, EventArgs e)
        {
            conCtacte.SqlCommand = "SELECT 0 AS rutcte,\'(TODOS)\' AS nomcte\r\nUNION\r\nSELECT  DISTINCT   conCtacte.rutcte, LTRIM(conCtacte.nomcte) as nomcte\r\n" +
"\tFROM         conCtacte INNER JOIN\r\n\tcotNotaPedido ON conCtacte.rutcte = cotNotaPedido.cliente" +
"\r\nORDER BY nomcte\r\n";
        }
		
        /// <summary>
        /// No WHERE clause is used, so every row of priSucursales is listed together with the
        /// synthetic 0 row.
        /// </summary>
        public void GetpriSucursales_SqlCommand(object sender, EventArgs e)
        {
            // Branch list with a leading (0, '(TODAS)') entry. There is no ORDER BY, so rows come
            // in whatever order the server returns them.
            priSucursales.SqlCommand = "SELECT 0 AS codsuc,\'(TODAS)\' as nomsuc \r\nUNION\r\n\tselect codsuc,nomsuc from" +
" priSucursales";
        }
		
        public void Getsp_cotDespachosPendientes_SqlCommand(object sender, EventArgs e)
        {
            // The arguments are positional and must keep this order to match the procedure: Npini,
            // Npfin, Cliente, codsuc, @fecini, @fecfin, Vendedores, analisis, unineg, tipo. For
            // example, with Npini=100, Npfin=200, Cliente=0, codsuc=2, Vendedores=0, analisis=0,
            // unineg=0 and tipo=1, the text is "execute sp_cotDespachosPendientesUniNegAnalisis
            // 100,200,0,2,@fecini,@fecfin, 0,0,0,1".
            sp_cotDespachosPendientes.SqlCommand = (((((((("execute sp_cotDespachosPendientesUniNegAnalisis " + this.ToString(Npini)) 
                            + ("," + this.ToString(Npfin))) 
                            + ("," + this.ToString(Cliente))) 
                            + ("," + (this.ToString(codsuc) + ",@fecini,@fecfin"))) 
                            + (", " + this.ToString(Vendedores))) 
							+ ("," + this.ToString(analisis))) 
							+ ("," + this.ToString(unineg))) 
							+ ("," + this.ToString(tipo))) + "";
            // These parameter names must match the @fecini and @fecfin placeholders in the command
            // text above. The values are set on every rebuild of the command, so a new date range
            // is picked up on each fetch.
            sp_cotDespachosPendientes.Parameters["@fecini"].ParameterValue = FecIni;
            // Unlike the eight spliced arguments, the two dates are never turned into text in this
            // method; they travel to the procedure as parameter values.
            sp_cotDespachosPendientes.Parameters["@fecfin"].ParameterValue = FecFin;
        }
		
        public void GetvenVendedores_SqlCommand(object sender, EventArgs e)
        {
            venVendedores.SqlCommand = "SELECT 0 as codven, \'(TODOS)\' as nomven\r\nUNION\r\nselect codven,nomven from v" +
"enVendedores";
        }
		
        public void GetConAnalisis_SqlCommand(object sender, EventArgs e)
        {
            // The 'TODAS' row selects FROM conAnalisis, so UNION collapses it to a single row. If
            // conAnalisis has no rows, no 'TODAS' entry appears at all. Only codes with
            // tipoanalisis=1 are listed, the same filter the analysis name lookup in datosfiltro
            // uses.
            ConAnalisis.SqlCommand = "SELECT 0 as [codigoAnalisis]  ,\'TODAS\' AS [descripcion] FROM [conAnalisis] \r\nUNION\r\n" +
"SELECT [codigoAnalisis]  ,[descripcion] FROM [conAnalisis] WHERE tipoanalisis=1" +
"\r\n";
        }
		
        public void GetConUnidadNegocio_SqlCommand(object sender, EventArgs e)
        {
            ConUnidadNegocio.SqlCommand = "SELECT 0 as [idUniNeg]  ,\'TODOS\' AS [descripcion] \r\nUNION\r\nSELECT [idUniNeg]" +
"  ,[descripcion] FROM [conUnidadNegocio] ";
        }
		
        /// <summary>
        /// Neither outer column has a FROM clause, so this source yields exactly one row whatever
        /// values analisis and unineg hold.
        /// </summary>
        public void Getdatosfiltro_SqlCommand(object sender, EventArgs e)
        {
            datosfiltro.SqlCommand = "SELECT COALESCE((SELECT descripcion \r\nFROM conAnalisis\r\nwhere codigoAnalisis=" +
"" + this.ToString(analisis) + " AND tipoanalisis=1),\'TODOS\') as nomanalisis\r\n" +
",COALESCE((SELECT [descripcion]    \r\nFROM [conUnidadNegocio]\r\nwhere idUniNeg=" +
"" + this.ToString(unineg) + "),\'TODOS\') as nomunineg\r\n";
        }
		
        /// <summary>
        /// Company header row from sp_Registro_Sel. Its command text is left empty here and set by
        /// Getsp_Registro_Sel_SqlCommand.
        /// </summary>
        public class sp_Registro_SelDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            /// <summary>
            /// All nine sources in this file pass the same first argument, so they share one named
            /// connection. The empty fourth argument is the SQL text, which the matching handler
            /// fills in later.
            /// </summary>
            public sp_Registro_SelDataSource()
                    : 
                    base("CONECCIONAPRIXUS", "sp_Registro_Sel", "sp_Registro_Sel", "", true, false, 30)
            {
            }
			
            /// <summary>
            /// Each property reads its column by name, so a column renamed in the procedure or
            /// query needs the key string here renamed to match.
            /// </summary>
            public virtual int idcomuna
            {
                // The getter keeps no cached value; each access reads the current row again
                // through this[...] and ChangeType.
                get
                {
                    // The (int) cast is an unboxing, which succeeds only when ChangeType returns a
                    // boxed int exactly; a boxed long or decimal would throw here.
                    return ((int)(ChangeType(this["idcomuna"], typeof(int), true)));
                }
            }
			
            public virtual string empresa
            {
                get
                {
                    return ((string)(ChangeType(this["empresa"], typeof(string), true)));
                }
            }
			
            /// <summary>
            /// rutemp is read as int, while the company key sent to the procedure is the string
            /// variable RutEmpresa.
            /// </summary>
            public virtual int rutemp
            {
                get
                {
                    return ((int)(ChangeType(this["rutemp"], typeof(int), true)));
                }
            }
			
            public virtual string digemp
            {
                get
                {
                    return ((string)(ChangeType(this["digemp"], typeof(string), true)));
                }
            }
			
            public virtual string diremp
            {
                get
                {
                    return ((string)(ChangeType(this["diremp"], typeof(string), true)));
                }
            }
			
            public virtual int regemp
            {
                get
                {
                    return ((int)(ChangeType(this["regemp"], typeof(int), true)));
                }
            }
			
            public virtual string ciudad
            {
                get
                {
                    return ((string)(ChangeType(this["ciudad"], typeof(string), true)));
                }
            }
			
            public virtual string fonemp1
            {
                get
                {
                    return ((string)(ChangeType(this["fonemp1"], typeof(string), true)));
                }
            }
			
            public virtual string faxemp1
            {
                get
                {
                    return ((string)(ChangeType(this["faxemp1"], typeof(string), true)));
                }
            }
			
            public virtual string emaemp
            {
                get
                {
                    return ((string)(ChangeType(this["emaemp"], typeof(string), true)));
                }
            }
			
            public virtual string giremp
            {
                get
                {
                    return ((string)(ChangeType(this["giremp"], typeof(string), true)));
                }
            }
			
            public virtual string Comuna
            {
                get
                {
                    return ((string)(ChangeType(this["Comuna"], typeof(string), true)));
                }
            }
			
            /// <summary>
            /// imagen1 is returned as the raw byte array; nothing in this class decodes or checks
            /// it.
            /// </summary>
            public virtual byte[] imagen1
            {
                get
                {
                    return ((byte[])(ChangeType(this["imagen1"], typeof(byte[]), true)));
                }
            }
			
            public virtual string codigo_postal
            {
                get
                {
                    return ((string)(ChangeType(this["codigo_postal"], typeof(string), true)));
                }
            }
			
            public virtual int codigo_actividad
            {
                get
                {
                    return ((int)(ChangeType(this["codigo_actividad"], typeof(int), true)));
                }
            }
			
            public virtual string nombre_rep
            {
                get
                {
                    return ((string)(ChangeType(this["nombre_rep"], typeof(string), true)));
                }
            }
			
            public virtual int rut_rep
            {
                get
                {
                    return ((int)(ChangeType(this["rut_rep"], typeof(int), true)));
                }
            }
			
            public virtual string dv_rep
            {
                get
                {
                    return ((string)(ChangeType(this["dv_rep"], typeof(string), true)));
                }
            }
			
            public virtual string giro
            {
                get
                {
                    return ((string)(ChangeType(this["giro"], typeof(string), true)));
                }
            }
			
            public virtual string oficina_sii
            {
                get
                {
                    return ((string)(ChangeType(this["oficina_sii"], typeof(string), true)));
                }
            }
			
            /// <summary>
            /// DateTime is not nullable, so for an empty column the cast succeeds only if
            /// ChangeType still returns a DateTime value.
            /// </summary>
            public virtual System.DateTime fecha_resol
            {
                get
                {
                    return ((System.DateTime)(ChangeType(this["fecha_resol"], typeof(System.DateTime), true)));
                }
            }
			
            public virtual int numero_resol
            {
                get
                {
                    return ((int)(ChangeType(this["numero_resol"], typeof(int), true)));
                }
            }
			
            public virtual string observaciones
            {
                get
                {
                    return ((string)(ChangeType(this["observaciones"], typeof(string), true)));
                }
            }
			
            public virtual string nombre_fantasia
            {
                get
                {
                    return ((string)(ChangeType(this["nombre_fantasia"], typeof(string), true)));
                }
            }
			
            public virtual string rut_firmante
            {
                get
                {
                    return ((string)(ChangeType(this["rut_firmante"], typeof(string), true)));
                }
            }
			
            public virtual System.DateTime fecha_resol_bol
            {
                get
                {
                    return ((System.DateTime)(ChangeType(this["fecha_resol_bol"], typeof(System.DateTime), true)));
                }
            }
			
            public virtual int numero_resol_bol
            {
                get
                {
                    return ((int)(ChangeType(this["numero_resol_bol"], typeof(int), true)));
                }
            }
			
            public virtual string nombre_Acepta
            {
                get
                {
                    return ((string)(ChangeType(this["nombre_Acepta"], typeof(string), true)));
                }
            }
			
            public virtual string pais
            {
                get
                {
                    return ((string)(ChangeType(this["pais"], typeof(string), true)));
                }
            }
			
            public virtual string num_legal
            {
                get
                {
                    return ((string)(ChangeType(this["num_legal"], typeof(string), true)));
                }
            }
        }
		
        /// <summary>
        /// Name of the selected branch for the header. The command is built in
        /// GetDatosSucursal_SqlCommand.
        /// </summary>
        public class DatosSucursalDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public DatosSucursalDataSource()
                    : 
                    base("CONECCIONAPRIXUS", "DatosSucursal", "DatosSucursal", "", true, false, 30)
            {
            }
			
            public virtual string nomsuc
            {
                get
                {
                    return ((string)(ChangeType(this["nomsuc"], typeof(string), true)));
                }
            }
			
            /// <summary>
            /// codsuc is read as long here, although the codsuc variable spliced into this source's
            /// query is an int.
            /// </summary>
            public virtual long codsuc
            {
                get
                {
                    return ((long)(ChangeType(this["codsuc"], typeof(long), true)));
                }
            }
        }
		
        /// <summary>
        /// Customer pick list. The command is built in GetconCtacte_SqlCommand.
        /// </summary>
        public class conCtacteDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public conCtacteDataSource()
                    : 
                    base("CONECCIONAPRIXUS", "conCtacte", "conCtacte", "", true, false, 30)
            {
            }
			
            public virtual string rutcte
            {
                get
                {
                    return ((string)(ChangeType(this["rutcte"], typeof(string), true)));
                }
            }
			
            public virtual string digcte
            {
                get
                {
                    return ((string)(ChangeType(this["digcte"], typeof(string), true)));
                }
            }
			
            /// <summary>
            /// nomcte holds the LTRIM result aliased back to nomcte, so these names carry no
            /// leading spaces.
            /// </summary>
            public virtual string nomcte
            {
                get
                {
                    return ((string)(ChangeType(this["nomcte"], typeof(string), true)));
                }
            }
        }
		
        /// <summary>
        /// Branch pick list. The command is built in GetpriSucursales_SqlCommand.
        /// </summary>
        public class priSucursalesDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public priSucursalesDataSource()
                    : 
                    base("CONECCIONAPRIXUS", "priSucursales", "priSucursales", "", true, false, 30)
            {
            }
			
            /// <summary>
            /// codsuc is read as long, the same type DatosSucursalDataSource uses, so both branch
            /// sources expose the key with one type.
            /// </summary>
            public virtual long codsuc
            {
                get
                {
                    return ((long)(ChangeType(this["codsuc"], typeof(long), true)));
                }
            }
			
            public virtual string nomsuc
            {
                get
                {
                    return ((string)(ChangeType(this["nomsuc"], typeof(string), true)));
                }
            }
        }
		
        /// <summary>
        /// Pending delivery lines, one per order line, with ordered, delivered and pending
        /// quantities, price and total. The command is built in
        /// Getsp_cotDespachosPendientes_SqlCommand.
        /// </summary>
        public class sp_cotDespachosPendientesDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public sp_cotDespachosPendientesDataSource()
                    : 
                    base("CONECCIONAPRIXUS", "sp_cotDespachosPendientes", "sp_cotDespachosPendientes", "", true, false, 30)
            {
            }
			
            /// <summary>
            /// Column names here, such as NP, Saldo and Total, are the ones the procedure returns.
            /// Any change on the procedure side has to be mirrored in these keys.
            /// </summary>
            public virtual int NP
            {
                get
                {
                    return ((int)(ChangeType(this["NP"], typeof(int), true)));
                }
            }
			
            public virtual string Orden_de_Compra
            {
                get
                {
                    return ((string)(ChangeType(this["Orden_de_Compra"], typeof(string), true)));
                }
            }
			
            public virtual string Vendedor
            {
                get
                {
                    return ((string)(ChangeType(this["Vendedor"], typeof(string), true)));
                }
            }
			
            public virtual string RutCliente
            {
                get
                {
                    return ((string)(ChangeType(this["RutCliente"], typeof(string), true)));
                }
            }
			
            public virtual string Cliente
            {
                get
                {
                    return ((string)(ChangeType(this["Cliente"], typeof(string), true)));
                }
            }
			
            public virtual string Articulo
            {
                get
                {
                    return ((string)(ChangeType(this["Articulo"], typeof(string), true)));
                }
            }
			
            public virtual string Analisis
            {
                get
                {
                    return ((string)(ChangeType(this["Analisis"], typeof(string), true)));
                }
            }
			
            /// <summary>
            /// These getters do no date checks; the only date values this file sends to the server
            /// are FecIni and FecFin, as procedure parameters.
            /// </summary>
            public virtual System.DateTime Fecha_Entrega
            {
                get
                {
                    return ((System.DateTime)(ChangeType(this["Fecha_Entrega"], typeof(System.DateTime), true)));
                }
            }
			
            public virtual System.DateTime fecha_ingreso
            {
                get
                {
                    return ((System.DateTime)(ChangeType(this["fecha_ingreso"], typeof(System.DateTime), true)));
                }
            }
			
            public virtual decimal Cantidad_Solicitada
            {
                get
                {
                    return ((decimal)(ChangeType(this["Cantidad_Solicitada"], typeof(decimal), true)));
                }
            }
			
            public virtual decimal Cantidad_Despachada
            {
                get
                {
                    return ((decimal)(ChangeType(this["Cantidad_Despachada"], typeof(decimal), true)));
                }
            }
			
            /// <summary>
            /// Saldo is returned exactly as the procedure supplies it; no property here derives it
            /// from the two quantity columns.
            /// </summary>
            public virtual decimal Saldo
            {
                get
                {
                    return ((decimal)(ChangeType(this["Saldo"], typeof(decimal), true)));
                }
            }
			
            public virtual decimal Precio
            {
                get
                {
                    return ((decimal)(ChangeType(this["Precio"], typeof(decimal), true)));
                }
            }
			
            /// <summary>
            /// Total is not recomputed from Precio and a quantity in this class; it is the
            /// procedure's own value.
            /// </summary>
            public virtual decimal Total
            {
                get
                {
                    return ((decimal)(ChangeType(this["Total"], typeof(decimal), true)));
                }
            }
			
            public virtual string nomart
            {
                get
                {
                    return ((string)(ChangeType(this["nomart"], typeof(string), true)));
                }
            }
			
            /// <summary>
            /// codanadetalle and coduninegdetalle are read as int, the same type as codigoAnalisis
            /// and idUniNeg in the pick-list sources, so their values compare without conversion.
            /// </summary>
            public virtual int codanadetalle
            {
                get
                {
                    return ((int)(ChangeType(this["codanadetalle"], typeof(int), true)));
                }
            }
			
            public virtual string analisisdetalle
            {
                get
                {
                    return ((string)(ChangeType(this["analisisdetalle"], typeof(string), true)));
                }
            }
			
            public virtual int coduninegdetalle
            {
                get
                {
                    return ((int)(ChangeType(this["coduninegdetalle"], typeof(int), true)));
                }
            }
			
            public virtual string uninegdetalle
            {
                get
                {
                    return ((string)(ChangeType(this["uninegdetalle"], typeof(string), true)));
                }
            }
        }
		
        /// <summary>
        /// Salesperson pick list. The command is built in GetvenVendedores_SqlCommand.
        /// </summary>
        public class venVendedoresDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public venVendedoresDataSource()
                    : 
                    base("CONECCIONAPRIXUS", "venVendedores", "venVendedores", "", true, false, 30)
            {
            }
			
            /// <summary>
            /// codven is read as long, although the first row of the pick list supplies it as the
            /// literal 0.
            /// </summary>
            public virtual long codven
            {
                get
                {
                    return ((long)(ChangeType(this["codven"], typeof(long), true)));
                }
            }
			
            public virtual string nomven
            {
                get
                {
                    return ((string)(ChangeType(this["nomven"], typeof(string), true)));
                }
            }
        }
		
        /// <summary>
        /// Analysis code pick list, limited to tipoanalisis=1. The command is built in
        /// GetConAnalisis_SqlCommand.
        /// </summary>
        public class ConAnalisisDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public ConAnalisisDataSource()
                    : 
                    base("CONECCIONAPRIXUS", "ConAnalisis", "ConAnalisis", "", true, false, 30)
            {
            }
			
            /// <summary>
            /// Both the synthetic 0 row and the real codes pass through this same int getter.
            /// </summary>
            public virtual int codigoAnalisis
            {
                get
                {
                    return ((int)(ChangeType(this["codigoAnalisis"], typeof(int), true)));
                }
            }
			
            public virtual string descripcion
            {
                get
                {
                    return ((string)(ChangeType(this["descripcion"], typeof(string), true)));
                }
            }
        }
		
        /// <summary>
        /// Business unit pick list. The command is built in GetConUnidadNegocio_SqlCommand.
        /// </summary>
        public class ConUnidadNegocioDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public ConUnidadNegocioDataSource()
                    : 
                    base("CONECCIONAPRIXUS", "ConUnidadNegocio", "ConUnidadNegocio", "", true, false, 30)
            {
            }
			
            public virtual int idUniNeg
            {
                get
                {
                    return ((int)(ChangeType(this["idUniNeg"], typeof(int), true)));
                }
            }
			
            public virtual string descripcion
            {
                get
                {
                    return ((string)(ChangeType(this["descripcion"], typeof(string), true)));
                }
            }
        }
		
        public class datosfiltroDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public datosfiltroDataSource()
                    : 
                    base("CONECCIONAPRIXUS", "datosfiltro", "datosfiltro", "", true, false, 30)
            {
            }
			
            /// <summary>
            /// nomanalisis and nomunineg are aliases set on the COALESCE expressions in the
            /// handler, so renaming either alias there requires the matching key string here.
            /// </summary>
            public virtual string nomanalisis
            {
                get
                {
                    return ((string)(ChangeType(this["nomanalisis"], typeof(string), true)));
                }
            }
			
            public virtual string nomunineg
            {
                get
                {
                    return ((string)(ChangeType(this["nomunineg"], typeof(string), true)));
                }
            }
        }
    }
}
