/*
 * Builds the SQL that feeds each of the report's data sources and exposes each source's result
 * columns as typed properties. The Get..._SqlCommand methods set a source's SqlCommand from report
 * variables: the sp_venInformeVentasFPago and sp_venInformeVentasFPago_Resumen sources get fixed
 * command text plus eight values bound as named parameters, while sp_Registro_Sel and the five
 * lookup sources have a single value joined straight into the command text. Each nested
 * StiSqlSource subclass is tied to one of these sources by name in its constructor. Its properties
 * read a column of the current row by name and convert it with StiReport.ChangeType. A source's
 * query therefore depends on its handler having set SqlCommand and, for the two procedures, on the
 * parameter values being filled in first.
 */
using System;
using Stimulsoft.Report;
using Stimulsoft.Report.Print;

namespace StiReports
{
    public partial class Report : StiReport
    {
        /// <summary>
        /// This method is called for getting value of StiSqlDatabase.SqlCommand property for the sp_Registro_Sel StiSQLDatasource.
        /// </summary>
        public void Getsp_Registro_Sel_SqlCommand(object sender, System.EventArgs e)
        {
            // Use sp_Registro_Sel.Parameters["parameter_name"] for access to datasource parameters.
            sp_Registro_Sel.SqlCommand = "execute sp_Registro_Sel " + this.ToString(RutEmpresa);
        }
        /// <summary>
        /// This method is called for getting value of StiSqlDatabase.SqlCommand property for the sp_venInformeVentasFPago StiSQLDatasource.
        /// </summary>
        public void Getsp_venInformeVentasFPago_SqlCommand(object sender, System.EventArgs e)
        {
            // Use sp_venInformeVentasFPago.Parameters["parameter_name"] for access to datasource parameters.
            sp_venInformeVentasFPago.SqlCommand = "execute sp_venInformeVentasFPago @rut, @tipodoc, @formaPagDoc, @condPag, @vendedor, @fecini, @fecfin, @condicion";
            // The command text above holds only @-placeholders, and the values are filled in here
            // through the source's Parameters collection. Because they are bound by name, the
            // order of these assignments does not have to follow the order of the placeholders.
            // For example, @condPag is the fourth placeholder but is assigned last. The lookup
            // handlers below take a different approach and splice their one value into the SQL
            // string with this.ToString.
            sp_venInformeVentasFPago.Parameters["@rut"].ParameterValue = RutCte;       //RutCte
            sp_venInformeVentasFPago.Parameters["@tipodoc"].ParameterValue = tipoDoc;     //tipoDoc
            sp_venInformeVentasFPago.Parameters["@formaPagDoc"].ParameterValue = FormaPagDoc; //FormaPagDoc
            sp_venInformeVentasFPago.Parameters["@vendedor"].ParameterValue = Vendedor;   //Vendedor
            sp_venInformeVentasFPago.Parameters["@fecini"].ParameterValue = FecIni;     // FecIni
            sp_venInformeVentasFPago.Parameters["@fecfin"].ParameterValue = FecFin;     // FecFin
            sp_venInformeVentasFPago.Parameters["@condicion"].ParameterValue = Condicion;  //Condicion
            // Each name looked up in these lines must exist in
            // sp_venInformeVentasFPago.Parameters. If a placeholder is added to or renamed in the
            // command text, the matching parameter entry and assignment have to change with it, or
            // the procedure call will not line up.
            sp_venInformeVentasFPago.Parameters["@condPag"].ParameterValue = CondPag;    //CondPag
        }
        /// <summary>
        /// This method is called for getting value of StiSqlDatabase.SqlCommand property for the CondicionPago StiSQLDatasource.
        /// </summary>
        public void GetCondicionPago_SqlCommand(object sender, System.EventArgs e)
        {
            // Use CondicionPago.Parameters["parameter_name"] for access to datasource parameters.
            CondicionPago.SqlCommand = "SELECT nompag FROM venCondicionPago WHERE codpag = " + this.ToString(CondPag) + " ";
        }
        /// <summary>
        /// This method is called for getting value of StiSqlDatabase.SqlCommand property for the Vendedores StiSQLDatasource.
        /// </summary>
        public void GetVendedores_SqlCommand(object sender, System.EventArgs e)
        {
            // Use Vendedores.Parameters["parameter_name"] for access to datasource parameters.
            Vendedores.SqlCommand = "SELECT nomven FROM venVendedores WHERE codven = " + this.ToString(Vendedor);
        }
        /// <summary>
        /// This method is called for getting value of StiSqlDatabase.SqlCommand property for the TipoDocto StiSQLDatasource.
        /// </summary>
        public void GetTipoDocto_SqlCommand(object sender, System.EventArgs e)
        {
            // Use TipoDocto.Parameters["parameter_name"] for access to datasource parameters.
            TipoDocto.SqlCommand = "SELECT nomdoc FROM venDocumentos WHERE codsii = " + this.ToString(tipoDoc);
        }
        /// <summary>
        /// This method is called for getting value of StiSqlDatabase.SqlCommand property for the Cliente StiSQLDatasource.
        /// </summary>
        public void GetCliente_SqlCommand(object sender, System.EventArgs e)
        {
            // Use Cliente.Parameters["parameter_name"] for access to datasource parameters.
            Cliente.SqlCommand = "SELECT nomcte FROM ConCtaCte WHERE rutcte = " + this.ToString(RutCte);
        }

