/*
 * Builds the SQL text for each report data source and defines typed read-only accessors for the
 * rows those sources return. Each Get..._SqlCommand method has an event-handler signature; it
 * reads report variables such as codsuc, analisis, unineg or RutEmpresa and writes a query or
 * stored-procedure call into the SqlCommand of the matching source. The nested StiSqlSource
 * subclasses then expose the returned columns as properties, each converting one column of the
 * current row to a fixed type. Several lookup queries add a row with code 0 labelled as an
 * all-values choice. The main procedure call and datosfiltro receive the selected codes, with 0
 * passed like any other code, so the variables must be set before these methods run.
 */
#region StimulSoft Reports 2014.3.2400.0 from 24 de May de 2014
using System;
using System.Xml.Serialization;
using System.Drawing.Printing;
using System.Windows.Forms;
using System.Data.SqlClient;
using System.Data.OleDb;
using System.Data.Odbc;
using System.Drawing.Imaging;
using System.Drawing.Design;
using System.Drawing.Drawing2D;
using Stimulsoft.Base;
using Stimulsoft.Report;
using Stimulsoft.Report.Dialogs;
using Stimulsoft.Report.Components;

namespace StiReports
{
    /// <summary>
    /// Summary description for Report.
    /// </summary>
    public partial class Report : StiReport
    {
        /// <summary>
        /// Sets the call text for sp_Registro_Sel, passing the company identifier taken from the
        /// RutEmpresa variable as a quoted string argument.
        /// </summary>
        public void Getsp_Registro_Sel_SqlCommand(object sender, EventArgs e)
        {
            // The null-coalescing fallback turns a null result into an empty string, so the
            // Replace call below never runs on null and the procedure then receives an empty
            // string literal.
            string rutEmpresa = ToString(this.RutEmpresa) ?? "";
            // Doubling each single quote keeps a quote inside the value part of the T-SQL string
            // literal instead of ending it; for example O'Hara becomes 'O''Hara' in the command
            // text.
            this.sp_Registro_Sel.SqlCommand = "execute sp_Registro_Sel '" + rutEmpresa.Replace("'", "''") + "'";
        }

        /// <summary>
        /// Limits DatosSucursal to the one branch whose code equals the codsuc report variable.
        /// </summary>
        public void GetDatosSucursal_SqlCommand(object sender, EventArgs e)
        {
            // codsuc is appended unquoted, so its text form must be a valid numeric literal; an
            // empty value would leave "codsuc = " with nothing after it and the query would not
            // parse.
            this.DatosSucursal.SqlCommand = "select codsuc,nomsuc from priSucursales where codsuc = " + ToString(this.codsuc);
		}

        public void GetconCtacte_SqlCommand(object sender, EventArgs e)
        {
            this.conCtacte.SqlCommand = @"SELECT 0 AS rutcte,'(TODOS)' AS nomcte
UNION
SELECT  DISTINCT   conCtacte.rutcte, LTRIM(conCtacte.nomcte) as nomcte
	FROM         conCtacte INNER JOIN
	cotNotaPedido ON conCtacte.rutcte = cotNotaPedido.cliente
ORDER BY nomcte
";
		}

        /// <summary>
        /// Fills the branch selection list with a code-0 "(TODAS)" row plus every branch.
        /// </summary>
        public void GetpriSucursales_SqlCommand(object sender, EventArgs e)
        {
            // There is no ORDER BY, so the order of the sentinel row and the branches is left to
            // the server; UNION rather than UNION ALL also drops exact duplicate rows.
            this.priSucursales.SqlCommand = @"SELECT 0 AS codsuc,'(TODAS)' as nomsuc 
UNION
	select codsuc,nomsuc from priSucursales";
		}

        /// <summary>
        /// Builds the main pending-dispatch call and binds its two date arguments as command
        /// parameters.
        /// </summary>
        public void Getsp_cotDespachosPendientes_SqlCommand(object sender, EventArgs e)
        {
            // Argument order must match the procedure's parameter order: order range, customer,
            // branch, the two date placeholders, salesperson, analysis, business unit and type. If
            // each variable renders as its plain number, Npini=1, Npfin=500, Cliente=0, codsuc=2,
            // Vendedores=0, analisis=0, unineg=0, tipo=1 gives "execute
            // sp_cotDespachosPendientesUniNegAnalisis 1,500,0,2,@fecini,@fecfin, 0,0,0,1"; the 0
            // codes come from the sentinel rows of the lookup lists.
            this.sp_cotDespachosPendientes.SqlCommand = "execute sp_cotDespachosPendientesUniNegAnalisis " +
                ToString(this.Npini) + "," + ToString(this.Npfin) + "," + ToString(this.Cliente) + "," + ToString(this.codsuc) + ",@fecini,@fecfin, " + 
                ToString(this.Vendedores) + "," + ToString(this.analisis) + "," + ToString(this.unineg) + "," + ToString(this.tipo);
            // The dates go through named parameters instead of the command text, so their format
            // does not depend on how a DateTime would be rendered as text; the names must match
            // the @fecini and @fecfin placeholders written above.
            this.sp_cotDespachosPendientes.Parameters["@fecini"].ParameterValue = this.FecIni;
            this.sp_cotDespachosPendientes.Parameters["@fecfin"].ParameterValue = this.FecFin;
        }

