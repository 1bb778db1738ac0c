/*
 * Defines the SQL-backed data sources of the report. Each nested class fixes one query or
 * stored-procedure call against a single named connection, declares its parameters, and exposes
 * typed getters for its result columns. The handler methods at the end copy report variables into
 * those parameters. InitializeComponent subscribes them to each source's Connecting event, so the
 * values are read when data is fetched, not when the source is constructed. Four lookup sources
 * add a code-0 "all" row, matching the 0 default of the numeric variables, and codsuc and analisis
 * feed both datosfiltro and sp_cotDespachosPendientes.
 */
namespace StiReports
{
    public partial class Report : Stimulsoft.Report.StiReport
    {
        /// <summary>
        /// Creates dataset sp_Registro_Sel.
        /// </summary>
        public class sp_Registro_SelDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public sp_Registro_SelDataSource() : 
                    base("CONECCIONAPRIXUS", "sp_Registro_Sel", "sp_Registro_Sel", "execute sp_Registro_Sel @RutEmpresa", true, false, 30)
            {
                // Only the name, the SqlDbType (cast to int) and a size of 0 are set here;
                // Getsp_Registro_Sel_SqlCommand supplies the value from RutEmpresa when the source
                // connects.
                this.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@RutEmpresa", ((int)(System.Data.SqlDbType.VarChar)), 0));
            }