        /// <summary>
        /// This method is called for getting value of StiSqlDatabase.SqlCommand property for the CondicionPagoDoc StiSQLDatasource.
        /// </summary>
        public void GetCondicionPagoDoc_SqlCommand(object sender, System.EventArgs e)
        {
            // Use CondicionPagoDoc.Parameters["parameter_name"] for access to datasource parameters.
            CondicionPagoDoc.SqlCommand = "SELECT nompag FROM VenCondicionPago WHERE codpag = " + this.ToString(FormaPagDoc);
        }

        /// <summary>
        /// This method is called for getting value of StiSqlDatabase.SqlCommand property for the sp_venInformeVentasFPago_Resumen StiSQLDatasource.
        /// </summary>
        public void Getsp_venInformeVentasFPago_Resumen_SqlCommand(object sender, System.EventArgs e)
        {
            // Use sp_venInformeVentasFPago_Resumen.Parameters["parameter_name"] for access to datasource parameters.
            sp_venInformeVentasFPago_Resumen.SqlCommand =
                "sp_venInformeVentasFPago_Resumen @rut, @tipodoc, @formaPagDoc, @condPag, @vendedor, @fecini, @fecfin, @condicion";
            // The summary procedure receives the same eight variables as the detail source above,
            // so both calls run with identical filter values. If a filter is added to one handler,
            // it also has to be added here to keep the two result sets consistent.
            sp_venInformeVentasFPago_Resumen.Parameters["@rut"].ParameterValue = RutCte;
            sp_venInformeVentasFPago_Resumen.Parameters["@tipodoc"].ParameterValue = tipoDoc;
            sp_venInformeVentasFPago_Resumen.Parameters["@formaPagDoc"].ParameterValue = FormaPagDoc;
            sp_venInformeVentasFPago_Resumen.Parameters["@condPag"].ParameterValue = CondPag;
            sp_venInformeVentasFPago_Resumen.Parameters["@vendedor"].ParameterValue = Vendedor;
            sp_venInformeVentasFPago_Resumen.Parameters["@fecini"].ParameterValue = FecIni;
            sp_venInformeVentasFPago_Resumen.Parameters["@fecfin"].ParameterValue = FecFin;
            // Unlike the detail handler, this one assigns the parameters in the same order as the
            // placeholders appear. That order has no effect, because binding is by name.
            sp_venInformeVentasFPago_Resumen.Parameters["@condicion"].ParameterValue = Condicion;
        }

        /// <summary>
        /// Typed row accessor for the sp_Registro_Sel source, whose command text is built from
        /// RutEmpresa. Every property reads one named column of the current row.
        /// </summary>
        public class sp_Registro_SelDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            /// <summary>
            /// Every data source class in this report passes the same connection name,
            /// "CONECCIONAPRIXUS", so all seven queries go through one connection definition. The
            /// two following arguments tie this class to the sp_Registro_Sel source name and alias
            /// used by the handler methods.
            /// </summary>
            public sp_Registro_SelDataSource() : 
                    base("CONECCIONAPRIXUS", "sp_Registro_Sel", "sp_Registro_Sel", "", true, false, 30)
            {
                
            }

