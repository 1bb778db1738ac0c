#region Using directives


using Stimulsoft.Report;
using Stimulsoft.Report.Dialogs;
using System;
using System.Collections.Generic;
using System.Drawing.Drawing2D;
using System.Drawing.Printing;
using System.Windows.Forms;
using Stimulsoft.Report.Components;
#endregion

namespace StiReports
{
	public partial class Report : Stimulsoft.Report.StiReport
	{
        #region Methods
        /// <summary>
        /// The sender and event arguments are ignored; the result depends only on the report
        /// variable read at call time.
        /// </summary>
        public void Getsp_Registro_Sel_SqlCommand(object sender, EventArgs e)
        {
            // base.ToString turns RutEmpresa into text, which goes straight after the procedure
            // name as its only argument. For example, a RutEmpresa of 12345 gives execute
            // sp_Registro_Sel 12345. The rows come back through sp_Registro_SelDataSource's
            // properties.
            sp_Registro_Sel.SqlCommand = "execute sp_Registro_Sel " + base.ToString(this.RutEmpresa);
        }

        /// <summary>
        /// Filters priSucursales on the codsuc variable, which is inlined as text, so the result
        /// holds only the rows with that code.
        /// </summary>
        public void GetDatosSucursal_SqlCommand(object sender, EventArgs e)
        {
            // A codsuc of 3 produces select codsuc,nomsuc from priSucursales where codsuc = 3. The
            // code 0 '(TODAS)' row of the priSucursales source is built in SQL and not read from
            // the table, so passing 0 here matches a row only if the table itself stores branch 0.
            this.DatosSucursal.SqlCommand = "select codsuc,nomsuc from priSucursales where codsuc = " + base.ToString(this.codsuc);
        }

        /// <summary>
        /// Builds a fixed customer list that uses no report variables, so every call writes the
        /// same text.
        /// </summary>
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
        /// Puts a row with codsuc 0 and nomsuc '(TODAS)' alongside every branch. UNION also drops
        /// exact duplicate rows. There is no ORDER BY, so the server decides the row order.
        /// </summary>
        public void GetpriSucursales_SqlCommand(object sender, EventArgs e)
        {
            this.priSucursales.SqlCommand = @"SELECT 0 AS codsuc,'(TODAS)' as nomsuc 
UNION
	select codsuc,nomsuc from priSucursales";
        }

        public void Getsp_cotDespachosPendientes_SqlCommand(object sender, EventArgs e)
        {
            // Take Npini 1, Npfin 500, Cliente 0, codsuc 2, Vendedores 0, analisis 4, unineg 0 and
            // tipo 1. The text then reads execute sp_cotDespachosPendientesUniNegAnalisis
            // 1,500,0,2,@fecini,@fecfin, followed by a line break and
            // 0,4,0,1,@codfam,@codsub,@codbusini,@codbusfin. The embedded \r\n only splits the
            // statement across two lines.
            this.sp_cotDespachosPendientes.SqlCommand = @"execute sp_cotDespachosPendientesUniNegAnalisis " +
            base.ToString(this.Npini) + "," + 
            base.ToString(this.Npfin) + "," + 
            base.ToString(this.Cliente) + "," + 
            base.ToString(this.codsuc) + ",@fecini,@fecfin, \r\n" + 
            base.ToString(this.Vendedores) + "," + 
            base.ToString(this.analisis) + "," + 
            base.ToString(this.unineg)+ "," + 
            base.ToString(this.tipo)+ ",@codfam,@codsub,@codbusini,@codbusfin";
            // The dates travel as parameter values rather than text, so the command needs no date
            // formatting. These names must match the @ placeholders written into the command
            // above, and they are set after the text on every call.
            this.sp_cotDespachosPendientes.Parameters["@fecini"].ParameterValue = this.FecIni;
            this.sp_cotDespachosPendientes.Parameters["@fecfin"].ParameterValue = this.FecFin;
            // The last four arguments are constants rather than report variables: empty strings
            // for @codfam and @codsub, 0 for @codbusini and the char 'Z' for @codbusfin. Every run
            // therefore sends the same values for them.
            this.sp_cotDespachosPendientes.Parameters["@codfam"].ParameterValue = "";
            this.sp_cotDespachosPendientes.Parameters["@codsub"].ParameterValue = "";
            this.sp_cotDespachosPendientes.Parameters["@codbusini"].ParameterValue = 0;
            this.sp_cotDespachosPendientes.Parameters["@codbusfin"].ParameterValue = 'Z';
        }

