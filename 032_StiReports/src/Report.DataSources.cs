/*
 * Builds the SQL text and parameter values for the report's data sources, and declares a typed row
 * class for each of them. Each Get..._SqlCommand handler writes a command string into its source's
 * SqlCommand, so a source runs whatever its handler last wrote, with the report variables as they
 * stood at that moment. The customer, branch, seller, analysis and business unit lists each union
 * a fixed row with code 0 and an all-items label onto the table rows. datosfiltro turns the chosen
 * analisis and unineg codes back into display names. The nested ...DataSource classes expose each
 * result column as a property that reads the current row by column name and converts it to the
 * declared type.
 */
namespace StiReports
{
    using System;
    using System.Drawing.Drawing2D;
    using System.Drawing.Imaging;
    using System.Drawing.Printing;
    using Stimulsoft.Report;
    using Stimulsoft.Report.Dialogs;
    using Stimulsoft.Report.Components;

    public partial class Report : StiReport
    {
        /// <summary>
        /// Builds an execute call for sp_Registro_Sel with RutEmpresa as its only argument, passed
        /// as quoted text. Each single quote in the value is doubled before the value is placed
        /// between the quotes. So a value a'b becomes execute sp_Registro_Sel 'a''b', and the quote
        /// does not end the literal early. sender and e are not read.
        /// </summary>
        public void Getsp_Registro_Sel_SqlCommand(object sender, EventArgs e)
        {
            this.sp_Registro_Sel.SqlCommand = ("execute sp_Registro_Sel '" + this.ToString(this.RutEmpresa).Replace("'", "''") + "'");
        }
        /// <summary>
        /// Selects the branch row whose codsuc equals the codsuc variable, compared as quoted text,
        /// with quotes doubled as in Getsp_Registro_Sel_SqlCommand. When no branch matches, the
        /// source has no rows. With the 0 code of the '(TODAS)' choice, it matches only a branch
        /// stored with code 0.
        /// </summary>
        public void GetDatosSucursal_SqlCommand(object sender, EventArgs e)
        {
            this.DatosSucursal.SqlCommand = ("select codsuc,nomsuc from priSucursales where codsuc = '" + 
                this.ToString(this.codsuc).Replace("'", "''") + "'");
        }

        public void GetconCtacte_SqlCommand(object sender, EventArgs e)
        {
            this.conCtacte.SqlCommand = 
                "SELECT 0 AS rutcte,'(TODOS)' AS nomcte\r\n" +
                "UNION\r\n" +
                "SELECT  DISTINCT   conCtacte.rutcte, LTRIM(conCtacte.nomcte) as nomcte\r\n" +
                "\tFROM         conCtacte INNER JOIN\r\n" +
                "\tcotNotaPedido ON conCtacte.rutcte = cotNotaPedido.cliente\r\n" +
                "ORDER BY nomcte\r\n";
        }

        /// <summary>
        /// Branch list with an extra choice of code 0 named '(TODAS)'. UNION removes duplicate
        /// rows. With no ORDER BY, the database decides the row order, so the extra row is not
        /// guaranteed to come first.
        /// </summary>
        public void GetpriSucursales_SqlCommand(object sender, EventArgs e)
        {
            this.priSucursales.SqlCommand = 
                "SELECT 0 AS codsuc,'(TODAS)' as nomsuc \r\n" +
                "UNION\r\n" +
                "\tselect codsuc,nomsuc from priSucursales";
        }

        public void GetvenVendedores_SqlCommand(object sender, EventArgs e)
        {
            this.venVendedores.SqlCommand = 
                "SELECT 0 as codven, '(TODOS)' as nomven\r\n" +
                "UNION\r\n" +
                "select codven,nomven from venVendedores";
        }

        /// <summary>
        /// Analysis code list limited to rows with tipoanalisis=1, the same filter datosfiltro
        /// applies when it looks up a name. The 'TODAS' row is selected FROM [conAnalisis], so it
        /// is produced once per table row and folded into one row by UNION. If conAnalisis has no
        /// rows at all, the 'TODAS' choice is absent too.
        /// </summary>
        public void GetConAnalisis_SqlCommand(object sender, EventArgs e)
        {
            this.ConAnalisis.SqlCommand = "SELECT 0 as [codigoAnalisis]  ,'TODAS' AS [descripcion] FROM [conAnalisis] " +
                "\r\nUNION\r\n" + 
                "SELECT [codigoAnalisis]  ,[descripcion] FROM [conAnalisis] " +
                "WHERE tipoanalisis=1\r\n";
        }


