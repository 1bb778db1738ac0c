// The data sources that this report declares and reads and whose classes the folder lacks,
// written in the conventions of the sibling reports that show the same pending-orders data (040,
// 036): each reads one SQL result through typed properties (only the columns this report reads),
// and the sources the report reads build their command when they connect, as there. The dialog
// lists (customers, branches, sellers, analyses, business units) are declared but read by no
// component, so they carry no command.
using System;
using Stimulsoft.Report;

namespace StiReports
{
    public partial class Report : StiReport
    {
        /// <summary>
        /// Runs as the Connecting handler of sp_Registro_Sel, subscribed in InitializeComponent, so
        /// the command must be complete when this returns.
        /// </summary>
        public void Getsp_Registro_Sel_SqlCommand(object sender, EventArgs e)
        {
            // If ToString returns null, an empty string takes its place, so Replace below never
            // runs on null and the procedure receives ''.
            string rutEmpresa = ToString(this.RutEmpresa) ?? "";
            // Each single quote is doubled so the value stays inside one quoted literal: a value
            // a'b gives execute sp_Registro_Sel 'a''b'.
            this.sp_Registro_Sel.SqlCommand = "execute sp_Registro_Sel '" + rutEmpresa.Replace("'", "''") + "'";
        }

        /// <summary>
        /// Reads codsuc as it stands when the source connects, not when the report is built.
        /// </summary>
        public void GetDatosSucursal_SqlCommand(object sender, EventArgs e)
        {
            // codsuc goes in as bare unquoted text, so the filter reads as a numeric comparison:
            // codsuc 3 gives select codsuc,nomsuc from priSucursales where codsuc = 3.
            this.DatosSucursal.SqlCommand = "select codsuc,nomsuc from priSucursales where codsuc = " + ToString(this.codsuc);
        }

        /// <summary>
        /// The command is rebuilt on every connect from the report's current variable values, so a
        /// second render with changed filters runs a new query.
        /// </summary>
        public void Getsp_cotDespachosPendientes_SqlCommand(object sender, EventArgs e)
        {
            // The arguments are positional, so their order must match the procedure's: Npini,
            // Npfin, Cliente, codsuc, the two date parameters, Vendedores, analisis, unineg, tipo.
            // With Npini 1 and Npfin 500 the text starts execute
            // sp_cotDespachosPendientesUniNegAnalisis 1,500,
            this.sp_cotDespachosPendientes.SqlCommand = "execute sp_cotDespachosPendientesUniNegAnalisis " +
                ToString(this.Npini) + "," + ToString(this.Npfin) + "," + ToString(this.Cliente) + "," + ToString(this.codsuc) + ",@fecini,@fecfin, " +
                ToString(this.Vendedores) + "," + ToString(this.analisis) + "," + ToString(this.unineg) + "," + ToString(this.tipo);
            // The dates travel as named parameters, not as text; the indexer finds them only
            // because InitializeComponent adds @fecini and @fecfin to this source's Parameters.
            this.sp_cotDespachosPendientes.Parameters["@fecini"].ParameterValue = this.FecIni;
            this.sp_cotDespachosPendientes.Parameters["@fecfin"].ParameterValue = this.FecFin;
        }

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
        /// Each source passes the connection name CONECCIONAPRIXUS, which must equal the database
        /// name InitializeComponent registers in the dictionary, and an empty SQL command that only
        /// the Connecting handlers above fill in.
        /// </summary>
        public class sp_Registro_SelDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public sp_Registro_SelDataSource() :
                    base("CONECCIONAPRIXUS", "sp_Registro_Sel", "sp_Registro_Sel", "", true, false, 30)
            {
            }

            public virtual string empresa
            {
                get {
                    // Reads the named column of the current row and converts it to the property's
                    // type; the string key must match the result's column name exactly, so
                    // renaming the property alone does not change what it reads.
                    return ((string)(StiReport.ChangeType(base["empresa"], typeof(string), true)));
                }
            }
        }

        public class DatosSucursalDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public DatosSucursalDataSource() :
                    base("CONECCIONAPRIXUS", "DatosSucursal", "DatosSucursal", "", true, false, 30)
            {
            }

            public virtual string nomsuc
            {
                get {
                    return ((string)(StiReport.ChangeType(base["nomsuc"], typeof(string), true)));
                }
            }
        }

        /// <summary>
        /// conCtacte, like priSucursales, venVendedores, ConAnalisis and ConUnidadNegocio below,
        /// gets no Connecting handler in InitializeComponent, so its command stays empty.
        /// </summary>
        public class conCtacteDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public conCtacteDataSource() :
                    base("CONECCIONAPRIXUS", "conCtacte", "conCtacte", "", true, false, 30)
            {
            }
        }

        public class priSucursalesDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public priSucursalesDataSource() :
                    base("CONECCIONAPRIXUS", "priSucursales", "priSucursales", "", true, false, 30)
            {
            }
        }

        public class venVendedoresDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public venVendedoresDataSource() :
                    base("CONECCIONAPRIXUS", "venVendedores", "venVendedores", "", true, false, 30)
            {
            }
        }

        public class ConAnalisisDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public ConAnalisisDataSource() :
                    base("CONECCIONAPRIXUS", "ConAnalisis", "ConAnalisis", "", true, false, 30)
            {
            }
        }

        public class ConUnidadNegocioDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public ConUnidadNegocioDataSource() :
                    base("CONECCIONAPRIXUS", "ConUnidadNegocio", "ConUnidadNegocio", "", true, false, 30)
            {
            }
        }

        /// <summary>
        /// The three data bands bind to this source through the name sp_cotDespachosPendientes, not
        /// through the procedure name the handler executes, so renaming the source means changing
        /// each band's DataSourceName.
        /// </summary>
        public class sp_cotDespachosPendientesDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public sp_cotDespachosPendientesDataSource() :
                    base("CONECCIONAPRIXUS", "sp_cotDespachosPendientes", "sp_cotDespachosPendientes", "", true, false, 30)
            {
            }

            /// <summary>
            /// NP is converted to int; every other column below follows the same pattern with
            /// string, DateTime or decimal.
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

            /// <summary>
            /// Fecha_Entrega and fecha_ingreso come back as DateTime, so the texts that show them
            /// format a date, not a string.
            /// </summary>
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

            public virtual decimal Cantidad_Solicitada
            {
                get {
                    return ((decimal)(StiReport.ChangeType(base["Cantidad_Solicitada"], typeof(decimal), true)));
                }
            }

            public virtual decimal Precio
            {
                get {
                    return ((decimal)(StiReport.ChangeType(base["Precio"], typeof(decimal), true)));
                }
            }

            public virtual string nomart
            {
                get {
                    return ((string)(StiReport.ChangeType(base["nomart"], typeof(string), true)));
                }
            }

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
        }

        public class datosfiltroDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public datosfiltroDataSource() :
                    base("CONECCIONAPRIXUS", "datosfiltro", "datosfiltro", "", true, false, 30)
            {
            }

            public virtual string nomanalisis
            {
                get {
                    return ((string)(StiReport.ChangeType(base["nomanalisis"], typeof(string), true)));
                }
            }

            public virtual string nomunineg
            {
                get {
                    return ((string)(StiReport.ChangeType(base["nomunineg"], typeof(string), true)));
                }
            }
        }
    }
}