            public virtual string nombre_fantasia
            {
                get
                {
                    // Each getter reads the current row's column by name through the source
                    // indexer and converts it with ChangeType, so the string must match the
                    // query's output column name exactly.
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["nombre_fantasia"], typeof(string), true)));
                }
            }
        }

        /// <summary>
        /// Creates dataset datosfiltro.
        /// </summary>
        public class datosfiltroDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public datosfiltroDataSource() : 
                    base("CONECCIONAPRIXUS", "datosfiltro", "datosfiltro", "SELECT COALESCE((SELECT descripcion FROM conAnalisis WHERE codigoAnalisis = @analisis AND tipoanalisis = 1), 'TODOS') AS nomanalisis,\r\n" +
                        "COALESCE((SELECT nomsuc FROM priSucursales WHERE codsuc = @codsuc), 'TODAS') AS nomsuc", true, false, 30)
            {
                // Both parameters are Int and are filled from the analisis and codsuc variables,
                // the same values passed to sp_cotDespachosPendientes, so this row names the
                // selection those rows were fetched with.
                this.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@analisis", ((int)(System.Data.SqlDbType.Int)), 0));
                this.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@codsuc", ((int)(System.Data.SqlDbType.Int)), 0));
            }

            public virtual string nomanalisis
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["nomanalisis"], typeof(string), true)));
                }
            }

            public virtual string nomsuc
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["nomsuc"], typeof(string), true)));
                }
            }
        }

        /// <summary>
        /// Creates dataset conCtacte.
        /// </summary>
        public class conCtacteDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public conCtacteDataSource() : 
                    base("CONECCIONAPRIXUS", "conCtacte", "conCtacte", "SELECT 0 AS rutcte,'(TODOS)' AS nomcte\r\nUNION\r\nSELECT DISTINCT rutcte, LTRIM(nomcte) AS nomcte FROM conCtacte", true, false, 30)
            {
            }
        }

        /// <summary>
        /// Creates dataset priSucursales.
        /// </summary>
        public class priSucursalesDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            /// <summary>
            /// Same pattern as the customer list: a code-0 '(TODAS)' row is added to the branches,
            /// matching codsuc's default of 0.
            /// </summary>
            public priSucursalesDataSource() : 
                    base("CONECCIONAPRIXUS", "priSucursales", "priSucursales", "SELECT 0 AS codsuc, '(TODAS)' AS nomsuc\r\nUNION\r\nSELECT codsuc, nomsuc FROM priSucursales", true, false, 30)
            {
            }
        }

        /// <summary>
        /// Creates dataset sp_cotDespachosPendientes.
        /// </summary>
        public class sp_cotDespachosPendientesDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            /// <summary>
            /// The eight parameters below are added in the same order as the placeholders in the
            /// command text, and the handler later finds each one by these exact names.
            /// </summary>
            public sp_cotDespachosPendientesDataSource() : 
                    base("CONECCIONAPRIXUS", "sp_cotDespachosPendientes", "sp_cotDespachosPendientes", "execute sp_cotDespachosPendientes @npini,@npfin,@cliente,@codsuc,@fecini,@fecfin,@vendedor,@analisis", true, false, 30)
            {
                this.Type = Stimulsoft.Report.Dictionary.StiSqlSourceType.StoredProcedure;
                // BigInt here pairs with the long variables Npini and Npfin, which start at 0L.
                this.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@npini", ((int)(System.Data.SqlDbType.BigInt)), 0));
                this.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@npfin", ((int)(System.Data.SqlDbType.BigInt)), 0));
                this.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@cliente", ((int)(System.Data.SqlDbType.Int)), 0));
                this.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@codsuc", ((int)(System.Data.SqlDbType.Int)), 0));
                // The two Date parameters receive FecIni and FecFin, whose initial value is the
                // expression Today.
                this.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@fecini", ((int)(System.Data.SqlDbType.Date)), 0));
                this.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@fecfin", ((int)(System.Data.SqlDbType.Date)), 0));
                this.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@vendedor", ((int)(System.Data.SqlDbType.Int)), 0));
                this.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@analisis", ((int)(System.Data.SqlDbType.Int)), 0));
            }

            public virtual string Articulo
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["Articulo"], typeof(string), true)));
                }
            }

            public virtual string Cliente
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["Cliente"], typeof(string), true)));
                }
            }

            public virtual System.DateTime Fecha_Entrega
            {
                get
                {
                    return ((System.DateTime)(Stimulsoft.Report.StiReport.ChangeType(this["Fecha_Entrega"], typeof(System.DateTime), true)));
                }
            }

            public virtual int NP
            {
                get
                {
                    return ((int)(Stimulsoft.Report.StiReport.ChangeType(this["NP"], typeof(int), true)));
                }
            }

            public virtual string Orden_de_Compra
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["Orden_de_Compra"], typeof(string), true)));
                }
            }

            public virtual decimal Precio
            {
                get
                {
                    return ((decimal)(Stimulsoft.Report.StiReport.ChangeType(this["Precio"], typeof(decimal), true)));
                }
            }

            public virtual string RutCliente
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["RutCliente"], typeof(string), true)));
                }
            }

            public virtual decimal Saldo
            {
                get
                {
                    return ((decimal)(Stimulsoft.Report.StiReport.ChangeType(this["Saldo"], typeof(decimal), true)));
                }
            }

            public virtual decimal Total
            {
                get
                {
                    return ((decimal)(Stimulsoft.Report.StiReport.ChangeType(this["Total"], typeof(decimal), true)));
                }
            }

            public virtual string Vendedor
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["Vendedor"], typeof(string), true)));
                }
            }

            public virtual System.DateTime fecha_ingreso
            {
                get
                {
                    return ((System.DateTime)(Stimulsoft.Report.StiReport.ChangeType(this["fecha_ingreso"], typeof(System.DateTime), true)));
                }
            }

            public virtual string nomart
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["nomart"], typeof(string), true)));
                }
            }
        }

        /// <summary>
        /// Creates dataset venVendedores.
        /// </summary>
        public class venVendedoresDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public venVendedoresDataSource() : 
                    base("CONECCIONAPRIXUS", "venVendedores", "venVendedores", "SELECT 0 as codven, '(TODOS)' as nomven\r\nUNION\r\nselect codven,nomven from venVendedores", true, false, 30)
            {
            }
        }

        /// <summary>
        /// Creates dataset conAnalisis.
        /// </summary>
        public class conAnalisisDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            /// <summary>
            /// The first SELECT emits the same constant once per conAnalisis row, so UNION
            /// collapses them into a single 0/'TODAS' row, and an empty table yields no such row;
            /// only analyses with tipoanalisis 1 are listed, the same filter datosfiltro uses to
            /// name the selected one.
            /// </summary>
            public conAnalisisDataSource() : 
                    base("CONECCIONAPRIXUS", "conAnalisis", "conAnalisis", "SELECT 0 as [codigoAnalisis], 'TODAS' AS [descripcion] FROM [conAnalisis]\r\nUNION\r\nSELECT [codigoAnalisis], [descripcion] FROM [conAnalisis] WHERE tipoanalisis=1", true, false, 30)
            {
            }
        }

        /// <summary>Gives the parameters of sp_Registro_Sel the report's values.</summary>
        public void Getsp_Registro_Sel_SqlCommand(object sender, System.EventArgs e)
        {
            // Because this runs on the Connecting event, the value sent is whatever RutEmpresa
            // holds when data is fetched.
            this.sp_Registro_Sel.Parameters["@RutEmpresa"].ParameterValue = this.RutEmpresa;
        }

        /// <summary>Gives the parameters of datosfiltro the report's values.</summary>
        public void Getdatosfiltro_SqlCommand(object sender, System.EventArgs e)
        {
            // The lookups go by parameter name, so these strings must match the names declared in
            // datosfiltroDataSource.
            this.datosfiltro.Parameters["@analisis"].ParameterValue = this.analisis;
            this.datosfiltro.Parameters["@codsuc"].ParameterValue = this.codsuc;
        }

        /// <summary>Gives the parameters of sp_cotDespachosPendientes the report's values.</summary>
        public void Getsp_cotDespachosPendientes_SqlCommand(object sender, System.EventArgs e)
        {
            // Variables map to parameters mostly by name, but Vendedores feeds @vendedor, and
            // Cliente here is the report's variable, not the Cliente column property of the data
            // source class.
            this.sp_cotDespachosPendientes.Parameters["@npini"].ParameterValue = this.Npini;
            this.sp_cotDespachosPendientes.Parameters["@npfin"].ParameterValue = this.Npfin;
            this.sp_cotDespachosPendientes.Parameters["@cliente"].ParameterValue = this.Cliente;
            this.sp_cotDespachosPendientes.Parameters["@codsuc"].ParameterValue = this.codsuc;
            this.sp_cotDespachosPendientes.Parameters["@fecini"].ParameterValue = this.FecIni;
            this.sp_cotDespachosPendientes.Parameters["@fecfin"].ParameterValue = this.FecFin;
            this.sp_cotDespachosPendientes.Parameters["@vendedor"].ParameterValue = this.Vendedores;
            this.sp_cotDespachosPendientes.Parameters["@analisis"].ParameterValue = this.analisis;
        }
    }
}