        public void GetConUnidadNegocio_SqlCommand(object sender, EventArgs e)
        {
            this.ConUnidadNegocio.SqlCommand = "SELECT 0 as [idUniNeg]  ,'TODOS' AS [descripcion] " +
                "\r\nUNION\r\n" +
                "SELECT [idUniNeg]  ,[descripcion] FROM [conUnidadNegocio] ";
        }

        public void Getdatosfiltro_SqlCommand(object sender, EventArgs e)
        {
            datosfiltroDataSource source = this.datosfiltro;
            // The five pieces alternate between fixed SQL and the two quoted values, with single
            // quotes doubled as in the other handlers. With analisis 5 and unineg 2, the joined
            // text holds where codigoAnalisis='5' AND tipoanalisis=1 and, further on, where
            // idUniNeg='2'. Each subquery must return at most one row, because SQL Server rejects
            // a scalar subquery that yields several.
            string[] values = new string[] { "SELECT COALESCE((SELECT descripcion \r\n" +
"FROM conAnalisis\r\n" +
"where codigoAnalisis='", 
this.ToString(this.analisis).Replace("'", "''"), 
"' AND tipoanalisis=1),'TODOS') as nomanalisis\r\n" + 
 ",COALESCE((SELECT [descripcion]    \r\n" +
"FROM [conUnidadNegocio]\r\n" +
"where idUniNeg='",
this.ToString(this.unineg).Replace("'", "''"),
"'),'TODOS') as nomunineg\r\n" };



            // string.Concat joins the pieces with no separator. So the spaces and line breaks
            // inside the fixed pieces are what keep the SQL keywords apart.
            source.SqlCommand = string.Concat(values);
        }


        public void Getsp_venMargenVentas_SqlCommand(object sender, EventArgs e)
        {
            this.sp_venMargenVentas.SqlCommand = 
                "execute sp_venMargenVentas @fecini,@fecfin,@codloci,@codlocf,@codveni,@codvenf,@codbusi" +
                ",@codbusf,@famini,@famfin,@subini,@subfin,@ctaini,@ctafin";
            // Each name looked up in Parameters relies on a parameter of that name being defined
            // on the source, because this method only assigns ParameterValue. The names in
            // SqlCommand and in these lookups have to stay in step.
            this.sp_venMargenVentas.Parameters["@fecini"].ParameterValue = FecIni;
            this.sp_venMargenVentas.Parameters["@fecfin"].ParameterValue = FecFin;
            this.sp_venMargenVentas.Parameters["@codloci"].ParameterValue = 0;
            // The end bounds differ by pair. The codloc and codven pairs end at 999, codbus, fam
            // and sub end at a run of nine Z characters, and cta ends at 99999999. Each pair
            // starts at 0.
            this.sp_venMargenVentas.Parameters["@codlocf"].ParameterValue = 999;
            this.sp_venMargenVentas.Parameters["@codveni"].ParameterValue = 0;
            this.sp_venMargenVentas.Parameters["@codvenf"].ParameterValue = 999;
            this.sp_venMargenVentas.Parameters["@codbusi"].ParameterValue = 0;
            this.sp_venMargenVentas.Parameters["@codbusf"].ParameterValue = "ZZZZZZZZZ";
            this.sp_venMargenVentas.Parameters["@famini"].ParameterValue = 0;
            this.sp_venMargenVentas.Parameters["@famfin"].ParameterValue = "ZZZZZZZZZ";
            this.sp_venMargenVentas.Parameters["@subini"].ParameterValue = 0;
            this.sp_venMargenVentas.Parameters["@subfin"].ParameterValue = "ZZZZZZZZZ";
            this.sp_venMargenVentas.Parameters["@ctaini"].ParameterValue = 0;
            this.sp_venMargenVentas.Parameters["@ctafin"].ParameterValue = 99999999;
        }