        public void GetvenVendedores_SqlCommand(object sender, EventArgs e)
        {
            this.venVendedores.SqlCommand = @"SELECT 0 as codven, '(TODOS)' as nomven
UNION
select codven,nomven from venVendedores";
        }

        /// <summary>
        /// The first SELECT reads FROM conAnalisis, so it yields one 'TODAS' row for each row in
        /// that table, whatever its tipoanalisis. UNION then collapses them to a single row. If
        /// conAnalisis is empty, no 'TODAS' row appears. The second SELECT keeps only
        /// tipoanalisis=1, the same filter datosfiltro uses when it names the chosen analysis.
        /// </summary>
        public void GetConAnalisis_SqlCommand(object sender, EventArgs e)
        {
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

        public void Getdatosfiltro_SqlCommand(object sender, EventArgs e)
        {
            this.datosfiltro.SqlCommand = @"SELECT COALESCE((SELECT descripcion 
FROM conAnalisis
where codigoAnalisis=" + 
base.ToString(this.analisis) + @" AND tipoanalisis=1),'TODOS') as nomanalisis
,COALESCE((SELECT [descripcion]    
FROM [conUnidadNegocio]
where idUniNeg=" + 
base.ToString(this.unineg) + @"),'TODOS') as nomunineg
";
        }
        #endregion



        /// <summary>
        /// Binds the sp_Registro_Sel source to the CONECCIONAPRIXUS connection with an empty
        /// command, which Getsp_Registro_Sel_SqlCommand fills in. The properties expose the
        /// procedure's result columns.
        /// </summary>
        public class sp_Registro_SelDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public sp_Registro_SelDataSource() : 
                    base("CONECCIONAPRIXUS", "sp_Registro_Sel", "sp_Registro_Sel", "", true, false, 30)
            {
            }
            /// <summary>
            /// Each property reads the named column of the current row through the StiDataSource
            /// indexer, converts it with StiReport.ChangeType to the declared type and casts the
            /// result. The string key must match, letter for letter, the column name the procedure
            /// returns.
            /// </summary>
            public virtual int idcomuna
            {
                get
                {
                    return ((int)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["idcomuna"], typeof(int), true)));
                }
            }

            public virtual string empresa
            {
                get
                {
                    return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["empresa"], typeof(string), true)));
                }
            }

            /// <summary>
            /// The company number is read as int here, while conCtacteDataSource reads rutcte as
            /// string; each property fixes its own target type independently.
            /// </summary>
            public virtual int rutemp
            {
                get
                {
                    return ((int)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["rutemp"], typeof(int), true)));
                }
            }

            public virtual string digemp
            {
                get
                {
                    return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["digemp"], typeof(string), true)));
                }
            }

            public virtual string diremp
            {
                get
                {
                    return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["diremp"], typeof(string), true)));
                }
            }

            public virtual int regemp
            {
                get
                {
                    return ((int)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["regemp"], typeof(int), true)));
                }
            }

            public virtual string ciudad
            {
                get
                {
                    return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["ciudad"], typeof(string), true)));
                }
            }

            public virtual string fonemp1
            {
                get
                {
                    return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["fonemp1"], typeof(string), true)));
                }
            }

            public virtual string faxemp1
            {
                get
                {
                    return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["faxemp1"], typeof(string), true)));
                }
            }

            public virtual string emaemp
            {
                get
                {
                    return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["emaemp"], typeof(string), true)));
                }
            }
            public virtual string giremp
            {
                get
                {
                    return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["giremp"], typeof(string), true)));
                }
            }
            /// <summary>
            /// The key keeps its capital C because it must match the returned column name exactly,
            /// unlike the lower-case keys around it.
            /// </summary>
            public virtual string Comuna
            {
                get
                {
                    return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["Comuna"], typeof(string), true)));
                }
            }

            /// <summary>
            /// The column is returned as a byte array and is not decoded here.
            /// </summary>
            public virtual byte[] imagen1
            {
                get
                {
                    return ((byte[])(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["imagen1"], typeof(byte[]), true)));
                }
            }

            public virtual string codigo_postal
            {
                get
                {
                    return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["codigo_postal"], typeof(string), true)));
                }
            }

            public virtual int codigo_actividad
            {
                get
                {
                    return ((int)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["codigo_actividad"], typeof(int), true)));
                }
            }

            public virtual string nombre_rep
            {
                get
                {
                    return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["nombre_rep"], typeof(string), true)));
                }
            }

            public virtual int rut_rep
            {
                get
                {
                    return ((int)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["rut_rep"], typeof(int), true)));
                }
            }

            public virtual string dv_rep
            {
                get
                {
                    return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["dv_rep"], typeof(string), true)));
                }
            }

            public virtual string giro
            {
                get
                {
                    return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["giro"], typeof(string), true)));
                }
            }

            public virtual string oficina_sii
            {
                get
                {
                    return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["oficina_sii"], typeof(string), true)));
                }
            }

            /// <summary>
            /// fecha_resol and fecha_resol_bol are the only DateTime columns of this source; the
            /// rest are int, string or byte[].
            /// </summary>
            public virtual DateTime fecha_resol
            {
                get
                {
                    return ((DateTime)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["fecha_resol"], typeof(DateTime), true)));
                }
            }

            public virtual int numero_resol
            {
                get
                {
                    return ((int)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["numero_resol"], typeof(int), true)));
                }
            }

            public virtual string observaciones
            {
                get
                {
                    return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["observaciones"], typeof(string), true)));
                }
            }

            public virtual string nombre_fantasia
            {
                get
                {
                    return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["nombre_fantasia"], typeof(string), true)));
                }
            }

            public virtual string rut_firmante
            {
                get
                {
                    return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["rut_firmante"], typeof(string), true)));
                }
            }

            public virtual DateTime fecha_resol_bol
            {
                get
                {
                    return ((DateTime)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["fecha_resol_bol"], typeof(DateTime), true)));
                }
            }

            public virtual int numero_resol_bol
            {
                get
                {
                    return ((int)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["numero_resol_bol"], typeof(int), true)));
                }
            }

            public virtual string nombre_Acepta
            {
                get
                {
                    return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["nombre_Acepta"], typeof(string), true)));
                }
            }

            public virtual string pais
            {
                get
                {
                    return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["pais"], typeof(string), true)));
                }
            }

            public virtual string num_legal
            {
                get
                {
                    return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["num_legal"], typeof(string), true)));
                }
            }
        }
		
        /// <summary>
        /// Holds the branch rows chosen by GetDatosSucursal_SqlCommand. codsuc is read as long
        /// here, as it is in priSucursalesDataSource.
        /// </summary>
        public class DatosSucursalDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public DatosSucursalDataSource() : 
                    base("CONECCIONAPRIXUS", "DatosSucursal", "DatosSucursal", "", true, false, 30)
            {
            }

            public virtual string nomsuc
            {
                get
                {
                    return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["nomsuc"], typeof(string), true)));
                }
            }

            public virtual long codsuc
            {
                get
                {
                    return ((long)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["codsuc"], typeof(long), true)));
                }
            }
        }
		
        /// <summary>
        /// Columns of the customer list built by GetconCtacte_SqlCommand. rutcte is read as a
        /// string even though the query's first row supplies the number 0, so ChangeType converts
        /// every value to text.
        /// </summary>
        public class conCtacteDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public conCtacteDataSource() : 
                    base("CONECCIONAPRIXUS", "conCtacte", "conCtacte", "", true, false, 30)
            {
            }

            public virtual string rutcte
            {
                get
                {
                    return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["rutcte"], typeof(string), true)));
                }
            }

            public virtual string digcte
            {
                get
                {
                    return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["digcte"], typeof(string), true)));
                }
            }

            public virtual string nomcte
            {
                get
                {
                    return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["nomcte"], typeof(string), true)));
                }
            }
        }
		
        /// <summary>
        /// Backs the branch list whose code 0 row reads '(TODAS)'. The codsuc chosen from this list
        /// feeds DatosSucursal and the dispatch procedure through the codsuc report variable.
        /// </summary>
        public class priSucursalesDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public priSucursalesDataSource() : 
                    base("CONECCIONAPRIXUS", "priSucursales", "priSucursales", "", true, false, 30)
            {
            }

            public virtual long codsuc
            {
                get
                {
                    return ((long)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["codsuc"], typeof(long), true)));
                }
            }

            public virtual string nomsuc
            {
                get
                {
                    return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["nomsuc"], typeof(string), true)));
                }
            }
        }
		
        /// <summary>
        /// Columns of the dispatch procedure's result. The source is named
        /// sp_cotDespachosPendientes, but its handler runs sp_cotDespachosPendientesUniNegAnalisis,
        /// so the procedure name lives only in the handler's text and not in this constructor.
        /// </summary>
        public class sp_cotDespachosPendientesDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public sp_cotDespachosPendientesDataSource() : 
                    base("CONECCIONAPRIXUS", "sp_cotDespachosPendientes", "sp_cotDespachosPendientes", "", true, false, 30)
            {
            }

            /// <summary>
            /// NP is read as int; all quantity and money columns further down are decimal.
            /// </summary>
            public virtual int NP
            {
                get
                {
                    return ((int)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["NP"], typeof(int), true)));
                }
            }

            public virtual string Orden_de_Compra
            {
                get
                {
                    return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["Orden_de_Compra"], typeof(string), true)));
                }
            }

            public virtual string Vendedor
            {
                get
                {
                    return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["Vendedor"], typeof(string), true)));
                }
            }

            public virtual string RutCliente
            {
                get
                {
                    return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["RutCliente"], typeof(string), true)));
                }
            }

            public virtual string Cliente
            {
                get
                {
                    return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["Cliente"], typeof(string), true)));
                }
            }

            public virtual string Articulo
            {
                get
                {
                    return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["Articulo"], typeof(string), true)));
                }
            }

            public virtual string Analisis
            {
                get
                {
                    return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["Analisis"], typeof(string), true)));
                }
            }

            /// <summary>
            /// Two dates per row: Fecha_Entrega and fecha_ingreso, each converted to DateTime on
            /// its own.
            /// </summary>
            public virtual DateTime Fecha_Entrega
            {
                get
                {
                    return ((DateTime)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["Fecha_Entrega"], typeof(DateTime), true)));
                }
            }

            public virtual DateTime fecha_ingreso
            {
                get
                {
                    return ((DateTime)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["fecha_ingreso"], typeof(DateTime), true)));
                }
            }

            public virtual decimal Cantidad_Solicitada
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["Cantidad_Solicitada"], typeof(decimal), true)));
                }
            }

            public virtual decimal Cantidad_Despachada
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["Cantidad_Despachada"], typeof(decimal), true)));
                }
            }

            /// <summary>
            /// Saldo is taken as the procedure returns it; nothing here derives it from
            /// Cantidad_Solicitada and Cantidad_Despachada.
            /// </summary>
            public virtual decimal Saldo
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["Saldo"], typeof(decimal), true)));
                }
            }

            public virtual decimal Precio
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["Precio"], typeof(decimal), true)));
                }
            }

            /// <summary>
            /// Total is likewise read as returned and is not computed here from Precio or the
            /// quantities.
            /// </summary>
            public virtual decimal Total
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["Total"], typeof(decimal), true)));
                }
            }

            public virtual string nomart
            {
                get
                {
                    return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["nomart"], typeof(string), true)));
                }
            }

            /// <summary>
            /// The per-row analysis code is int, the same type as codigoAnalisis in
            /// ConAnalisisDataSource.
            /// </summary>
            public virtual int codanadetalle
            {
                get
                {
                    return ((int)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["codanadetalle"], typeof(int), true)));
                }
            }

            public virtual string analisisdetalle
            {
                get
                {
                    return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["analisisdetalle"], typeof(string), true)));
                }
            }

            /// <summary>
            /// The per-row business-unit code is int, the same type as idUniNeg in
            /// ConUnidadNegocioDataSource.
            /// </summary>
            public virtual int coduninegdetalle
            {
                get
                {
                    return ((int)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["coduninegdetalle"], typeof(int), true)));
                }
            }

            public virtual string uninegdetalle
            {
                get
                {
                    return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["uninegdetalle"], typeof(string), true)));
                }
            }

            public virtual string codfam
            {
                get
                {
                    return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["codfam"], typeof(string), true)));
                }
            }

            public virtual string codsub
            {
                get
                {
                    return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["codsub"], typeof(string), true)));
                }
            }

            public virtual string nomfam
            {
                get
                {
                    return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["nomfam"], typeof(string), true)));
                }
            }

            public virtual string nomsub
            {
                get
                {
                    return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["nomsub"], typeof(string), true)));
                }
            }

            /// <summary>
            /// codven is read as int here but as long in venVendedoresDataSource.
            /// </summary>
            public virtual int codven
            {
                get
                {
                    return ((int)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["codven"], typeof(int), true)));
                }
            }

            public virtual decimal descuento
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["descuento"], typeof(decimal), true)));
                }
            }

            /// <summary>
            /// descuento and porcdescuento are separate columns, each read as decimal; neither is
            /// derived from the other here.
            /// </summary>
            public virtual decimal porcdescuento
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["porcdescuento"], typeof(decimal), true)));
                }
            }

            public virtual string codalt
            {
                get
                {
                    return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["codalt"], typeof(string), true)));
                }
            }
        }
		
        public class venVendedoresDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public venVendedoresDataSource() : 
                    base("CONECCIONAPRIXUS", "venVendedores", "venVendedores", "", true, false, 30)
            {
            }

            public virtual long codven
            {
                get
                {
                    return ((long)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["codven"], typeof(long), true)));
                }
            }

            public virtual string nomven
            {
                get
                {
                    return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["nomven"], typeof(string), true)));
                }
            }
        }
        /// <summary>
        /// For the code 0 row, descripcion carries 'TODAS'; for every other row it carries the
        /// conAnalisis descripcion of a tipoanalisis 1 entry.
        /// </summary>
        public class ConAnalisisDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public ConAnalisisDataSource() : 
                    base("CONECCIONAPRIXUS", "ConAnalisis", "ConAnalisis", "", true, false, 30)
            {
            }

            public virtual int codigoAnalisis
            {
                get
                {
                    return ((int)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["codigoAnalisis"], typeof(int), true)));
                }
            }

            public virtual string descripcion
            {
                get
                {
                    return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["descripcion"], typeof(string), true)));
                }
            }
        }

        public class ConUnidadNegocioDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public ConUnidadNegocioDataSource() : 
                    base("CONECCIONAPRIXUS", "ConUnidadNegocio", "ConUnidadNegocio", "", true, false, 30)
            {
            }

            public virtual int idUniNeg
            {
                get
                {
                    return ((int)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["idUniNeg"], typeof(int), true)));
                }
            }

            public virtual string descripcion
            {
                get
                {
                    return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["descripcion"], typeof(string), true)));
                }
            }
        }

        /// <summary>
        /// Always holds exactly one row, because the outer SELECT in Getdatosfiltro_SqlCommand has
        /// no FROM.
        /// </summary>
        public class datosfiltroDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public datosfiltroDataSource() : 
                    base("CONECCIONAPRIXUS", "datosfiltro", "datosfiltro", "", true, false, 30)
            {
            }

            public virtual string nomanalisis
            {
                get
                {
                    return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["nomanalisis"], typeof(string), true)));
                }
            }

            public virtual string nomunineg
            {
                get
                {
                    return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["nomunineg"], typeof(string), true)));
                }
            }
        }
	}
}
