/*
 * Defines the report's data sources as SQL queries on the CONECCIONAPRIXUS connection, and the
 * handlers that fill their parameters from report values before a query runs. Each nested class
 * sets its query text and parameter list in its constructor. Its typed properties read columns of
 * the current row. The branch selection held in Sucursales feeds both the branch-details query and
 * the per-branch query, so one choice drives both.
 */
namespace Reports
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
                // The SqlDbType is stored as its int value, because StiDataParameter takes the
                // type as an int; the trailing 0 is the size argument.
                this.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@RutEmpresa", ((int)(System.Data.SqlDbType.VarChar)), 0));
            }

            public virtual string empresa
            {
                get
                {
                    // Reads the "empresa" column of the current row and converts it to string
                    // through ChangeType; renaming the column in the procedure's result breaks
                    // this lookup.
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["empresa"], typeof(string), true)));
                }
            }
        }

        /// <summary>
        /// Creates dataset DatosSucursal.
        /// </summary>
        public class DatosSucursalDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            /// <summary>
            /// The query returns every column of priSucursales for one branch code, but only nomsuc
            /// is exposed as a typed property.
            /// </summary>
            public DatosSucursalDataSource() : 
                    base("CONECCIONAPRIXUS", "DatosSucursal", "DatosSucursal", "select * from priSucursales where codsuc = @codsuc", true, false, 30)
            {
                // The value comes from Sucursales in GetDatosSucursal_SqlCommand, so the same
                // branch code filters this query and the per-branch query.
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
        /// Creates dataset venSucursales.
        /// </summary>
        public class venSucursalesDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public venSucursalesDataSource() : 
                    base("CONECCIONAPRIXUS", "venSucursales", "venSucursales", "SELECT 0 as codsuc, 'TODAS' as nomsuc\r\nUNION\r\nselect codsuc,nomsuc from Prisucursales", true, false, 30)
            {
            }
        }

        /// <summary>
        /// Creates dataset sp_cotInformeporSucursal.
        /// </summary>
        public class sp_cotInformeporSucursalDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            /// <summary>
            /// The four parameter names in the command text must match the names added below and
            /// set in Getsp_cotInformeporSucursal_SqlCommand, because values are looked up by name.
            /// </summary>
            public sp_cotInformeporSucursalDataSource() : 
                    base("CONECCIONAPRIXUS", "sp_cotInformeporSucursal", "sp_cotInformeporSucursal", "execute sp_cotInformeporSucursal @fecini,@fecfin,@codigo,@tipo", true, false, 30)
            {
                this.Type = Stimulsoft.Report.Dictionary.StiSqlSourceType.StoredProcedure;
                // @fecini and @fecfin are typed as Date, so they take the report's FECINI and
                // FECFIN values.
                this.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@fecini", ((int)(System.Data.SqlDbType.Date)), 0));
                this.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@fecfin", ((int)(System.Data.SqlDbType.Date)), 0));
                this.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@codigo", ((int)(System.Data.SqlDbType.Int)), 0));
                this.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@tipo", ((int)(System.Data.SqlDbType.Int)), 0));
            }

            /// <summary>
            /// Every getter in this class converts one named column of the current row to the
            /// declared CLR type. If the procedure's column types change, these declarations must
            /// change with them.
            /// </summary>
            public virtual int codsuc
            {
                get
                {
                    return ((int)(Stimulsoft.Report.StiReport.ChangeType(this["codsuc"], typeof(int), true)));
                }
            }

            /// <summary>
            /// descuento, exento, numdoc and subtotal are read as int, while precio, mon_exento,
            /// mon_iva and totimpadi are read as decimal.
            /// </summary>
            public virtual int descuento
            {
                get
                {
                    return ((int)(Stimulsoft.Report.StiReport.ChangeType(this["descuento"], typeof(int), true)));
                }
            }

            public virtual int exento
            {
                get
                {
                    return ((int)(Stimulsoft.Report.StiReport.ChangeType(this["exento"], typeof(int), true)));
                }
            }

            /// <summary>
            /// fecha_ingreso is converted to DateTime, unlike the Date-typed input parameters.
            /// </summary>
            public virtual System.DateTime fecha_ingreso
            {
                get
                {
                    return ((System.DateTime)(Stimulsoft.Report.StiReport.ChangeType(this["fecha_ingreso"], typeof(System.DateTime), true)));
                }
            }

            public virtual decimal mon_exento
            {
                get
                {
                    return ((decimal)(Stimulsoft.Report.StiReport.ChangeType(this["mon_exento"], typeof(decimal), true)));
                }
            }

            public virtual decimal mon_iva
            {
                get
                {
                    return ((decimal)(Stimulsoft.Report.StiReport.ChangeType(this["mon_iva"], typeof(decimal), true)));
                }
            }

            public virtual string nomsuc
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["nomsuc"], typeof(string), true)));
                }
            }

            public virtual int numdoc
            {
                get
                {
                    return ((int)(Stimulsoft.Report.StiReport.ChangeType(this["numdoc"], typeof(int), true)));
                }
            }

            public virtual decimal precio
            {
                get
                {
                    return ((decimal)(Stimulsoft.Report.StiReport.ChangeType(this["precio"], typeof(decimal), true)));
                }
            }

            public virtual int subtotal
            {
                get
                {
                    return ((int)(Stimulsoft.Report.StiReport.ChangeType(this["subtotal"], typeof(int), true)));
                }
            }

            public virtual decimal totimpadi
            {
                get
                {
                    return ((decimal)(Stimulsoft.Report.StiReport.ChangeType(this["totimpadi"], typeof(decimal), true)));
                }
            }
        }

        /// <summary>Gives the parameters of sp_Registro_Sel the report's values.</summary>
        public void Getsp_Registro_Sel_SqlCommand(object sender, System.EventArgs e)
        {
            // Copies the report's RutEmpresa value into the procedure parameter just before the
            // command is built.
            this.sp_Registro_Sel.Parameters["@RutEmpresa"].ParameterValue = this.RutEmpresa;
        }

        /// <summary>Gives the parameters of DatosSucursal the report's values.</summary>
        public void GetDatosSucursal_SqlCommand(object sender, System.EventArgs e)
        {
            // Sucursales is the branch code selected for the report; for example, a selection of 3
            // runs the query with codsuc = 3.
            this.DatosSucursal.Parameters["@codsuc"].ParameterValue = this.Sucursales;
        }

        /// <summary>Gives the parameters of sp_cotInformeporSucursal the report's values.</summary>
        public void Getsp_cotInformeporSucursal_SqlCommand(object sender, System.EventArgs e)
        {
            // The date range is copied as-is, with no check that FECINI comes before FECFIN.
            this.sp_cotInformeporSucursal.Parameters["@fecini"].ParameterValue = this.FECINI;
            this.sp_cotInformeporSucursal.Parameters["@fecfin"].ParameterValue = this.FECFIN;
            this.sp_cotInformeporSucursal.Parameters["@codigo"].ParameterValue = this.Sucursales;
            // @tipo is fixed at 1 on every run, whatever values the report holds.
            this.sp_cotInformeporSucursal.Parameters["@tipo"].ParameterValue = 1;
        }
    }
}