        /// <summary>
        /// Typed view of the rows returned by sp_Registro_Sel. Each property reads the current
        /// row's column by the exact name given to the indexer and converts it with
        /// StiReport.ChangeType to the declared type. A column renamed in the procedure's result
        /// therefore has to be renamed in the indexer string too.
        /// </summary>
        public class sp_Registro_SelDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            /// <summary>
            /// The base call binds the source to the named connection and gives it the same name in
            /// both name positions. Every nested source below repeats this pattern with its own
            /// name.
            /// </summary>
            public sp_Registro_SelDataSource() :
                    base("CONECCIONAPRIXUS", "sp_Registro_Sel", "sp_Registro_Sel",
                    "", true, false, 300) { }
            /// <summary>
            /// int columns such as idcomuna and regemp go through the same ChangeType call as the
            /// text columns; only the requested type differs.
            /// </summary>
            public virtual int idcomuna
            {
                get
                {
                    return (int)StiReport.ChangeType(this["idcomuna"], typeof(int), true);
                }
                
            }
            public virtual string empresa
            {
                get
                {
                    return (string)StiReport.ChangeType(this["empresa"], typeof(string), true);
                }
                
            }
            public virtual int rutemp
            {
                get
                {
                    return (int)StiReport.ChangeType(this["rutemp"], typeof(int), true);
                }
                
            }
            public virtual string digemp
            {
                get
                {
                    return (string)StiReport.ChangeType(this["digemp"], typeof(string), true);
                }
                
            }
            
            public virtual string diremp
            {
                get
                {
                    return (string)StiReport.ChangeType(this["diremp"], typeof(string), true);
                }
                
            }
            public virtual int regemp
            {
                get
                {
                    return (int)StiReport.ChangeType(this["regemp"], typeof(int), true);
                }
                
            }
            public virtual string ciudad
            {
                get
                {
                    return (string)StiReport.ChangeType(this["ciudad"], typeof(string), true);
                }
                
            }
            public virtual string fonemp1
            {
                get
                {
                    return (string)StiReport.ChangeType(this["fonemp1"], typeof(string), true);
                }
                
            }
            public virtual string faxemp1
            {
                get
                {
                    return (string)StiReport.ChangeType(this["faxemp1"], typeof(string), true);
                }
                
            }
            public virtual string emaemp
            {
                get
                {
                    return (string)StiReport.ChangeType(this["emaemp"], typeof(string), true);
                }
                
            }
            public virtual string giremp
            {
                get
                {
                    return (string)StiReport.ChangeType(this["giremp"], typeof(string), true);
                }
                
            }
            public virtual string Comuna
            {
                get
                {
                    return (string)StiReport.ChangeType(this["Comuna"], typeof(string), true);
                }
                
            }
            /// <summary>
            /// imagen1 is requested as a raw byte array. It is converted like the other columns and
            /// not interpreted here.
            /// </summary>
            public virtual byte[] imagen1
            {
                get
                {
                    return (byte[])StiReport.ChangeType(this["imagen1"], typeof(byte[]), true);
                }
                
            }
        }
        
