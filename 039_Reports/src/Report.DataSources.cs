/*
 * Defines two stored-procedure data sources for a Stimulsoft report and the two handlers that set
 * their command text. Each nested source class names a connection and exposes one typed, read-only
 * property per result column. Each property looks the column up by name in the current row and
 * converts it with StiReport.ChangeType before casting. The handlers write SqlCommand, and for the
 * second source every parameter value, from values held on the report, so they have to run before
 * the matching source executes its query.
 */
namespace Reports
{
    using System;
    using System.Collections.Generic;
    using System.Drawing.Printing;
    using Stimulsoft.Controls;
    using Stimulsoft.Base.Drawing;
    using Stimulsoft.Report;
    using Stimulsoft.Report.Dictionary;
    using Stimulsoft.Report.Chart;
    using Stimulsoft.Report.Print;
    using Stimulsoft.Report.Components;
    
    /// <summary>
    /// Summary description for Report.
    /// </summary>
    public partial class Report : Stimulsoft.Report.StiReport
    {
        /// <summary>
        /// A class which is used to access a datasource named sp_Registro_Sel.
        /// </summary>
        public class sp_Registro_SelDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            /// <summary>
            /// Both data sources read the "CONECCIONPELVINEX" connection with a 30 second command
            /// timeout. The source name doubles as the alias, so expressions in the report refer to
            /// it by this name.
            /// </summary>
            public sp_Registro_SelDataSource() : 
                    base("CONECCIONPELVINEX", "sp_Registro_Sel", "sp_Registro_Sel", "", true, false, 30)
            {
            }
            
            /// <summary>
            /// Every getter in these classes follows one pattern. this[...] reads the column named
            /// by the string from the row the source is on, ChangeType converts it to the declared
            /// type, and the cast gives the result. The string key must match the column name the
            /// procedure returns. Renaming only the property leaves the lookup working, but
            /// renaming only the key breaks it. The getters are virtual, so a subclass can replace
            /// any single conversion.
            /// </summary>
            public virtual int idcomuna
            {
                get
                {
                    // Every getter passes true as the third argument to ChangeType. The int cast
                    // here is an unboxing cast, so it throws at this line if the converted value
                    // is not an int.
                    return ((int)(Stimulsoft.Report.StiReport.ChangeType(this["idcomuna"], typeof(int), true)));
                }
            }
            
