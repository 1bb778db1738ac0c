/*
 * Supplies a Stimulsoft report with three SQL data sources and the code that sets each one's query
 * text. Two handlers build stored-procedure calls and copy the report's own vendedor, date range,
 * hostname, documento and RutEmpresa values into named parameters. The third handler sets a fixed
 * seller-list query. Each nested class derives from StiSqlSource, names the same connection and
 * exposes the returned columns as typed read-only properties. Each property looks up its column by
 * name in the current row on every read; nothing is cached in these classes.
 */
#region StiReport Designer generated code - do not modify
#pragma warning disable 1591

namespace Reports
{
	using System;
	using System.Windows.Forms;
	using System.ComponentModel;
	using Stimulsoft.Controls;
	using Stimulsoft.Base.Drawing;
	using Stimulsoft.Report;
	using Stimulsoft.Report.Dialogs;
	using Stimulsoft.Report.Components;
	
	/// <summary>
	/// Summary description for StiReport.
	/// </summary>
	public partial class Report : Stimulsoft.Report.StiReport
	{
        /// <summary>
        /// Builds the seller commission call. The command text passes its five arguments by
        /// position, so the procedure receives them in the order vendedor, hostname, fechaini,
        /// fechafin, documento. The assignments below can come in any order because each parameter
        /// is found by name, but reordering the names in the text changes which procedure argument
        /// gets which value.
        /// </summary>
        public void Getsp_venComisionesVendedor_SqlCommand(object sender, EventArgs e)
        {
            // Each @ name in this text must also be a key used in Parameters below; renaming one
            // side without the other leaves a placeholder with no value bound to it.
            this.sp_venComisionesVendedor.SqlCommand = @"execute sp_venComisionesVendedor @vendedor,@hostname,@fechaini,@fechafin,@documento";
            // The values are read from the report's members when the handler runs, so those
            // members must be set before this source is fetched. FECHAINI and FECHAFIN bound the
            // date range sent as @fechaini and @fechafin.
            this.sp_venComisionesVendedor.Parameters["@vendedor"].ParameterValue = this.vendedor;
            this.sp_venComisionesVendedor.Parameters["@fechaini"].ParameterValue = this.FECHAINI;
            this.sp_venComisionesVendedor.Parameters["@fechafin"].ParameterValue = this.FECHAFIN;
            this.sp_venComisionesVendedor.Parameters["@hostname"].ParameterValue = this.hostname;
            this.sp_venComisionesVendedor.Parameters["@documento"].ParameterValue = this.documento;
        }

        /// <summary>
        /// Fetches the company record for the report's RutEmpresa value. There is only one
        /// argument, so the only thing to keep in step is the name in the text with the Parameters
        /// key.
        /// </summary>
        public void Getsp_Registro_Sel_SqlCommand(object sender, EventArgs e)
        {
            this.sp_Registro_Sel.SqlCommand = @"execute sp_Registro_Sel @RutEmpresa";
            this.sp_Registro_Sel.Parameters["@RutEmpresa"].ParameterValue = this.RutEmpresa;
        }

        /// <summary>
        /// Takes no parameters, so the query is the same on every run.
        /// </summary>
        public void Getvendedores_SqlCommand(object sender, EventArgs e)
        {
            // The first SELECT adds a row with code 0 ahead of the real sellers, giving a list
            // bound to this source an all-sellers choice. The second SELECT builds the label from
            // the trimmed code and name: code 7 with name 'ABC   ' gives '7 - ABC'. UNION, not
            // UNION ALL, drops duplicate rows, and with no ORDER BY the row order is not fixed.
            // The \r\n and \t are only whitespace inside the SQL.
            this.vendedores.SqlCommand = "SELECT 0 AS codven, 'TODOS' AS nomven\r\nUNION\r\nSELECT codven,RTRIM(codven)+' - '+RTRIM(nomven) AS nomven\tFROM venVendedores";
        }

        #region DataSources
        /// <summary>
        /// Describes the columns returned by the commission procedure. Each name string must match
        /// a column the procedure returns, or the lookup finds nothing for that property.
        /// </summary>
        public class sp_venComisionesVendedorDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            /// <summary>
            /// The shared "Conexión" name ties this source to the same connection as the other two.
            /// The SQL text is left empty here; the query comes from the SqlCommand assignment in
            /// Getsp_venComisionesVendedor_SqlCommand.
            /// </summary>
            public sp_venComisionesVendedorDataSource() : 
                    base("Conexión", "sp_venComisionesVendedor", "sp_venComisionesVendedor", "", true, false, 30)
            {
            }
            