        public void GetvenVendedores_SqlCommand(object sender, EventArgs e)
        {
            this.venVendedores.SqlCommand = @"SELECT 0 as codven, '(TODOS)' as nomven
UNION
select codven,nomven from venVendedores";
        }

        /// <summary>
        /// Fills the analysis selection list with a code-0 "TODAS" row plus the analyses whose
        /// tipoanalisis is 1.
        /// </summary>
        public void GetConAnalisis_SqlCommand(object sender, EventArgs e)
        {
            // The first SELECT reads FROM conAnalisis, so it yields one identical sentinel row per
            // table row and UNION collapses them into one; if conAnalisis has no rows, no "TODAS"
            // row is produced at all.
            this.ConAnalisis.SqlCommand = @"SELECT 0 as [codigoAnalisis]  ,'TODAS' AS [descripcion] FROM [conAnalisis] 
UNION
SELECT [codigoAnalisis]  ,[descripcion] FROM [conAnalisis] WHERE tipoanalisis=1
";
        }

        public void GetConUnidadNegocio_SqlCommand(object sender, EventArgs e)
        {
            this.ConUnidadNegocio.SqlCommand = @"SELECT 0 as [idUniNeg]  ,'TODOS' AS [descripcion] 
UNION
SELECT [idUniNeg]  ,[descripcion] FROM [conUnidadNegocio] ";
        }