            public virtual string empresa
            {
                get
                {
                    // For string columns the cast is a reference cast and accepts a null result.
                    // The int, decimal and DateTime getters cannot accept null, because their
                    // unboxing casts cannot produce it.
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["empresa"], typeof(string), true)));
                }
            }
            
            public virtual int rutemp
            {
                get
                {
                    // rutemp is read as an int and digemp, next to it, as a string. They are
                    // separate columns, and nothing in this class joins or checks them against
                    // each other.
                    return ((int)(Stimulsoft.Report.StiReport.ChangeType(this["rutemp"], typeof(int), true)));
                }
            }
            
            public virtual string digemp
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["digemp"], typeof(string), true)));
                }
            }
            
            public virtual string diremp
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["diremp"], typeof(string), true)));
                }
            }
            
            public virtual int regemp
            {
                get
                {
                    return ((int)(Stimulsoft.Report.StiReport.ChangeType(this["regemp"], typeof(int), true)));
                }
            }
            
            public virtual string ciudad
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["ciudad"], typeof(string), true)));
                }
            }
            
            public virtual string fonemp1
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["fonemp1"], typeof(string), true)));
                }
            }
            
            public virtual string faxemp1
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["faxemp1"], typeof(string), true)));
                }
            }
            
            public virtual string emaemp
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["emaemp"], typeof(string), true)));
                }
            }
            
            public virtual string giremp
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["giremp"], typeof(string), true)));
                }
            }
            
            public virtual string Comuna
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["Comuna"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// imagen1 is handed back as a byte array with no decoding here. Whatever reads the
            /// property has to interpret the bytes itself.
            /// </summary>
            public virtual byte[] imagen1
            {
                get
                {
                    return ((byte[])(Stimulsoft.Report.StiReport.ChangeType(this["imagen1"], typeof(byte[]), true)));
                }
            }
            
            public virtual string codigo_postal
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["codigo_postal"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// codigo_actividad is read as an int, while codigo_postal above it is read as a
            /// string. Do not assume both codes share a type.
            /// </summary>
            public virtual int codigo_actividad
            {
                get
                {
                    return ((int)(Stimulsoft.Report.StiReport.ChangeType(this["codigo_actividad"], typeof(int), true)));
                }
            }
            
            public virtual string nombre_rep
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["nombre_rep"], typeof(string), true)));
                }
            }
            
            public virtual int rut_rep
            {
                get
                {
                    return ((int)(Stimulsoft.Report.StiReport.ChangeType(this["rut_rep"], typeof(int), true)));
                }
            }
            
            public virtual string dv_rep
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["dv_rep"], typeof(string), true)));
                }
            }
            
            public virtual string giro
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["giro"], typeof(string), true)));
                }
            }
            
            public virtual string oficina_sii
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["oficina_sii"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// DateTime is a value type, so, as with the int getters, this property never yields
            /// null: it returns a DateTime or the cast throws. The same holds for fecha_resol_bol.
            /// </summary>
            public virtual System.DateTime fecha_resol
            {
                get
                {
                    return ((System.DateTime)(Stimulsoft.Report.StiReport.ChangeType(this["fecha_resol"], typeof(System.DateTime), true)));
                }
            }
            
            public virtual int numero_resol
            {
                get
                {
                    return ((int)(Stimulsoft.Report.StiReport.ChangeType(this["numero_resol"], typeof(int), true)));
                }
            }
            
            public virtual string observaciones
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["observaciones"], typeof(string), true)));
                }
            }
            
            public virtual string nombre_fantasia
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["nombre_fantasia"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// rut_firmante is typed as string, unlike rutemp and rut_rep, which are read as int.
            /// Code that compares these values has to convert one side first.
            /// </summary>
            public virtual string rut_firmante
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["rut_firmante"], typeof(string), true)));
                }
            }
            
            public virtual System.DateTime fecha_resol_bol
            {
                get
                {
                    return ((System.DateTime)(Stimulsoft.Report.StiReport.ChangeType(this["fecha_resol_bol"], typeof(System.DateTime), true)));
                }
            }
            
            public virtual int numero_resol_bol
            {
                get
                {
                    return ((int)(Stimulsoft.Report.StiReport.ChangeType(this["numero_resol_bol"], typeof(int), true)));
                }
            }
            
            public virtual string nombre_Acepta
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["nombre_Acepta"], typeof(string), true)));
                }
            }
        }
        
        /// <summary>
        /// A class which is used to access a datasource named sp_venPedidosporArticulo.
        /// </summary>
        public class sp_venPedidosporArticuloDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            /// <summary>
            /// The base arguments match sp_Registro_SelDataSource apart from the name and alias.
            /// The empty fourth argument leaves the SQL text blank until
            /// Getsp_venPedidosporArticulo_SqlCommand assigns it.
            /// </summary>
            public sp_venPedidosporArticuloDataSource() : 
                    base("CONECCIONPELVINEX", "sp_venPedidosporArticulo", "sp_venPedidosporArticulo", "", true, false, 30)
            {
            }
            
            public virtual int numdoc
            {
                get
                {
                    return ((int)(Stimulsoft.Report.StiReport.ChangeType(this["numdoc"], typeof(int), true)));
                }
            }
            
            public virtual int cliente
            {
                get
                {
                    return ((int)(Stimulsoft.Report.StiReport.ChangeType(this["cliente"], typeof(int), true)));
                }
            }
            
            /// <summary>
            /// digcte is a string, separate from the int cliente column, and is returned as the
            /// procedure supplies it.
            /// </summary>
            public virtual string digcte
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["digcte"], typeof(string), true)));
                }
            }
            
            public virtual string nomcte
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["nomcte"], typeof(string), true)));
                }
            }
            
            public virtual string orden_compra
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["orden_compra"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// fecha_ingreso and fecha_entrega are both DateTime columns. Nothing here orders or
            /// compares them, so any relation between the two dates comes only from the procedure.
            /// </summary>
            public virtual System.DateTime fecha_ingreso
            {
                get
                {
                    return ((System.DateTime)(Stimulsoft.Report.StiReport.ChangeType(this["fecha_ingreso"], typeof(System.DateTime), true)));
                }
            }
            
            public virtual string cod_articulo
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["cod_articulo"], typeof(string), true)));
                }
            }
            
            public virtual string nomart
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["nomart"], typeof(string), true)));
                }
            }
            
            public virtual int codcen
            {
                get
                {
                    return ((int)(Stimulsoft.Report.StiReport.ChangeType(this["codcen"], typeof(int), true)));
                }
            }
            
            public virtual int analisis
            {
                get
                {
                    return ((int)(Stimulsoft.Report.StiReport.ChangeType(this["analisis"], typeof(int), true)));
                }
            }
            
            public virtual System.DateTime fecha_entrega
            {
                get
                {
                    return ((System.DateTime)(Stimulsoft.Report.StiReport.ChangeType(this["fecha_entrega"], typeof(System.DateTime), true)));
                }
            }
            
            /// <summary>
            /// The quantity and money columns (cantidad, precio, pordescuento, descuento, total)
            /// are read as decimal. Sums over them in the report therefore keep exact base-10
            /// values and avoid binary floating-point rounding.
            /// </summary>
            public virtual decimal cantidad
            {
                get
                {
                    return ((decimal)(Stimulsoft.Report.StiReport.ChangeType(this["cantidad"], typeof(decimal), true)));
                }
            }
            
            public virtual decimal precio
            {
                get
                {
                    return ((decimal)(Stimulsoft.Report.StiReport.ChangeType(this["precio"], typeof(decimal), true)));
                }
            }
            
            public virtual decimal pordescuento
            {
                get
                {
                    return ((decimal)(Stimulsoft.Report.StiReport.ChangeType(this["pordescuento"], typeof(decimal), true)));
                }
            }
            
            public virtual decimal descuento
            {
                get
                {
                    return ((decimal)(Stimulsoft.Report.StiReport.ChangeType(this["descuento"], typeof(decimal), true)));
                }
            }
            
            public virtual int codven
            {
                get
                {
                    return ((int)(Stimulsoft.Report.StiReport.ChangeType(this["codven"], typeof(int), true)));
                }
            }
            
            public virtual string nomven
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["nomven"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// total is taken from the row as returned. This class does not compute it from
            /// cantidad, precio or descuento, so the procedure alone decides how they relate.
            /// </summary>
            public virtual decimal total
            {
                get
                {
                    return ((decimal)(Stimulsoft.Report.StiReport.ChangeType(this["total"], typeof(decimal), true)));
                }
            }
            
            /// <summary>
            /// unineg, codven and codloc are also the names of report members passed in as inputs
            /// by Getsp_venPedidosporArticulo_SqlCommand. These properties are the columns coming
            /// back in the result, not those inputs.
            /// </summary>
            public virtual string unineg
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["unineg"], typeof(string), true)));
                }
            }
            
            public virtual string nomana
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["nomana"], typeof(string), true)));
                }
            }
            
            public virtual int codloc
            {
                get
                {
                    return ((int)(Stimulsoft.Report.StiReport.ChangeType(this["codloc"], typeof(int), true)));
                }
            }
            
            public virtual string nomsuc
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["nomsuc"], typeof(string), true)));
                }
            }
            
            public virtual string codalt
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["codalt"], typeof(string), true)));
                }
            }
        }
        
        /// <summary>
        /// Builds the whole command text by placing the report's RutEmpresa value inside a quoted
        /// string literal instead of using a bound parameter. ToString turns the value into text,
        /// and ?? replaces a null result with an empty string, so the call becomes execute
        /// sp_Registro_Sel ''. Replace doubles each single quote so that an embedded quote cannot
        /// end the literal early.
        /// </summary>
        public void Getsp_Registro_Sel_SqlCommand(object sender, System.EventArgs e)
        {
            // For example, a RutEmpresa that converts to 12345 yields execute sp_Registro_Sel
            // '12345', and a value of ab'c yields execute sp_Registro_Sel 'ab''c'.
            this.sp_Registro_Sel.SqlCommand = "execute sp_Registro_Sel '" + (this.ToString(this.RutEmpresa) ?? "").Replace("'", "''") + "'";
        }
        
        /// <summary>
        /// Unlike the handler above, this one puts only placeholders in the command text and
        /// supplies the values through the source's Parameters collection. No value is written into
        /// the SQL string.
        /// </summary>
        public void Getsp_venPedidosporArticulo_SqlCommand(object sender, System.EventArgs e)
        {
            // The three literals join into one statement, and the split falls inside the last
            // name, so "@tip" + "o" reads as @tipo. The sixteen placeholders are passed to the
            // procedure by position. Their order here must match the procedure's parameter list,
            // not the order of the assignments below.
            this.sp_venPedidosporArticulo.SqlCommand = "execute sp_venPedidosporArticulo @fecini,@fecfin,@rutcte,@codfam,@codsub,@artini,@artfin" +
                ",@codloc,@coddoc,@unineg,@codana,@codven,@totcodfam,@Totcodsub,@Totcodart,@tip" +
                "o";
            // Each assignment looks a parameter up by the same spelling used in the command text
            // and copies the report value into it. The query therefore sees the values the report
            // holds at the moment this handler runs.
            this.sp_venPedidosporArticulo.Parameters["@fecini"].ParameterValue = this.FecIni;
            this.sp_venPedidosporArticulo.Parameters["@fecfin"].ParameterValue = this.FecFin;
            this.sp_venPedidosporArticulo.Parameters["@rutcte"].ParameterValue = this.rutcte;
            this.sp_venPedidosporArticulo.Parameters["@codfam"].ParameterValue = this.codfam;
            this.sp_venPedidosporArticulo.Parameters["@codsub"].ParameterValue = this.codsub;
            // @artini and @artfin are filled from codbusini and codbusfin. Of all the pairs here,
            // only these two have report member names that differ from the parameter names by more
            // than letter case.
            this.sp_venPedidosporArticulo.Parameters["@artini"].ParameterValue = this.codbusini;
            this.sp_venPedidosporArticulo.Parameters["@artfin"].ParameterValue = this.codbusfin;
            this.sp_venPedidosporArticulo.Parameters["@codloc"].ParameterValue = this.codloc;
            this.sp_venPedidosporArticulo.Parameters["@coddoc"].ParameterValue = this.coddoc;
            this.sp_venPedidosporArticulo.Parameters["@unineg"].ParameterValue = this.unineg;
            this.sp_venPedidosporArticulo.Parameters["@codana"].ParameterValue = this.codana;
            this.sp_venPedidosporArticulo.Parameters["@codven"].ParameterValue = this.codven;
            // The total parameters are spelled @totcodfam, @Totcodsub and @Totcodart, with mixed
            // case. The keys here copy the command text exactly, so keep the two in step when
            // renaming either.
            this.sp_venPedidosporArticulo.Parameters["@totcodfam"].ParameterValue = this.Totcodfam;
            this.sp_venPedidosporArticulo.Parameters["@Totcodsub"].ParameterValue = this.Totcodsub;
            this.sp_venPedidosporArticulo.Parameters["@Totcodart"].ParameterValue = this.Totcodart;
            // @tipo is both the last placeholder and the last value set. Adding a parameter means
            // extending the command string and this list of assignments together.
            this.sp_venPedidosporArticulo.Parameters["@tipo"].ParameterValue = this.tipo;
        }
    }
}