        /// <summary>
        /// Typed row of DatosSucursal, the branch chosen by codsuc. codsuc is read as long here, as
        /// it is in the branch list.
        /// </summary>
        public class DatosSucursalDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
                public DatosSucursalDataSource() : 
                        base("CONECCIONAPRIXUS", "DatosSucursal", "DatosSucursal", 
                        "", true, false, 300) { }
            public virtual string nomsuc
            {
                get
                {
                    return (string)StiReport.ChangeType(this["nomsuc"], typeof(string), true);
                }
                
            }
            public virtual long codsuc
            {
                get
                {
                    return (long)StiReport.ChangeType(this["codsuc"], typeof(long), true);
                }
                
            }
        }
        
        public class conCtacteDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
                public conCtacteDataSource() : 
                        base("CONECCIONAPRIXUS", "conCtacte", "conCtacte", 
                        "", true, false, 300) { }
            public virtual string rutcte
            {
                get
                {
                    return (string)StiReport.ChangeType(this["rutcte"], typeof(string), true);
                }
                
            }
            public virtual string digcte
            {
                get
                {
                    return (string)StiReport.ChangeType(this["digcte"], typeof(string), true);
                }
                
            }
            public virtual string nomcte
            {
                get
                {
                    return (string)StiReport.ChangeType(this["nomcte"], typeof(string), true);
                }
                
            }
        }
        
        /// <summary>
        /// Rows of the branch list, including the codsuc 0 '(TODAS)' choice. codsuc is read as
        /// long, and nomsuc as text.
        /// </summary>
        public class priSucursalesDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
                public priSucursalesDataSource() : 
                        base("CONECCIONAPRIXUS", "priSucursales", "priSucursales", 
                        "", true, false, 300) { }
            public virtual long codsuc
            {
                get
                {
                    return (long)StiReport.ChangeType(this["codsuc"], typeof(long), true);
                }
                
            }
            public virtual string nomsuc
            {
                get
                {
                    return (string)StiReport.ChangeType(this["nomsuc"], typeof(string), true);
                }
                
            }
        }
        
        public class venVendedoresDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
                public venVendedoresDataSource() : 
                        base("CONECCIONAPRIXUS", "venVendedores", "venVendedores", 
                        "", true, false, 300) { }
            public virtual long codven
            {
                get
                {
                    return (long)StiReport.ChangeType(this["codven"], typeof(long), true);
                }
                
            }
            public virtual string nomven
            {
                get
                {
                    return (string)StiReport.ChangeType(this["nomven"], typeof(string), true);
                }
                
            }
        }
        
        /// <summary>
        /// Rows of the analysis list. A codigoAnalisis of 0 is the 'TODAS' row added by the union,
        /// not a table row.
        /// </summary>
        public class ConAnalisisDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
                public ConAnalisisDataSource() : 
                        base("CONECCIONAPRIXUS", "ConAnalisis", "ConAnalisis", 
                        "", true, false, 300) { }
            public virtual int codigoAnalisis
            {
                get
                {
                    return (int)StiReport.ChangeType(this["codigoAnalisis"], typeof(int), true);
                }
                
            }
            public virtual string descripcion
            {
                get
                {
                    return (string)StiReport.ChangeType(this["descripcion"], typeof(string), true);
                }
                
            }
        }
        
        public class ConUnidadNegocioDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
                public ConUnidadNegocioDataSource() : 
                        base("CONECCIONAPRIXUS", "ConUnidadNegocio", "ConUnidadNegocio", 
                        "", true, false, 300) { }
            public virtual int idUniNeg
            {
                get
                {
                    return (int)StiReport.ChangeType(this["idUniNeg"], typeof(int), true);
                }
                
            }
            public virtual string descripcion
            {
                get
                {
                    return (string)StiReport.ChangeType(this["descripcion"], typeof(string), true);
                }
                
            }
        }
        
        public class datosfiltroDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
                public datosfiltroDataSource() : 
                        base("CONECCIONAPRIXUS", "datosfiltro", "datosfiltro", 
                        "", true, false, 300) { }
            public virtual string nomanalisis
            {
                get
                {
                    return (string)StiReport.ChangeType(this["nomanalisis"], typeof(string), true);
                }
                
            }
            public virtual string nomunineg
            {
                get
                {
                    return (string)StiReport.ChangeType(this["nomunineg"], typeof(string), true);
                }
                
            }
        }
        
        /// <summary>
        /// Typed row of the sp_venMargenVentas result, with one property per column the procedure
        /// returns. Each getter converts by column name, in the same way as the sources above.
        /// </summary>
        public class sp_venMargenVentasDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
                public sp_venMargenVentasDataSource() : 
                        base("CONECCIONAPRIXUS", "sp_venMargenVentas", "sp_venMargenVentas", 
                        "", true, false, 300) { }
            public virtual int coddoc
            {
                get
                {
                    return (int)StiReport.ChangeType(this["coddoc"], typeof(int), true);
                }
                
            }
            public virtual int grudoc
            {
                get
                {
                    return (int)StiReport.ChangeType(this["grudoc"], typeof(int), true);
                }
                
            }
            /// <summary>
            /// numinv is read as long, while coddoc, grudoc and numlin are int. The requested type
            /// decides what ChangeType has to produce from the stored value.
            /// </summary>
            public virtual long numinv
            {
                get
                {
                    return (long)StiReport.ChangeType(this["numinv"], typeof(long), true);
                }
                
            }
            /// <summary>
            /// fecdoc and the other DateTime columns (fecent, fechacosto, fecing and fecmod) use
            /// the same ChangeType call. No date arithmetic or formatting happens in this class.
            /// </summary>
            public virtual DateTime fecdoc
            {
                get
                {
                    return (DateTime)StiReport.ChangeType(this["fecdoc"], typeof(DateTime), true);
                }
                
            }
            public virtual int numlin
            {
                get
                {
                    return (int)StiReport.ChangeType(this["numlin"], typeof(int), true);
                }
                
            }
            public virtual string codfam
            {
                get
                {
                    return (string)StiReport.ChangeType(this["codfam"], typeof(string), true);
                }
                
            }
            public virtual string codsub
            {
                get
                {
                    return (string)StiReport.ChangeType(this["codsub"], typeof(string), true);
                }
                
            }
            public virtual string codart
            {
                get
                {
                    return (string)StiReport.ChangeType(this["codart"], typeof(string), true);
                }
                
            }
            public virtual string codbus
            {
                get
                {
                    return (string)StiReport.ChangeType(this["codbus"], typeof(string), true);
                }
                
            }
            public virtual string nomart
            {
                get
                {
                    return (string)StiReport.ChangeType(this["nomart"], typeof(string), true);
                }
                
            }
            public virtual int coduni
            {
                get
                {
                    return (int)StiReport.ChangeType(this["coduni"], typeof(int), true);
                }
                
            }
            /// <summary>
            /// cantidad and the price, cost and discount columns are read as decimal. This keeps
            /// amounts exact in base ten, where a double would round them in binary.
            /// </summary>
            public virtual decimal cantidad
            {
                get
                {
                    return (decimal)StiReport.ChangeType(this["cantidad"], typeof(decimal), true);
                }
                
            }
            public virtual decimal salcan
            {
                get
                {
                    return (decimal)StiReport.ChangeType(this["salcan"], typeof(decimal), true);
                }
                
            }
            public virtual int unialt
            {
                get
                {
                    return (int)StiReport.ChangeType(this["unialt"], typeof(int), true);
                }
                
            }
            public virtual decimal canalt
            {
                get
                {
                    return (decimal)StiReport.ChangeType(this["canalt"], typeof(decimal), true);
                }
                
            }
            public virtual decimal preuni
            {
                get
                {
                    return (decimal)StiReport.ChangeType(this["preuni"], typeof(decimal), true);
                }
                
            }
            public virtual decimal preuniadi
            {
                get
                {
                    return (decimal)StiReport.ChangeType(this["preuniadi"], typeof(decimal), true);
                }
                
            }
            public virtual decimal pretot
            {
                get
                {
                    return (decimal)StiReport.ChangeType(this["pretot"], typeof(decimal), true);
                }
                
            }
            public virtual decimal pretotadi
            {
                get
                {
                    return (decimal)StiReport.ChangeType(this["pretotadi"], typeof(decimal), true);
                }
                
            }
            public virtual int codbod
            {
                get
                {
                    return (int)StiReport.ChangeType(this["codbod"], typeof(int), true);
                }
                
            }
            public virtual int boddes
            {
                get
                {
                    return (int)StiReport.ChangeType(this["boddes"], typeof(int), true);
                }
                
            }
            public virtual string glolin
            {
                get
                {
                    return (string)StiReport.ChangeType(this["glolin"], typeof(string), true);
                }
                
            }
            public virtual decimal costo
            {
                get
                {
                    return (decimal)StiReport.ChangeType(this["costo"], typeof(decimal), true);
                }
                
            }
            public virtual DateTime fecent
            {
                get
                {
                    return (DateTime)StiReport.ChangeType(this["fecent"], typeof(DateTime), true);
                }
                
            }
            public virtual int numlinorden
            {
                get
                {
                    return (int)StiReport.ChangeType(this["numlinorden"], typeof(int), true);
                }
                
            }
            public virtual int estado
            {
                get
                {
                    return (int)StiReport.ChangeType(this["estado"], typeof(int), true);
                }
                
            }
            public virtual int codloc
            {
                get
                {
                    return (int)StiReport.ChangeType(this["codloc"], typeof(int), true);
                }
                
            }
            public virtual decimal porcdescuento
            {
                get
                {
                    return (decimal)StiReport.ChangeType(this["porcdescuento"], typeof(decimal), true);
                }
                
            }
            public virtual decimal descuento
            {
                get
                {
                    return (decimal)StiReport.ChangeType(this["descuento"], typeof(decimal), true);
                }
                
            }
            public virtual decimal porcadicional
            {
                get
                {
                    return (decimal)StiReport.ChangeType(this["porcadicional"], typeof(decimal), true);
                }
                
            }
            public virtual decimal adicional
            {
                get
                {
                    return (decimal)StiReport.ChangeType(this["adicional"], typeof(decimal), true);
                }
                
            }
            public virtual int codcen
            {
                get
                {
                    return (int)StiReport.ChangeType(this["codcen"], typeof(int), true);
                }
                
            }
            public virtual int codana
            {
                get
                {
                    return (int)StiReport.ChangeType(this["codana"], typeof(int), true);
                }
                
            }
            public virtual int tip_impadi
            {
                get
                {
                    return (int)StiReport.ChangeType(this["tip_impadi"], typeof(int), true);
                }
                
            }
            public virtual decimal costoRef
            {
                get
                {
                    return (decimal)StiReport.ChangeType(this["costoRef"], typeof(decimal), true);
                }
                
            }
            public virtual decimal saldoGral
            {
                get
                {
                    return (decimal)StiReport.ChangeType(this["saldoGral"], typeof(decimal), true);
                }
                
            }
            public virtual decimal stockGral
            {
                get
                {
                    return (decimal)StiReport.ChangeType(this["stockGral"], typeof(decimal), true);
                }
                
            }
            public virtual decimal preunibruto
            {
                get
                {
                    return (decimal)StiReport.ChangeType(this["preunibruto"], typeof(decimal), true);
                }
                
            }
            public virtual DateTime fechacosto
            {
                get
                {
                    return (DateTime)StiReport.ChangeType(this["fechacosto"], typeof(DateTime), true);
                }
                
            }
            /// <summary>
            /// np is read as long, like numinv, so values beyond the int range are kept.
            /// </summary>
            public virtual long np
            {
                get
                {
                    return (long)StiReport.ChangeType(this["np"], typeof(long), true);
                }
                
            }
            public virtual string loging
            {
                get
                {
                    return (string)StiReport.ChangeType(this["loging"], typeof(string), true);
                }
                
            }
            public virtual DateTime fecing
            {
                get
                {
                    return (DateTime)StiReport.ChangeType(this["fecing"], typeof(DateTime), true);
                }
                
            }
            public virtual string logmod
            {
                get
                {
                    return (string)StiReport.ChangeType(this["logmod"], typeof(string), true);
                }
                
            }
            public virtual DateTime fecmod
            {
                get
                {
                    return (DateTime)StiReport.ChangeType(this["fecmod"], typeof(DateTime), true);
                }
                
            }
            public virtual string nomfam

            {
                get
                {
                    return (string)StiReport.ChangeType(this["nomfam"], typeof(string), true);
                }
                
            }
            public virtual string nomsub

            {
                get
                {
                    return (string)StiReport.ChangeType(this["nomsub"], typeof(string), true);
                }
                
            }
            public virtual string nomdoc

            {
                get
                {
                    return (string)StiReport.ChangeType(this["nomdoc"], typeof(string), true);
                }
                
            }
            public virtual string alias_doc

            {
                get
                {
                    return (string)StiReport.ChangeType(this["alias_doc"], typeof(string), true);
                }
                
            }
            public virtual decimal precioventa

            {
                get
                {
                    return (decimal)StiReport.ChangeType(this["precioventa"], typeof(decimal), true);
                }
                
            }
            public virtual decimal totalcosto

            {
                get
                {
                    return (decimal)StiReport.ChangeType(this["totalcosto"], typeof(decimal), true);
                }
                
            }
            /// <summary>
            /// MARGEN, porcMargen1 and porcMargen2 are read as the procedure delivers them; no
            /// margin is computed in this class.
            /// </summary>
            public virtual decimal MARGEN

            {
                get
                {
                    return (decimal)StiReport.ChangeType(this["MARGEN"], typeof(decimal), true);
                }
                
            }
            public virtual string codbar

            {
                get
                {
                    return (string)StiReport.ChangeType(this["codbar"], typeof(string), true);
                }
                
            }
            /// <summary>
            /// codven is text in this source, while the seller list reads codven as long. Comparing
            /// the two therefore needs a conversion on one side.
            /// </summary>
            public virtual string codven

            {
                get
                {
                    return (string)StiReport.ChangeType(this["codven"], typeof(string), true);
                }
                
            }
            public virtual string nomven

            {
                get
                {
                    return (string)StiReport.ChangeType(this["nomven"], typeof(string), true);
                }
                
            }
            /// <summary>
            /// codVenVale and nomVenVale come from their own columns, separate from codven and
            /// nomven, with the code read as int.
            /// </summary>
            public virtual int codVenVale

            {
                get
                {
                    return (int)StiReport.ChangeType(this["codVenVale"], typeof(int), true);
                }
                
            }
            public virtual string nomVenVale

            {
                get
                {
                    return (string)StiReport.ChangeType(this["nomVenVale"], typeof(string), true);
                }
                
            }
            public virtual decimal porcMargen1

            {
                get
                {
                    return (decimal)StiReport.ChangeType(this["porcMargen1"], typeof(decimal), true);
                }
                
            }
            public virtual decimal porcMargen2

            {
                get
                {
                    return (decimal)StiReport.ChangeType(this["porcMargen2"], typeof(decimal), true);
                }
                
            }
        }

    }
}