        /// <summary>
        /// Produces a single row holding the display names of the selected analysis and business
        /// unit.
        /// </summary>
        public void Getdatosfiltro_SqlCommand(object sender, EventArgs e)
        {
            this.datosfiltro.SqlCommand = @"SELECT COALESCE((SELECT descripcion 
FROM conAnalisis
where codigoAnalisis=" + ToString(this.analisis) + @" AND tipoanalisis=1),'TODOS') as nomanalisis
,COALESCE((SELECT [descripcion]    
FROM [conUnidadNegocio]
where idUniNeg=" + ToString(this.unineg) + @"),'TODOS') as nomunineg
";
		}

        /// <summary>
        /// Typed view of the company record returned by sp_Registro_Sel, which the report reads
        /// through the properties below.
        /// </summary>
        public class sp_Registro_SelDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            /// <summary>
            /// Registers the source under the CONECCIONAPRIXUS connection name with an empty query;
            /// the command text is supplied later by Getsp_Registro_Sel_SqlCommand.
            /// </summary>
            public sp_Registro_SelDataSource() :
                    base("CONECCIONAPRIXUS", "sp_Registro_Sel", "sp_Registro_Sel", "", true, false, 30)
            {
            }

            #region Properties

            /// <summary>
            /// Every property in these classes follows one pattern: base[name] reads that column
            /// from the current row and StiReport.ChangeType converts it to the declared type
            /// before the cast.
            /// </summary>
            public virtual int idcomuna
            {
                get {
                    return ((int)(StiReport.ChangeType(base["idcomuna"], typeof(int), true)));
                }
            }

            public virtual string empresa
            {
                get {
                    return ((string)(StiReport.ChangeType(base["empresa"], typeof(string), true)));
                }
            }

            public virtual int rutemp
            {
                get {
                    return ((int)(StiReport.ChangeType(base["rutemp"], typeof(int), true)));
                }
            }

            public virtual string digemp
            {
                get {
                    return ((string)(StiReport.ChangeType(base["digemp"], typeof(string), true)));
                }
            }

            public virtual string diremp
            {
                get {
                    return ((string)(StiReport.ChangeType(base["diremp"], typeof(string), true)));
                }
            }

            public virtual int regemp
            {
                get {
                    return ((int)(StiReport.ChangeType(base["regemp"], typeof(int), true)));
                }
            }

            public virtual string ciudad
            {
                get {
                    return ((string)(StiReport.ChangeType(base["ciudad"], typeof(string), true)));
                }
            }

            public virtual string fonemp1
            {
                get {
                    return ((string)(StiReport.ChangeType(base["fonemp1"], typeof(string), true)));
                }
            }

            public virtual string faxemp1
            {
                get {
                    return ((string)(StiReport.ChangeType(base["faxemp1"], typeof(string), true)));
                }
            }

            public virtual string emaemp
            {
                get {
                    return ((string)(StiReport.ChangeType(base["emaemp"], typeof(string), true)));
                }
            }

            public virtual string giremp
            {
                get {
                    return ((string)(StiReport.ChangeType(base["giremp"], typeof(string), true)));
                }
            }

            public virtual string Comuna
            {
                get {
                    return ((string)(StiReport.ChangeType(base["Comuna"], typeof(string), true)));
                }
            }

            /// <summary>
            /// Binary column surfaced as a byte array for the report to consume directly.
            /// </summary>
            public virtual byte[] imagen1
            {
                get {
                    return ((byte[])(StiReport.ChangeType(base["imagen1"], typeof(byte[]), true)));
                }
            }

            public virtual string codigo_postal
            {
                get {
                    return ((string)(StiReport.ChangeType(base["codigo_postal"], typeof(string), true)));
                }
            }

            public virtual int codigo_actividad
            {
                get {
                    return ((int)(StiReport.ChangeType(base["codigo_actividad"], typeof(int), true)));
                }
            }

            public virtual string nombre_rep
            {
                get {
                    return ((string)(StiReport.ChangeType(base["nombre_rep"], typeof(string), true)));
                }
            }

            public virtual int rut_rep
            {
                get {
                    return ((int)(StiReport.ChangeType(base["rut_rep"], typeof(int), true)));
                }
            }

            public virtual string dv_rep
            {
                get {
                    return ((string)(StiReport.ChangeType(base["dv_rep"], typeof(string), true)));
                }
            }

            public virtual string giro
            {
                get {
                    return ((string)(StiReport.ChangeType(base["giro"], typeof(string), true)));
                }
            }

            public virtual string oficina_sii
            {
                get {
                    return ((string)(StiReport.ChangeType(base["oficina_sii"], typeof(string), true)));
                }
            }

            /// <summary>
            /// Converted to DateTime like the numeric fields; fecha_resol_bol below follows the
            /// same pattern.
            /// </summary>
            public virtual DateTime fecha_resol
            {
                get {
                    return ((DateTime)(StiReport.ChangeType(base["fecha_resol"], typeof(DateTime), true)));
                }
            }

            public virtual int numero_resol
            {
                get {
                    return ((int)(StiReport.ChangeType(base["numero_resol"], typeof(int), true)));
                }
            }

            public virtual string observaciones
            {
                get {
                    return ((string)(StiReport.ChangeType(base["observaciones"], typeof(string), true)));
                }
            }

            public virtual string nombre_fantasia
            {
                get {
                    return ((string)(StiReport.ChangeType(base["nombre_fantasia"], typeof(string), true)));
                }
            }

            public virtual string rut_firmante
            {
                get {
                    return ((string)(StiReport.ChangeType(base["rut_firmante"], typeof(string), true)));
                }
            }

            public virtual DateTime fecha_resol_bol
            {
                get {
                    return ((DateTime)(StiReport.ChangeType(base["fecha_resol_bol"], typeof(DateTime), true)));
                }
            }

            public virtual int numero_resol_bol
            {
                get {
                    return ((int)(StiReport.ChangeType(base["numero_resol_bol"], typeof(int), true)));
                }
            }

            public virtual string nombre_Acepta
            {
                get {
                    return ((string)(StiReport.ChangeType(base["nombre_Acepta"], typeof(string), true)));
                }
            }

            public virtual string pais
            {
                get {
                    return ((string)(StiReport.ChangeType(base["pais"], typeof(string), true)));
                }
            }

            public virtual string num_legal
            {
                get {
                    return ((string)(StiReport.ChangeType(base["num_legal"], typeof(string), true)));
                }
            }
            #endregion Properties
        }
        
        /// <summary>
        /// Typed view of the single branch row selected by GetDatosSucursal_SqlCommand.
        /// </summary>
        public class DatosSucursalDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public DatosSucursalDataSource() :
                    base("CONECCIONAPRIXUS", "DatosSucursal", "DatosSucursal", "", true, false, 30)
            {
            }

            #region Properties

            public virtual string nomsuc
            {
                get {
                    return ((string)(StiReport.ChangeType(base["nomsuc"], typeof(string), true)));
                }
            }

            /// <summary>
            /// Read as long here and in priSucursales, whatever the integer width of the stored
            /// column.
            /// </summary>
            public virtual long codsuc
            {
                get {
                    return ((long)(StiReport.ChangeType(base["codsuc"], typeof(long), true)));
                }
            }
            #endregion Properties
        }
        
        /// <summary>
        /// Typed view of the customer selection list built by GetconCtacte_SqlCommand.
        /// </summary>
        public class conCtacteDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public conCtacteDataSource() :
                    base("CONECCIONAPRIXUS", "conCtacte", "conCtacte", "", true, false, 30)
            {
            }

            #region Properties

            /// <summary>
            /// Declared as string even though the query yields numbers, including the 0 sentinel,
            /// so ChangeType converts each value to text.
            /// </summary>
            public virtual string rutcte
            {
                get {
                    return ((string)(StiReport.ChangeType(base["rutcte"], typeof(string), true)));
                }
            }

            /// <summary>
            /// The conCtacte query shown selects only rutcte and nomcte.
            /// </summary>
            public virtual string digcte
            {
                get {
                    return ((string)(StiReport.ChangeType(base["digcte"], typeof(string), true)));
                }
            }

            public virtual string nomcte
            {
                get {
                    return ((string)(StiReport.ChangeType(base["nomcte"], typeof(string), true)));
                }
            }
            #endregion Properties
        }
        
        /// <summary>
        /// Typed view of the branch selection list, including its code-0 "(TODAS)" row.
        /// </summary>
        public class priSucursalesDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public priSucursalesDataSource() :
                    base("CONECCIONAPRIXUS", "priSucursales", "priSucursales", "", true, false, 30)
            {
            }

            #region Properties

			public virtual long codsuc
			{
				get {
					return ((long)(StiReport.ChangeType(base["codsuc"], typeof(long), true)));
				}
			}

			public virtual string nomsuc
			{
				get {
					return ((string)(StiReport.ChangeType(base["nomsuc"], typeof(string), true)));
				}
			}
			#endregion Properties
        }

        /// <summary>
        /// Typed view of the rows returned by the pending-dispatch procedure, one property per
        /// returned column.
        /// </summary>
        public class sp_cotDespachosPendientesDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public sp_cotDespachosPendientesDataSource() :
                    base("CONECCIONAPRIXUS", "sp_cotDespachosPendientes", "sp_cotDespachosPendientes", "", true, false, 30)
            {
            }

            #region Properties

            /// <summary>
            /// Converted to int; the remaining properties convert to string, DateTime or decimal in
            /// the same way.
            /// </summary>
            public virtual int NP
            {
                get {
                    return ((int)(StiReport.ChangeType(base["NP"], typeof(int), true)));
                }
            }

            public virtual string Orden_de_Compra
            {
                get {
                    return ((string)(StiReport.ChangeType(base["Orden_de_Compra"], typeof(string), true)));
                }
            }

            public virtual string Vendedor
            {
                get {
                    return ((string)(StiReport.ChangeType(base["Vendedor"], typeof(string), true)));
                }
            }

            public virtual string RutCliente
            {
                get {
                    return ((string)(StiReport.ChangeType(base["RutCliente"], typeof(string), true)));
                }
            }

            public virtual string Cliente
            {
                get {
                    return ((string)(StiReport.ChangeType(base["Cliente"], typeof(string), true)));
                }
            }

            public virtual string Articulo
            {
                get {
                    return ((string)(StiReport.ChangeType(base["Articulo"], typeof(string), true)));
                }
            }

            public virtual string Analisis
            {
                get {
                    return ((string)(StiReport.ChangeType(base["Analisis"], typeof(string), true)));
                }
            }

            public virtual DateTime Fecha_Entrega
            {
                get {
                    return ((DateTime)(StiReport.ChangeType(base["Fecha_Entrega"], typeof(DateTime), true)));
                }
            }

            public virtual DateTime fecha_ingreso
            {
                get {
                    return ((DateTime)(StiReport.ChangeType(base["fecha_ingreso"], typeof(DateTime), true)));
                }
            }

            /// <summary>
            /// Quantities and amounts use decimal so fractional values are kept exactly.
            /// </summary>
            public virtual decimal Cantidad_Solicitada
            {
                get {
                    return ((decimal)(StiReport.ChangeType(base["Cantidad_Solicitada"], typeof(decimal), true)));
                }
            }

            public virtual decimal Cantidad_Despachada
            {
                get {
                    return ((decimal)(StiReport.ChangeType(base["Cantidad_Despachada"], typeof(decimal), true)));
                }
            }

            public virtual decimal Saldo
            {
                get {
                    return ((decimal)(StiReport.ChangeType(base["Saldo"], typeof(decimal), true)));
                }
            }

            public virtual decimal Precio
            {
                get {
                    return ((decimal)(StiReport.ChangeType(base["Precio"], typeof(decimal), true)));
                }
            }

            public virtual decimal Total
            {
                get {
                    return ((decimal)(StiReport.ChangeType(base["Total"], typeof(decimal), true)));
                }
            }

            public virtual string nomart
            {
                get {
                    return ((string)(StiReport.ChangeType(base["nomart"], typeof(string), true)));
                }
            }

            /// <summary>
            /// The ...detalle columns pair a code with a name for the analysis and business unit of
            /// each row.
            /// </summary>
            public virtual int codanadetalle
            {
                get {
                    return ((int)(StiReport.ChangeType(base["codanadetalle"], typeof(int), true)));
                }
            }

            public virtual string analisisdetalle
            {
                get {
                    return ((string)(StiReport.ChangeType(base["analisisdetalle"], typeof(string), true)));
                }
            }

            public virtual int coduninegdetalle
            {
                get {
                    return ((int)(StiReport.ChangeType(base["coduninegdetalle"], typeof(int), true)));
                }
            }

            public virtual string uninegdetalle
            {
                get {
                    return ((string)(StiReport.ChangeType(base["uninegdetalle"], typeof(string), true)));
                }
            }
            #endregion Properties
        }
        
        public class venVendedoresDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public venVendedoresDataSource() :
                    base("CONECCIONAPRIXUS", "venVendedores", "venVendedores", "", true, false, 30)
            {
            }

            #region Properties

			public virtual long codven
			{
				get {
					return ((long)(StiReport.ChangeType(base["codven"], typeof(long), true)));
				}
			}

			public virtual string nomven
			{
				get {
					return ((string)(StiReport.ChangeType(base["nomven"], typeof(string), true)));
				}
			}
			#endregion Properties
        }

        /// <summary>
        /// Typed view of the analysis selection list; codigoAnalisis 0 marks the "TODAS" row.
        /// </summary>
        public class ConAnalisisDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public ConAnalisisDataSource() :
                    base("CONECCIONAPRIXUS", "ConAnalisis", "ConAnalisis", "", true, false, 30)
            {
            }

            #region Properties

            /// <summary>
            /// Read as int, so a selected row supplies the numeric code used by the analisis
            /// variable.
            /// </summary>
            public virtual int codigoAnalisis
            {
                get
                {
                    return ((int)(StiReport.ChangeType(base["codigoAnalisis"], typeof(int), true)));
                }
            }

            public virtual string descripcion
            {
                get
                {
                    return ((string)(StiReport.ChangeType(base["descripcion"], typeof(string), true)));
                }
            }
            #endregion Properties
        }

        public class ConUnidadNegocioDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public ConUnidadNegocioDataSource() :
                    base("CONECCIONAPRIXUS", "ConUnidadNegocio", "ConUnidadNegocio", "", true, false, 30)
            {
            }

            #region Properties

            public virtual int idUniNeg
            {
                get
                {
                    return ((int)(StiReport.ChangeType(base["idUniNeg"], typeof(int), true)));
                }
            }

            public virtual string descripcion
            {
                get
                {
                    return ((string)(StiReport.ChangeType(base["descripcion"], typeof(string), true)));
                }
            }
            #endregion Properties
        }

        /// <summary>
        /// Typed view of the single-row result of Getdatosfiltro_SqlCommand, giving readable names
        /// for the current analysis and business-unit selection.
        /// </summary>
        public class datosfiltroDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public datosfiltroDataSource() :
                    base("CONECCIONAPRIXUS", "datosfiltro", "datosfiltro", "", true, false, 30)
            {
            }

            #region Properties

            public virtual string nomanalisis
            {
                get
                {
                    return ((string)(StiReport.ChangeType(base["nomanalisis"], typeof(string), true)));
                }
            }

            public virtual string nomunineg
            {
                get
                {
                    return ((string)(StiReport.ChangeType(base["nomunineg"], typeof(string), true)));
                }
            }
            #endregion Properties
        }
    }
}
#endregion StimulSoft Reports 2014.3.2400.0 from 24 de May de 2014