            /// <summary>
            /// All properties in these classes follow one pattern: index the source by column name,
            /// convert the value with StiReport.ChangeType, then cast it to the declared type.
            /// Renaming a property does not change which column it reads, because the lookup uses
            /// the string key.
            /// </summary>
            public virtual int idcomuna
            {
                get
                {
                    // The cast unboxes the converted object, so the value ChangeType returns must
                    // actually be an int. A boxed long or decimal would throw at this cast even
                    // though it holds a whole number.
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

            public virtual string Comuna
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["Comuna"], typeof(string), true)));
                }
            }

            /// <summary>
            /// Binary column read as a byte array. Unlike the value-type properties, this cast is a
            /// reference conversion, so it does not unbox the value.
            /// </summary>
            public virtual byte[] imagen1
            {
                get
                {
                    return ((byte[])(StiReport.ChangeType(this["imagen1"], typeof(byte[]), true)));
                }
            }
        }

        /// <summary>
        /// Typed row accessor for the rows returned by sp_venInformeVentasFPago. It pairs with the
        /// handler that binds the eight named parameters.
        /// </summary>
        public class sp_venInformeVentasFPagoDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public sp_venInformeVentasFPagoDataSource() : 
                    base("CONECCIONAPRIXUS", "sp_venInformeVentasFPago", "sp_venInformeVentasFPago", "", true, false, 30)
            {
                
            }

            /// <summary>
            /// rutcte is read as an int, while RutCliente below is read as a string. These are two
            /// separate columns in the result, and neither value is derived from the other here.
            /// </summary>
            public virtual int rutcte
            {
                get
                {
                    return ((int)(StiReport.ChangeType(this["rutcte"], typeof(int), true)));
                }
            }

            public virtual string RutCliente
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["RutCliente"], typeof(string), true)));
                }
            }

            public virtual string nomcte
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["nomcte"], typeof(string), true)));
                }
            }

            public virtual int coddoc
            {
                get
                {
                    return ((int)(StiReport.ChangeType(this["coddoc"], typeof(int), true)));
                }
            }

            public virtual int codsii
            {
                get
                {
                    return ((int)(StiReport.ChangeType(this["codsii"], typeof(int), true)));
                }
            }

            public virtual string alias_doc
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["alias_doc"], typeof(string), true)));
                }
            }

            /// <summary>
            /// numinv is converted to long rather than int, so values above 2,147,483,647 are read
            /// without overflow.
            /// </summary>
            public virtual long numinv
            {
                get
                {
                    return ((long)(StiReport.ChangeType(this["numinv"], typeof(long), true)));
                }
            }

            /// <summary>
            /// fecdoc, fecven and fechapago each unbox to System.DateTime, a value type. The
            /// converted result must therefore be a DateTime and cannot be left as null.
            /// </summary>
            public virtual DateTime fecdoc
            {
                get
                {
                    return ((System.DateTime)(StiReport.ChangeType(this["fecdoc"], typeof(System.DateTime), true)));
                }
            }

            public virtual DateTime fecven
            {
                get
                {
                    return ((System.DateTime)(StiReport.ChangeType(this["fecven"], typeof(System.DateTime), true)));
                }
            }

            /// <summary>
            /// Amount columns such as total, montoPagado and saldo use decimal. Sums of these
            /// values then keep exact base-10 cents, where double could drift; for example, 0.1 +
            /// 0.2 gives exactly 0.3 in decimal.
            /// </summary>
            public virtual decimal total
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this["total"], typeof(decimal), true)));
                }
            }

            public virtual string codpagFact
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["codpagFact"], typeof(string), true)));
                }
            }

            public virtual decimal montoPagado
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this["montoPagado"], typeof(decimal), true)));
                }
            }

            public virtual decimal saldo
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this["saldo"], typeof(decimal), true)));
                }
            }

            /// <summary>
            /// codpag is the numeric code of the row, while codpagFact above is read as a string.
            /// The two are separate columns and are not converted into one another here.
            /// </summary>
            public virtual int codpag
            {
                get
                {
                    return ((int)(StiReport.ChangeType(this["codpag"], typeof(int), true)));
                }
            }

            public virtual string nompag
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["nompag"], typeof(string), true)));
                }
            }

            public virtual string estado
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["estado"], typeof(string), true)));
                }
            }

            public virtual DateTime fechapago
            {
                get
                {
                    return ((System.DateTime)(StiReport.ChangeType(this["fechapago"], typeof(System.DateTime), true)));
                }
            }

            public virtual int idbanco
            {
                get
                {
                    return ((int)(StiReport.ChangeType(this["idbanco"], typeof(int), true)));
                }
            }

            public virtual string banco
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["banco"], typeof(string), true)));
                }
            }

            public virtual string comprobante
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["comprobante"], typeof(string), true)));
                }
            }

            public virtual int origen
            {
                get
                {
                    return ((int)(StiReport.ChangeType(this["origen"], typeof(int), true)));
                }
            }

            /// <summary>
            /// grupoPago is also exposed by the summary source under the same column name, so both
            /// sources carry the same grouping value.
            /// </summary>
            public virtual string grupoPago
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["grupoPago"], typeof(string), true)));
                }
            }
        }

        /// <summary>
        /// Single-column lookup on the CondicionPago source. Its query is filled in by
        /// GetCondicionPago_SqlCommand with CondPag joined into the text, so it returns nompag for
        /// that one code.
        /// </summary>
        public class CondicionPagoDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public CondicionPagoDataSource() : 
                    base("CONECCIONAPRIXUS", "CondicionPago", "CondicionPago", "", true, false, 30)
            {
                
            }

            public virtual string nompag
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["nompag"], typeof(string), true)));
                }
            }
        }

        /// <summary>
        /// Lookup accessor whose query is filled in by GetVendedores_SqlCommand using the Vendedor
        /// variable. Only nomven is exposed.
        /// </summary>
        public class VendedoresDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public VendedoresDataSource() : 
                    base("CONECCIONAPRIXUS", "Vendedores", "Vendedores", "", true, false, 30)
            {
                
            }

            public virtual string nomven
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["nomven"], typeof(string), true)));
                }
            }
        }

        /// <summary>
        /// Lookup accessor whose query is filled in by GetTipoDocto_SqlCommand, matching codsii to
        /// the tipoDoc variable. Only nomdoc is exposed.
        /// </summary>
        public class TipoDoctoDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public TipoDoctoDataSource() : 
                    base("CONECCIONAPRIXUS", "TipoDocto", "TipoDocto", "", true, false, 30)
            {
                
            }

            public virtual string nomdoc
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["nomdoc"], typeof(string), true)));
                }
            }
        }

        /// <summary>
        /// Lookup accessor whose query is filled in by GetCliente_SqlCommand, matching rutcte to
        /// the RutCte variable. Only nomcte is exposed.
        /// </summary>
        public class ClienteDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public ClienteDataSource() : 
                    base("CONECCIONAPRIXUS", "Cliente", "Cliente", "", true, false, 30)
            {
                
            }

            public virtual string nomcte
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["nomcte"], typeof(string), true)));
                }
            }
        }

        /// <summary>
        /// Second accessor over the same table as CondicionPagoDataSource. Its handler filters by
        /// FormaPagDoc instead of CondPag, so the two sources can return different nompag values in
        /// one report run.
        /// </summary>
        public class CondicionPagoDocDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public CondicionPagoDocDataSource() : 
                    base("CONECCIONAPRIXUS", "CondicionPagoDoc", "CondicionPagoDoc", "", true, false, 30)
            {
                                
            }

            public virtual string nompag
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["nompag"], typeof(string), true)));
                }
            }
        }

        /// <summary>
        /// Typed row accessor for sp_venInformeVentasFPago_Resumen. It exposes only grupoPago,
        /// montoPagado and orden, the three columns read from the summary result.
        /// </summary>
        public class sp_venInformeVentasFPago_ResumenDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public sp_venInformeVentasFPago_ResumenDataSource() : 
                    base("CONECCIONAPRIXUS", "sp_venInformeVentasFPago_Resumen", "sp_venInformeVentasFPago_Resumen", "", true, false, 30)
            {
                
            }

            public virtual string grupoPago
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["grupoPago"], typeof(string), true)));
                }
            }

            /// <summary>
            /// montoPagado uses decimal here as well, matching the detail source's column of the
            /// same name. Values from both sources can therefore be compared or added without any
            /// type conversion.
            /// </summary>
            public virtual decimal montoPagado
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this["montoPagado"], typeof(decimal), true)));
                }
            }

            /// <summary>
            /// orden is converted to int. Like every value-type property here, the cast unboxes the
            /// converted value and requires it to be a real int.
            /// </summary>
            public virtual int orden
            {
                get
                {
                    return ((int)(StiReport.ChangeType(this["orden"], typeof(int), true)));
                }
            }
        }
    }
}
