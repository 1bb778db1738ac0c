/*
 * Defines two typed views over the rows of Stimulsoft SQL data sources, plus two handlers that set
 * the SQL each source runs. Each view reads a column of the current row by name through the data
 * source indexer. It converts the value with Report.ChangeType to the property's type, so report
 * expressions get typed values instead of raw objects. One handler builds a literal EXECUTE
 * statement from RutEmpresa. The other sets a parameterized statement and copies six report values
 * into named parameters. Both must run before the query executes, because they only set the
 * command text and parameters it uses.
 */
using System;
using System.Drawing.Printing;
using Stimulsoft.Base.Drawing;
using Stimulsoft.Report;
using Stimulsoft.Report.Dialogs;
using Stimulsoft.Report.Components;
namespace Reports
{
    public partial class Report : Stimulsoft.Report.StiReport
    {
        /// <summary>
        /// Gives typed access to the rows of the sp_Registro_Sel source. Every property reads the
        /// current row, so its value changes as the report moves from row to row.
        /// </summary>
        public class sp_Registro_SelDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            /// <summary>
            /// Registers the source under the connection name CONECCIONAPRIXUS, with name and alias
            /// both sp_Registro_Sel. The command text passed here is empty;
            /// Getsp_Registro_Sel_SqlCommand sets it later.
            /// </summary>
            public sp_Registro_SelDataSource() : 
                    base("CONECCIONAPRIXUS", "sp_Registro_Sel", "sp_Registro_Sel", "", true, false, 30)
            {
            }
            /// <summary>
            /// Each getter looks the column up by its literal name, so a column renamed in the
            /// result set breaks only the matching property, and only at run time, not at compile
            /// time. The int cast after ChangeType needs the converted value to be a boxed int.
            /// </summary>
            public virtual int idcomuna
            {
                get
                {
                    return ((int)(Report.ChangeType(this["idcomuna"], typeof(int), true)));
                }
            }
            public virtual string empresa
            {
                get
                {
                    return ((string)(Report.ChangeType(this["empresa"], typeof(string), true)));
                }
            }
            public virtual int rutemp
            {
                get
                {
                    return ((int)(Report.ChangeType(this["rutemp"], typeof(int), true)));
                }
            }
            public virtual string digemp
            {
                get
                {
                    return ((string)(Report.ChangeType(this["digemp"], typeof(string), true)));
                }
            }
            public virtual string diremp
            {
                get
                {
                    return ((string)(Report.ChangeType(this["diremp"], typeof(string), true)));
                }
            }
            public virtual int regemp
            {
                get
                {
                    return ((int)(Report.ChangeType(this["regemp"], typeof(int), true)));
                }
            }
            public virtual string ciudad
            {
                get
                {
                    return ((string)(Report.ChangeType(this["ciudad"], typeof(string), true)));
                }
            }
            public virtual string fonemp1
            {
                get
                {
                    return ((string)(Report.ChangeType(this["fonemp1"], typeof(string), true)));
                }
            }
            public virtual string faxemp1
            {
                get
                {
                    return ((string)(Report.ChangeType(this["faxemp1"], typeof(string), true)));
                }
            }
            public virtual string emaemp
            {
                get
                {
                    return ((string)(Report.ChangeType(this["emaemp"], typeof(string), true)));
                }
            }
            public virtual string giremp
            {
                get
                {
                    return ((string)(Report.ChangeType(this["giremp"], typeof(string), true)));
                }
            }
            public virtual string codigo_postal
            {
                get
                {
                    return ((string)(Report.ChangeType(this["codigo_postal"], typeof(string), true)));
                }
            }
            public virtual int codigo_actividad
            {
                get
                {
                    return ((int)(Report.ChangeType(this["codigo_actividad"], typeof(int), true)));
                }
            }
            public virtual string nombre_rep
            {
                get
                {
                    return ((string)(Report.ChangeType(this["nombre_rep"], typeof(string), true)));
                }
            }
            /// <summary>
            /// rut_rep is read as int, while rut_firmante further down is read as string, so
            /// comparing the two needs a conversion first.
            /// </summary>
            public virtual int rut_rep
            {
                get
                {
                    return ((int)(Report.ChangeType(this["rut_rep"], typeof(int), true)));
                }
            }
            public virtual string dv_rep
            {
                get
                {
                    return ((string)(Report.ChangeType(this["dv_rep"], typeof(string), true)));
                }
            }
            public virtual string giro
            {
                get
                {
                    return ((string)(Report.ChangeType(this["giro"], typeof(string), true)));
                }
            }
            public virtual string oficina_sii
            {
                get
                {
                    return ((string)(Report.ChangeType(this["oficina_sii"], typeof(string), true)));
                }
            }
            /// <summary>
            /// DateTime columns go through the same conversion, and the cast needs ChangeType to
            /// return a boxed DateTime.
            /// </summary>
            public virtual System.DateTime fecha_resol
            {
                get
                {
                    return ((System.DateTime)(Report.ChangeType(this["fecha_resol"], typeof(System.DateTime), true)));
                }
            }
            public virtual int numero_resol
            {
                get
                {
                    return ((int)(Report.ChangeType(this["numero_resol"], typeof(int), true)));
                }
            }
            public virtual string observaciones
            {
                get
                {
                    return ((string)(Report.ChangeType(this["observaciones"], typeof(string), true)));
                }
            }
            public virtual string nombre_fantasia
            {
                get
                {
                    return ((string)(Report.ChangeType(this["nombre_fantasia"], typeof(string), true)));
                }
            }
            /// <summary>
            /// The key string is passed exactly as written, capital letter included, so it must
            /// stay in step with the column name in the result set.
            /// </summary>
            public virtual string Comuna
            {
                get
                {
                    return ((string)(Report.ChangeType(this["Comuna"], typeof(string), true)));
                }
            }
            public virtual string rut_firmante
            {
                get
                {
                    return ((string)(Report.ChangeType(this["rut_firmante"], typeof(string), true)));
                }
            }
            /// <summary>
            /// This second date and number pair is read the same way as fecha_resol and
            /// numero_resol, and is kept as separate properties.
            /// </summary>
            public virtual System.DateTime fecha_resol_bol
            {
                get
                {
                    return ((System.DateTime)(Report.ChangeType(this["fecha_resol_bol"], typeof(System.DateTime), true)));
                }
            }
            public virtual int numero_resol_bol
            {
                get
                {
                    return ((int)(Report.ChangeType(this["numero_resol_bol"], typeof(int), true)));
                }
            }
            public virtual string nombre_Acepta
            {
                get
                {
                    return ((string)(Report.ChangeType(this["nombre_Acepta"], typeof(string), true)));
                }
            }
        }
        /// <summary>
        /// Gives typed access to the rows of the margin source. cantidad, Costo, pretot, descuento,
        /// precioventa, totalcosto and MARGEN are read as decimal, numinv as long and fecdoc as
        /// DateTime; the rest are strings.
        /// </summary>
        public class sp_venMargenVentasDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            /// <summary>
            /// Uses the same connection name as the other source. The command text here is empty
            /// and is replaced by Getsp_venMargenVentas_SqlCommand, which calls a procedure whose
            /// name differs from this source's name.
            /// </summary>
            public sp_venMargenVentasDataSource() : 
                    base("CONECCIONAPRIXUS", "sp_venMargenVentas", "sp_venMargenVentas", "", true, false, 30)
            {
            }
            public virtual string codfam
            {
                get
                {
                    return ((string)(Report.ChangeType(this["codfam"], typeof(string), true)));
                }
            }
            public virtual string codbus
            {
                get
                {
                    return ((string)(Report.ChangeType(this["codbus"], typeof(string), true)));
                }
            }
            public virtual string nomfam
            {
                get
                {
                    return ((string)(Report.ChangeType(this["nomfam"], typeof(string), true)));
                }
            }
            /// <summary>
            /// Reading as decimal keeps the column's fractional digits, and the cast needs
            /// ChangeType to return a boxed decimal.
            /// </summary>
            public virtual decimal cantidad
            {
                get
                {
                    return ((decimal)(Report.ChangeType(this["cantidad"], typeof(decimal), true)));
                }
            }
            public virtual string alias_doc
            {
                get
                {
                    return ((string)(Report.ChangeType(this["alias_doc"], typeof(string), true)));
                }
            }
            public virtual System.DateTime fecdoc
            {
                get
                {
                    return ((System.DateTime)(Report.ChangeType(this["fecdoc"], typeof(System.DateTime), true)));
                }
            }
            /// <summary>
            /// Read as long rather than int, so values beyond the int range still pass the cast.
            /// </summary>
            public virtual long numinv
            {
                get
                {
                    return ((long)(Report.ChangeType(this["numinv"], typeof(long), true)));
                }
            }
            public virtual string nomart
            {
                get
                {
                    return ((string)(Report.ChangeType(this["nomart"], typeof(string), true)));
                }
            }
            public virtual string codsub
            {
                get
                {
                    return ((string)(Report.ChangeType(this["codsub"], typeof(string), true)));
                }
            }
            public virtual decimal Costo
            {
                get
                {
                    return ((decimal)(Report.ChangeType(this["Costo"], typeof(decimal), true)));
                }
            }
            public virtual string codbar
            {
                get
                {
                    return ((string)(Report.ChangeType(this["codbar"], typeof(string), true)));
                }
            }
            public virtual string nomsub
            {
                get
                {
                    return ((string)(Report.ChangeType(this["nomsub"], typeof(string), true)));
                }
            }
            public virtual decimal pretot
            {
                get
                {
                    return ((decimal)(Report.ChangeType(this["pretot"], typeof(decimal), true)));
                }
            }
            public virtual decimal descuento
            {
                get
                {
                    return ((decimal)(Report.ChangeType(this["descuento"], typeof(decimal), true)));
                }
            }
            public virtual decimal precioventa
            {
                get
                {
                    return ((decimal)(Report.ChangeType(this["precioventa"], typeof(decimal), true)));
                }
            }
            public virtual decimal totalcosto
            {
                get
                {
                    return ((decimal)(Report.ChangeType(this["totalcosto"], typeof(decimal), true)));
                }
            }
            /// <summary>
            /// MARGEN is taken from the result set as delivered; nothing in the class computes it
            /// from Costo, precioventa or totalcosto.
            /// </summary>
            public virtual decimal MARGEN
            {
                get
                {
                    return ((decimal)(Report.ChangeType(this["MARGEN"], typeof(decimal), true)));
                }
            }
        }
        /// <summary>
        /// Builds the statement by embedding RutEmpresa as a quoted string literal, not as a
        /// parameter, so the text sent depends on how the value is escaped.
        /// </summary>
        public void Getsp_Registro_Sel_SqlCommand(object sender, System.EventArgs e)
        {
            // ToString turns the value into text, ?? turns a null result into an empty string, and
            // Replace doubles each single quote so it stays inside the literal. For example, 12'3
            // gives execute sp_Registro_Sel '12''3', and null gives execute sp_Registro_Sel ''.
            sp_Registro_Sel.SqlCommand = ("execute sp_Registro_Sel '" + (ToString(RutEmpresa) ?? "").Replace("'", "''") + "'");
        }
        /// <summary>
        /// Sets a parameterized call, so the six values travel as parameters rather than as text
        /// inside the statement.
        /// </summary>
        public void Getsp_venMargenVentas_SqlCommand(object sender, System.EventArgs e)
        {
            // The placeholder names must match the names looked up in Parameters below. The call
            // is positional, so the placeholder order decides which value reaches which procedure
            // argument. The procedure called is sp_venMargenVentasArticulos, even though the
            // source is named sp_venMargenVentas.
            sp_venMargenVentas.SqlCommand = "exec sp_venMargenVentasArticulos @FecIni,@FecFin,@VenIni, @VenFin, @CodbusIni, @CodbusFin;";
            ((Stimulsoft.Report.Dictionary.StiDataSource)(sp_venMargenVentas)).Parameters["@FecIni"].ParameterValue = FecIni;
            ((Stimulsoft.Report.Dictionary.StiDataSource)(sp_venMargenVentas)).Parameters["@FecFin"].ParameterValue = FecFin;
            ((Stimulsoft.Report.Dictionary.StiDataSource)(sp_venMargenVentas)).Parameters["@VenIni"].ParameterValue = VenIni;
            ((Stimulsoft.Report.Dictionary.StiDataSource)(sp_venMargenVentas)).Parameters["@VenFin"].ParameterValue = VenFin;
            ((Stimulsoft.Report.Dictionary.StiDataSource)(sp_venMargenVentas)).Parameters["@CodbusIni"].ParameterValue = CodbusIni;
            ((Stimulsoft.Report.Dictionary.StiDataSource)(sp_venMargenVentas)).Parameters["@CodbusFin"].ParameterValue = CodbusFin;
        }
    }
}
