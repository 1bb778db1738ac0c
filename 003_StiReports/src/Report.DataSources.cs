/*
 * Defines the report's SQL-backed datasets as nested StiSqlSource subclasses, along with the
 * handlers that fill their query parameters. Each constructor fixes the connection name, the query
 * text and typed parameter slots that start with no value. The Get..._SqlCommand methods later
 * copy report values into those slots by parameter name. The typed properties read a column of the
 * current row by name and convert it to a CLR type. The same codsuc value feeds both the detail
 * procedure and DatosSucursal.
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
            /// <summary>
            /// All five sources pass the same connection name and the same trailing arguments to
            /// the base constructor; only the names and the query text differ.
            /// </summary>
            public sp_Registro_SelDataSource() : 
                    base("CONECCIONAPRIXUS", "sp_Registro_Sel", "sp_Registro_Sel", "execute sp_Registro_Sel @RutEmpresa", true, false, 30)
            {
                // The size is 0 and the value is set later by Getsp_Registro_Sel_SqlCommand, whose
                // key must match this name. SqlDbType is cast to int because StiDataParameter
                // takes the type as an integer.
                this.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@RutEmpresa", ((int)(System.Data.SqlDbType.VarChar)), 0));
            }

            public virtual string empresa
            {
                get
                {
                    // Looks up the empresa column of the current row through the source's indexer,
                    // converts it with ChangeType and then casts it; renaming that column in the
                    // query result would break the lookup.
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["empresa"], typeof(string), true)));
                }
            }
        }

        /// <summary>
        /// Creates dataset sp_venTrazaNP_Des_Detalle.
        /// </summary>
        public class sp_venTrazaNP_Des_DetalleDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public sp_venTrazaNP_Des_DetalleDataSource() : 
                    base("CONECCIONAPRIXUS", "sp_venTrazaNP_Des_Detalle", "sp_venTrazaNP_Des_Detalle", "execute sp_venTrazaNP_Des_Detalle @fecini,@fecfin,@fecinides,@fecfindes,@cliente,@codsuc", true, false, 30)
            {
                this.Type = Stimulsoft.Report.Dictionary.StiSqlSourceType.StoredProcedure;
                // The six parameters mirror the six placeholders in the execute text in the same
                // order; Getsp_venTrazaNP_Des_Detalle_SqlCommand fills them by name.
                this.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@fecini", ((int)(System.Data.SqlDbType.Date)), 0));
                this.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@fecfin", ((int)(System.Data.SqlDbType.Date)), 0));
                this.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@fecinides", ((int)(System.Data.SqlDbType.Date)), 0));
                this.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@fecfindes", ((int)(System.Data.SqlDbType.Date)), 0));
                this.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@cliente", ((int)(System.Data.SqlDbType.VarChar)), 0));
                this.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@codsuc", ((int)(System.Data.SqlDbType.Int)), 0));
            }

            /// <summary>
            /// Every property below follows the same pattern: the column is found by its exact name
            /// in the current row, converted by ChangeType to the declared type, then cast.
            /// </summary>
            public virtual string alias_doc
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["alias_doc"], typeof(string), true)));
                }
            }

            public virtual decimal cantidad
            {
                get
                {
                    return ((decimal)(Stimulsoft.Report.StiReport.ChangeType(this["cantidad"], typeof(decimal), true)));
                }
            }

            /// <summary>
            /// cantidadref is read as a string while cantidad is decimal, so the two can't be
            /// compared or summed without a further conversion.
            /// </summary>
            public virtual string cantidadref
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["cantidadref"], typeof(string), true)));
                }
            }

            public virtual string codbus
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["codbus"], typeof(string), true)));
                }
            }

            public virtual string digcte
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["digcte"], typeof(string), true)));
                }
            }

            public virtual string fecdocref
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["fecdocref"], typeof(string), true)));
                }
            }

            public virtual System.DateTime fecha_entrega
            {
                get
                {
                    return ((System.DateTime)(Stimulsoft.Report.StiReport.ChangeType(this["fecha_entrega"], typeof(System.DateTime), true)));
                }
            }

            public virtual System.DateTime fecha_ingreso
            {
                get
                {
                    return ((System.DateTime)(Stimulsoft.Report.StiReport.ChangeType(this["fecha_ingreso"], typeof(System.DateTime), true)));
                }
            }

            public virtual string motivodesc
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["motivodesc"], typeof(string), true)));
                }
            }

            public virtual string nomart
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["nomart"], typeof(string), true)));
                }
            }

            public virtual string nomcte
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["nomcte"], typeof(string), true)));
                }
            }

            public virtual string nomven
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["nomven"], typeof(string), true)));
                }
            }

            public virtual int numdoc
            {
                get
                {
                    return ((int)(Stimulsoft.Report.StiReport.ChangeType(this["numdoc"], typeof(int), true)));
                }
            }

            public virtual string numdocref
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["numdocref"], typeof(string), true)));
                }
            }

            public virtual decimal pretot
            {
                get
                {
                    return ((decimal)(Stimulsoft.Report.StiReport.ChangeType(this["pretot"], typeof(decimal), true)));
                }
            }

            public virtual string rutcte
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["rutcte"], typeof(string), true)));
                }
            }
        }

        /// <summary>
        /// Creates dataset DatosSucursal.
        /// </summary>
        public class DatosSucursalDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public DatosSucursalDataSource() : 
                    base("CONECCIONAPRIXUS", "DatosSucursal", "DatosSucursal", "select * from priSucursales where codsuc = @codsuc", true, false, 30)
            {
                this.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@codsuc", ((int)(System.Data.SqlDbType.Int)), 0));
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
            /// Same shape as conCtacte: a fixed row with codsuc 0 and '(TODAS)' joined to the real
            /// branches. No typed properties are declared, so columns are reached only through the
            /// indexer.
            /// </summary>
            public priSucursalesDataSource() : 
                    base("CONECCIONAPRIXUS", "priSucursales", "priSucursales", "SELECT 0 AS codsuc, '(TODAS)' AS nomsuc\r\nUNION\r\nSELECT codsuc, nomsuc FROM priSucursales", true, false, 30)
            {
            }
        }

        /// <summary>Gives the parameters of sp_Registro_Sel the report's values.</summary>
        public void Getsp_Registro_Sel_SqlCommand(object sender, System.EventArgs e)
        {
            // Runs as an event handler and ignores sender and e; the key must match, including the
            // @, the name added in the sp_Registro_SelDataSource constructor.
            this.sp_Registro_Sel.Parameters["@RutEmpresa"].ParameterValue = this.RutEmpresa;
        }

        /// <summary>Gives the parameters of sp_venTrazaNP_Des_Detalle the report's values.</summary>
        public void Getsp_venTrazaNP_Des_Detalle_SqlCommand(object sender, System.EventArgs e)
        {
            // Values are assigned as they stand with no checks, so a range where FecIni is later
            // than FecFin goes to the procedure unchanged.
            this.sp_venTrazaNP_Des_Detalle.Parameters["@fecini"].ParameterValue = this.FecIni;
            this.sp_venTrazaNP_Des_Detalle.Parameters["@fecfin"].ParameterValue = this.FecFin;
            this.sp_venTrazaNP_Des_Detalle.Parameters["@fecinides"].ParameterValue = this.FecIniDespacho;
            this.sp_venTrazaNP_Des_Detalle.Parameters["@fecfindes"].ParameterValue = this.FecFinDespacho;
            this.sp_venTrazaNP_Des_Detalle.Parameters["@cliente"].ParameterValue = this.Cliente;
            // GetDatosSucursal_SqlCommand writes the same codsuc, so the branch header and the
            // detail rows are filtered by one branch code.
            this.sp_venTrazaNP_Des_Detalle.Parameters["@codsuc"].ParameterValue = this.codsuc;
        }

        /// <summary>Gives the parameters of DatosSucursal the report's values.</summary>
        public void GetDatosSucursal_SqlCommand(object sender, System.EventArgs e)
        {
            // This handler must run before DatosSucursal executes; otherwise its query runs
            // without the report's branch code.
            this.DatosSucursal.Parameters["@codsuc"].ParameterValue = this.codsuc;
        }
    }
}