            public virtual int id
            {
                get
                {
                    // ChangeType converts whatever the provider returned to int before the
                    // unboxing cast. The cast succeeds only on a boxed int, so a null result would
                    // throw here.
                    return ((int)(StiReport.ChangeType(this["id"], typeof(int), true)));
                }
            }

            public virtual string idpc
            {
                get
                {
                    // The string cast accepts null, so an empty cell can reach the report as null
                    // rather than failing.
                    return ((string)(StiReport.ChangeType(this["idpc"], typeof(string), true)));
                }
            }
            

            public virtual int vendedor
            {
                get
                {
                    return ((int)(StiReport.ChangeType(this["vendedor"], typeof(int), true)));
                }
            }

            public virtual string nomven
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["nomven"], typeof(string), true)));
                }
            }

            public virtual int numdoc
            {
                get
                {
                    return ((int)(StiReport.ChangeType(this["numdoc"], typeof(int), true)));
                }
            }

            public virtual DateTime fecha_ingreso
            {
                get
                {
                    // DateTime is a value type, so like the int and decimal properties it cannot
                    // carry a null through the cast.
                    return ((DateTime)(StiReport.ChangeType(this["fecha_ingreso"], typeof(DateTime), true)));
                }
            }

            public virtual string cod_articulo
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["cod_articulo"], typeof(string), true)));
                }
            }

            public virtual int cantventas
            {
                get
                {
                    return ((int)(StiReport.ChangeType(this["cantventas"], typeof(int), true)));
                }
            }

            /// <summary>
            /// decimal keeps money amounts exact. totneto, totdescto, comision, descto, factcom and
            /// totcom are all read as returned, with no arithmetic done in this class.
            /// </summary>
            public virtual decimal totneto
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this["totneto"], typeof(decimal), true)));
                }
            }

            public virtual decimal totdescto
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this["totdescto"], typeof(decimal), true)));
                }
            }

            public virtual string tramo
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["tramo"], typeof(string), true)));
                }
            }

            public virtual decimal comision
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this["comision"], typeof(decimal), true)));
                }
            }

            public virtual decimal descto
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this["descto"], typeof(decimal), true)));
                }
            }

            public virtual decimal factcom
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this["factcom"], typeof(decimal), true)));
                }
            }

            public virtual decimal totcom
            {
                get
                {
                    // totcom is taken straight from the result set and is not computed from
                    // factcom or comision here. Any change to how it is figured belongs in the
                    // procedure.
                    return ((decimal)(StiReport.ChangeType(this["totcom"], typeof(decimal), true)));
                }
            }

            public virtual string codvennombre
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["codvennombre"], typeof(string), true)));
                }
            }

            /// <summary>
            /// descto1 is a separate column from descto, and each is read independently by its own
            /// name.
            /// </summary>
            public virtual decimal descto1
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this["descto1"], typeof(decimal), true)));
                }
            }

            public virtual string nomart
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["nomart"], typeof(string), true)));
                }
            }
            
        }

        /// <summary>
        /// Describes the fields returned by sp_Registro_Sel for the RutEmpresa sent in
        /// Getsp_Registro_Sel_SqlCommand. Like the other sources, each property converts the
        /// current row's column to the declared type.
        /// </summary>
        public class sp_Registro_SelDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            /// <summary>
            /// Uses the same connection name and settings as the other sources, with the SQL text
            /// supplied by the handler above.
            /// </summary>
            public sp_Registro_SelDataSource()
                : 
                    base("Conexión", "sp_Registro_Sel", "sp_Registro_Sel", "", true, false, 30)
            {
            }

            public virtual int idcomuna
            {
                get
                {
                    return ((int)(StiReport.ChangeType(this["idcomuna"], typeof(int), true)));
                }
            }

            public virtual string empresa
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["empresa"], typeof(string), true)));
                }
            }

            public virtual int rutemp
            {
                get
                {
                    return ((int)(StiReport.ChangeType(this["rutemp"], typeof(int), true)));
                }
            }

            public virtual string digemp
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["digemp"], typeof(string), true)));
                }
            }

            public virtual string diremp
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["diremp"], typeof(string), true)));
                }
            }

            public virtual int regemp
            {
                get
                {
                    return ((int)(StiReport.ChangeType(this["regemp"], typeof(int), true)));
                }
            }

            public virtual string ciudad
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["ciudad"], typeof(string), true)));
                }
            }

            public virtual string fonemp1
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["fonemp1"], typeof(string), true)));
                }
            }

            public virtual string faxemp1
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["faxemp1"], typeof(string), true)));
                }
            }

            public virtual string emaemp
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["emaemp"], typeof(string), true)));
                }
            }

            public virtual string giremp
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["giremp"], typeof(string), true)));
                }
            }

            public virtual string codigo_postal
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["codigo_postal"], typeof(string), true)));
                }
            }

            public virtual int codigo_actividad
            {
                get
                {
                    return ((int)(StiReport.ChangeType(this["codigo_actividad"], typeof(int), true)));
                }
            }

            public virtual string nombre_rep
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["nombre_rep"], typeof(string), true)));
                }
            }

            public virtual int rut_rep
            {
                get
                {
                    return ((int)(StiReport.ChangeType(this["rut_rep"], typeof(int), true)));
                }
            }

            public virtual string dv_rep
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["dv_rep"], typeof(string), true)));
                }
            }

            public virtual string giro
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["giro"], typeof(string), true)));
                }
            }

            public virtual string oficina_sii
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["oficina_sii"], typeof(string), true)));
                }
            }

            /// <summary>
            /// Both resolution dates here, fecha_resol and fecha_resol_bol, are read as DateTime.
            /// An empty date therefore has to convert to a value, because the cast cannot hold
            /// null.
            /// </summary>
            public virtual DateTime fecha_resol
            {
                get
                {
                    return ((DateTime)(StiReport.ChangeType(this["fecha_resol"], typeof(DateTime), true)));
                }
            }

            public virtual int numero_resol
            {
                get
                {
                    return ((int)(StiReport.ChangeType(this["numero_resol"], typeof(int), true)));
                }
            }

            public virtual string observaciones
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["observaciones"], typeof(string), true)));
                }
            }

            public virtual string nombre_fantasia
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["nombre_fantasia"], typeof(string), true)));
                }
            }

            /// <summary>
            /// The lookup uses the exact string, so mixed-case names such as "Comuna" and
            /// "nombre_Acepta" must stay as the column is written in the result set.
            /// </summary>
            public virtual string Comuna
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["Comuna"], typeof(string), true)));
                }
            }

            /// <summary>
            /// rut_firmante is read as a string while rutemp and rut_rep are int. Comparing them
            /// requires an explicit conversion.
            /// </summary>
            public virtual string rut_firmante
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["rut_firmante"], typeof(string), true)));
                }
            }

            public virtual DateTime fecha_resol_bol
            {
                get
                {
                    return ((DateTime)(StiReport.ChangeType(this["fecha_resol_bol"], typeof(DateTime), true)));
                }
            }

            public virtual int numero_resol_bol
            {
                get
                {
                    return ((int)(StiReport.ChangeType(this["numero_resol_bol"], typeof(int), true)));
                }
            }

            public virtual string nombre_Acepta
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["nombre_Acepta"], typeof(string), true)));
                }
            }
        }

        /// <summary>
        /// Seller list built by Getvendedores_SqlCommand. The row with codven 0 is the added
        /// all-sellers entry, and the others are real seller codes.
        /// </summary>
        public class vendedoresDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            /// <summary>
            /// The connection name and settings match the other two sources; the empty SQL is
            /// replaced by the fixed query set in the handler.
            /// </summary>
            public vendedoresDataSource()
                : 
                    base("Conexión", "vendedores", "vendedores", "", true, false, 30)
            {
            }
            
            /// <summary>
            /// The synthetic first row returns 0 here, so code that reads codven can tell that row
            /// from a real seller by checking for zero.
            /// </summary>
            public virtual int codven
            {
                get
                {
                    return ((int)(StiReport.ChangeType(this["codven"], typeof(int), true)));
                }
            }

            public virtual string nomven
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["nomven"], typeof(string), true)));
                }
            }
        }
        #endregion
    }
}
#pragma warning restore 1591
#endregion StiReport Designer generated code - do not modify
