/*
 * Builds the SQL text for the report's data sources and exposes their result columns as typed
 * properties. Each of the nine handler methods assigns SqlCommand on one source. Five of them
 * produce fixed lookup lists whose extra first row carries code 0 as the "all" choice. The other
 * four splice report variables such as RutEmpresa, codsuc, analisis, unineg and Cliente into the
 * text. The statistics handler also fills named @ parameters, so it has to run before that source
 * is queried; the nested StiSqlSource subclasses then read each column by name and convert it to
 * the declared .NET type.
 */
using System;
using Stimulsoft.Controls;
using Stimulsoft.Report;
using Stimulsoft.Report.Dialogs;
using Stimulsoft.Report.Components;

namespace StiReports
{
    public partial class Report : Stimulsoft.Report.StiReport
    {
        /// <summary>
        /// Rebuilds the company-record call from RutEmpresa each time it fires; that value is the
        /// only part of the text that varies.
        /// </summary>
        public void Getsp_Registro_Sel_SqlCommand(object sender, System.EventArgs e)
        {
            // The value is wrapped in single quotes as a SQL literal, and any quote inside it is
            // doubled so it stays within the literal: ab'c becomes 'ab''c'. A null RutEmpresa is
            // replaced by an empty string before conversion.
            this.sp_Registro_Sel.SqlCommand = "execute sp_Registro_Sel '" + ToString(RutEmpresa ?? "").Replace("'", "''") + "'";
        }

        /// <summary>
        /// Filters branches by codsuc, which is written into the text unquoted; the same variable
        /// is also passed to the statistics call further down.
        /// </summary>
        public void GetDatosSucursal_SqlCommand(object sender, System.EventArgs e)
        {
            this.DatosSucursal.SqlCommand = "select codsuc,nomsuc from priSucursales where codsuc = " + ToString(codsuc);
        }

        public void GetconCtacte_SqlCommand(object sender, System.EventArgs e)
        {
            this.conCtacte.SqlCommand = "SELECT 0 AS rutcte,'(TODOS)' AS nomcte\r\nUNION\r\nSELECT  DISTINCT   conCtacte.rutcte, LTRIM(conCtacte.nomcte) as nomcte\r\n\tFROM         conCtacte INNER JOIN\r\n\tcotNotaPedido ON conCtacte.rutcte = cotNotaPedido.cliente\r\nORDER BY nomcte\r\n";
        }

        public void GetpriSucursales_SqlCommand(object sender, System.EventArgs e)
        {
            // Same pattern for branches: code 0 labelled '(TODAS)' followed by every row of
            // priSucursales. There is no ORDER BY, so the row order is left to the server.
            this.priSucursales.SqlCommand = "SELECT 0 AS codsuc,'(TODAS)' as nomsuc \r\nUNION\r\n\tselect codsuc,nomsuc from priSucursales";
        }

        public void GetvenVendedores_SqlCommand(object sender, System.EventArgs e)
        {
            this.venVendedores.SqlCommand = "SELECT 0 as codven, '(TODOS)' as nomven\r\nUNION\r\nselect codven,nomven from venVendedores";
        }

        public void GetConAnalisis_SqlCommand(object sender, System.EventArgs e)
        {
            // Unlike the other lists, the 0/'TODAS' row is selected FROM conAnalisis, so it is
            // produced once per table row and UNION collapses the copies to one. If conAnalisis is
            // empty, the list has no 'TODAS' row at all. Only analyses with tipoanalisis=1 are
            // listed, the same subset datosfiltro looks up.
            this.ConAnalisis.SqlCommand = "SELECT 0 as [codigoAnalisis]  ,'TODAS' AS [descripcion] FROM [conAnalisis] \r\nUNION\r\nSELECT [codigoAnalisis]  ,[descripcion] FROM [conAnalisis] WHERE tipoanalisis=1\r\n";
        }

        public void GetConUnidadNegocio_SqlCommand(object sender, System.EventArgs e)
        {
            this.ConUnidadNegocio.SqlCommand = "SELECT 0 as [idUniNeg]  ,'TODOS' AS [descripcion] \r\nUNION\r\nSELECT [idUniNeg]  ,[descripcion] FROM [conUnidadNegocio] ";
        }

        /// <summary>
        /// Turns the chosen filter codes into display names, returned as one row with three
        /// columns.
        /// </summary>
        public void Getdatosfiltro_SqlCommand(object sender, System.EventArgs e)
        {
            this.datosfiltro.SqlCommand = "SELECT COALESCE((SELECT descripcion \r\n" +
            "FROM conAnalisis\r\nwhere codigoAnalisis=" + 
            ToString(analisis) +
            " AND tipoanalisis=1),'TODOS') as nomanalisis\r\n,COALESCE((SELECT [descripcion]    \r\nFROM [conUnidadNegocio]\r\nwhere idUniNeg=" +
            ToString(unineg) +
            "),'TODOS') as nomunineg\r\n,COALESCE((SELECT [nomcte]    \r\n\tFROM [conctacte]\r\n\twhere rutcte=" +
            ToString(Cliente) + " AND rutcte > 0),'TODOS') as nomcliente\r\n";
        }

        /// <summary>
        /// Builds the call to sp_venEstadisticas and sets its parameter values. Arguments are
        /// positional, so their order in the text must follow the procedure's parameter order.
        /// </summary>
        public void Getsp_venEstadistica_Analisis_SqlCommand(object sender, System.EventArgs e)
        {
            // analisis, unineg, codsuc, Cliente, talla and color are written into the text as
            // literal values. The dates and the code ranges are left as @ names, which get their
            // values from the Parameters collection set below. The trailing empty string adds
            // nothing to the command.
            this.sp_venEstadistica_Analisis.SqlCommand = "execute sp_venEstadisticas " + ToString(analisis) + "," + ToString(unineg) + "," + ToString(codsuc) + ",@fecini,@fecfin," + ToString(Cliente) + ",\r\n@codfamini,@codfamfin,@codsubini,@codsubfin,@codbusini,@codbusfin," + ToString(talla) + "," + ToString(color) + "";
            this.sp_venEstadistica_Analisis.Parameters["@analisis"].ParameterValue = 0;
            // The date range comes from FecIni and FecFin as parameter values rather than being
            // spliced into the text.
            this.sp_venEstadistica_Analisis.Parameters["@fecini"].ParameterValue = FecIni;
            this.sp_venEstadistica_Analisis.Parameters["@fecfin"].ParameterValue = FecFin;
            this.sp_venEstadistica_Analisis.Parameters["@codloc"].ParameterValue = 0;
            // The family, subfamily and codbus ranges are fixed at "0" to "Z" on every run, so no
            // report variable narrows them here.
            this.sp_venEstadistica_Analisis.Parameters["@codfamini"].ParameterValue = "0";
            this.sp_venEstadistica_Analisis.Parameters["@codfamfin"].ParameterValue = "Z";
            this.sp_venEstadistica_Analisis.Parameters["@codsubini"].ParameterValue = "0";
            this.sp_venEstadistica_Analisis.Parameters["@codsubfin"].ParameterValue = "Z";
            this.sp_venEstadistica_Analisis.Parameters["@codbusini"].ParameterValue = "0";
            this.sp_venEstadistica_Analisis.Parameters["@codbusfin"].ParameterValue = "Z";
        }

        /// <summary>
        /// Typed view of the sp_Registro_Sel result, holding one company record's fields and its
        /// image.
        /// </summary>
        public class sp_Registro_SelDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            /// <summary>
            /// Binds to the connection named CONECCIONAPRIXUS with an empty command text. The text
            /// is supplied later through SqlCommand, as the handlers above do for each source.
            /// </summary>
            public sp_Registro_SelDataSource() : base("CONECCIONAPRIXUS", "sp_Registro_Sel", "sp_Registro_Sel", "", true, false, 30)
            {
            }

            /// <summary>
            /// Every column property follows this shape: it reads the current row's value by column
            /// name through the indexer and converts it to the property's type with
            /// StiReport.ChangeType.
            /// </summary>
            public virtual int idcomuna
            {
                get { return ((int)(StiReport.ChangeType(this["idcomuna"], typeof(int), true))); }
            }

            public virtual string empresa
            {
                get { return ((string)(StiReport.ChangeType(this["empresa"], typeof(string), true))); }
            }

            public virtual int rutemp
            {
                get { return ((int)(StiReport.ChangeType(this["rutemp"], typeof(int), true))); }
            }

            public virtual string digemp
            {
                get { return ((string)(StiReport.ChangeType(this["digemp"], typeof(string), true))); }
            }

            public virtual string diremp
            {
                get { return ((string)(StiReport.ChangeType(this["diremp"], typeof(string), true))); }
            }

            public virtual int regemp
            {
                get { return ((int)(StiReport.ChangeType(this["regemp"], typeof(int), true))); }
            }

            public virtual string ciudad
            {
                get { return ((string)(StiReport.ChangeType(this["ciudad"], typeof(string), true))); }
            }

            public virtual string fonemp1
            {
                get { return ((string)(StiReport.ChangeType(this["fonemp1"], typeof(string), true))); }
            }

            public virtual string faxemp1
            {
                get { return ((string)(StiReport.ChangeType(this["faxemp1"], typeof(string), true))); }
            }

            public virtual string emaemp
            {
                get { return ((string)(StiReport.ChangeType(this["emaemp"], typeof(string), true))); }
            }

            public virtual string giremp
            {
                get { return ((string)(StiReport.ChangeType(this["giremp"], typeof(string), true))); }
            }

            public virtual string Comuna
            {
                get { return ((string)(StiReport.ChangeType(this["Comuna"], typeof(string), true))); }
            }

            /// <summary>
            /// The image column comes back as a byte array, with no decoding done here.
            /// </summary>
            public virtual byte[] imagen1
            {
                get { return ((byte[])(StiReport.ChangeType(this["imagen1"], typeof(byte[]), true))); }
            }
        }

        /// <summary>
        /// Row shape of the DatosSucursal query: the branch name and code that
        /// GetDatosSucursal_SqlCommand selects.
        /// </summary>
        public class DatosSucursalDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public DatosSucursalDataSource() : base("CONECCIONAPRIXUS", "DatosSucursal", "DatosSucursal", "", true, false, 30)
            {
            }

            public virtual string nomsuc
            {
                get { return ((string)(StiReport.ChangeType(this["nomsuc"], typeof(string), true))); }
            }

            /// <summary>
            /// codsuc is read as long here and in priSucursalesDataSource, so both sources convert
            /// the code the same way.
            /// </summary>
            public virtual long codsuc
            {
                get { return ((long)(StiReport.ChangeType(this["codsuc"], typeof(long), true))); }
            }
        }

        /// <summary>
        /// Columns for the customer list. rutcte is exposed as a string here, while the statistics
        /// source reads its own rutcte as int.
        /// </summary>
        public class conCtacteDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public conCtacteDataSource() : base("CONECCIONAPRIXUS", "conCtacte", "conCtacte", "", true, false, 30)
            {
            }

            public virtual string rutcte
            {
                get { return ((string)(StiReport.ChangeType(this["rutcte"], typeof(string), true))); }
            }

            public virtual string digcte
            {
                get { return ((string)(StiReport.ChangeType(this["digcte"], typeof(string), true))); }
            }

            public virtual string nomcte
            {
                get { return ((string)(StiReport.ChangeType(this["nomcte"], typeof(string), true))); }
            }
        }

        /// <summary>
        /// Branch list row; codsuc 0 is the '(TODAS)' entry added by its query.
        /// </summary>
        public class priSucursalesDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public priSucursalesDataSource() : base("CONECCIONAPRIXUS", "priSucursales", "priSucursales", "", true, false, 30)
            {
            }

            public virtual long codsuc
            {
                get { return ((long)(StiReport.ChangeType(this["codsuc"], typeof(long), true))); }
            }

            public virtual string nomsuc
            {
                get { return ((string)(StiReport.ChangeType(this["nomsuc"], typeof(string), true))); }
            }
        }

        public class venVendedoresDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public venVendedoresDataSource() : base("CONECCIONAPRIXUS", "venVendedores", "venVendedores", "", true, false, 30)
            {
            }

            public virtual long codven
            {
                get { return ((long)(StiReport.ChangeType(this["codven"], typeof(long), true))); }
            }

            public virtual string nomven
            {
                get { return ((string)(StiReport.ChangeType(this["nomven"], typeof(string), true))); }
            }
        }

        /// <summary>
        /// Analysis list row; codigoAnalisis 0 is the 'TODAS' entry, present only while conAnalisis
        /// has rows.
        /// </summary>
        public class ConAnalisisDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public ConAnalisisDataSource() : base("CONECCIONAPRIXUS", "ConAnalisis", "ConAnalisis", "", true, false, 30)
            {
            }

            public virtual int codigoAnalisis
            {
                get { return ((int)(StiReport.ChangeType(this["codigoAnalisis"], typeof(int), true))); }
            }

            public virtual string descripcion
            {
                get { return ((string)(StiReport.ChangeType(this["descripcion"], typeof(string), true))); }
            }
        }

        public class ConUnidadNegocioDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public ConUnidadNegocioDataSource() : base("CONECCIONAPRIXUS", "ConUnidadNegocio", "ConUnidadNegocio", "", true, false, 30)
            {
            }

            public virtual int idUniNeg
            {
                get { return ((int)(StiReport.ChangeType(this["idUniNeg"], typeof(int), true))); }
            }

            public virtual string descripcion
            {
                get { return ((string)(StiReport.ChangeType(this["descripcion"], typeof(string), true))); }
            }
        }

        public class datosfiltroDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public datosfiltroDataSource() : base("CONECCIONAPRIXUS", "datosfiltro", "datosfiltro", "", true, false, 30)
            {
            }

            public virtual string nomanalisis
            {
                get { return ((string)(StiReport.ChangeType(this["nomanalisis"], typeof(string), true))); }
            }

            public virtual string nomunineg
            {
                get { return ((string)(StiReport.ChangeType(this["nomunineg"], typeof(string), true))); }
            }

            public virtual string nomcliente
            {
                get { return ((string)(StiReport.ChangeType(this["nomcliente"], typeof(string), true))); }
            }
        }

        /// <summary>
        /// Rows returned by sp_venEstadisticas. Document-level columns such as coddoc, fecdoc and
        /// the totals sit alongside item columns such as codfam, cantidad and preuni, and grouping
        /// columns such as analisisdet and uninegdet.
        /// </summary>
        public class sp_venEstadistica_AnalisisDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public sp_venEstadistica_AnalisisDataSource() : base("CONECCIONAPRIXUS", "sp_venEstadistica_Analisis", "sp_venEstadistica_Analisis", "", true, false, 30)
            {
            }

            public virtual int coddoc
            {
                get { return ((int)(StiReport.ChangeType(this["coddoc"], typeof(int), true))); }
            }

            public virtual string nomdoc
            {
                get { return ((string)(StiReport.ChangeType(this["nomdoc"], typeof(string), true))); }
            }

            public virtual long numinv
            {
                get { return ((long)(StiReport.ChangeType(this["numinv"], typeof(long), true))); }
            }

            public virtual DateTime fecdoc
            {
                get { return ((DateTime)(StiReport.ChangeType(this["fecdoc"], typeof(DateTime), true))); }
            }

            public virtual int rutcte
            {
                get { return ((int)(StiReport.ChangeType(this["rutcte"], typeof(int), true))); }
            }

            public virtual string digcte
            {
                get { return ((string)(StiReport.ChangeType(this["digcte"], typeof(string), true))); }
            }

            public virtual string nomcte
            {
                get { return ((string)(StiReport.ChangeType(this["nomcte"], typeof(string), true))); }
            }

            /// <summary>
            /// subtotal, neto, iva and total are read as long, while exento, descuentos and
            /// recargos are read as int, so those three columns must fit in a 32-bit integer.
            /// </summary>
            public virtual long subtotal
            {
                get { return ((long)(StiReport.ChangeType(this["subtotal"], typeof(long), true))); }
            }

            public virtual int exento
            {
                get { return ((int)(StiReport.ChangeType(this["exento"], typeof(int), true))); }
            }

            public virtual int descuentos
            {
                get { return ((int)(StiReport.ChangeType(this["descuentos"], typeof(int), true))); }
            }

            public virtual long neto
            {
                get { return ((long)(StiReport.ChangeType(this["neto"], typeof(long), true))); }
            }

            public virtual long iva
            {
                get { return ((long)(StiReport.ChangeType(this["iva"], typeof(long), true))); }
            }

            public virtual long total
            {
                get { return ((long)(StiReport.ChangeType(this["total"], typeof(long), true))); }
            }

            public virtual int recargos
            {
                get { return ((int)(StiReport.ChangeType(this["recargos"], typeof(int), true))); }
            }

            public virtual string libro
            {
                get { return ((string)(StiReport.ChangeType(this["libro"], typeof(string), true))); }
            }

            public virtual int codana
            {
                get { return ((int)(StiReport.ChangeType(this["codana"], typeof(int), true))); }
            }

            public virtual string analisisdet
            {
                get { return ((string)(StiReport.ChangeType(this["analisisdet"], typeof(string), true))); }
            }

            public virtual string nomsuc
            {
                get { return ((string)(StiReport.ChangeType(this["nomsuc"], typeof(string), true))); }
            }

            public virtual int codcen
            {
                get { return ((int)(StiReport.ChangeType(this["codcen"], typeof(int), true))); }
            }

            public virtual string uninegdet
            {
                get { return ((string)(StiReport.ChangeType(this["uninegdet"], typeof(string), true))); }
            }

            public virtual string codbus
            {
                get { return ((string)(StiReport.ChangeType(this["codbus"], typeof(string), true))); }
            }

            public virtual string codfam
            {
                get { return ((string)(StiReport.ChangeType(this["codfam"], typeof(string), true))); }
            }

            public virtual string codsub
            {
                get { return ((string)(StiReport.ChangeType(this["codsub"], typeof(string), true))); }
            }

            public virtual string nomsub
            {
                get { return ((string)(StiReport.ChangeType(this["nomsub"], typeof(string), true))); }
            }

            public virtual string nomfam
            {
                get { return ((string)(StiReport.ChangeType(this["nomfam"], typeof(string), true))); }
            }

            public virtual string nomart
            {
                get { return ((string)(StiReport.ChangeType(this["nomart"], typeof(string), true))); }
            }

            /// <summary>
            /// Quantities and prices on this row are converted to decimal, unlike the whole-number
            /// document totals above.
            /// </summary>
            public virtual decimal cantidad
            {
                get { return ((decimal)(StiReport.ChangeType(this["cantidad"], typeof(decimal), true))); }
            }

            public virtual decimal preuni
            {
                get { return ((decimal)(StiReport.ChangeType(this["preuni"], typeof(decimal), true))); }
            }

            public virtual decimal pretot
            {
                get { return ((decimal)(StiReport.ChangeType(this["pretot"], typeof(decimal), true))); }
            }

            public virtual string alias_doc
            {
                get { return ((string)(StiReport.ChangeType(this["alias_doc"], typeof(string), true))); }
            }

            public virtual string rut
            {
                get { return ((string)(StiReport.ChangeType(this["rut"], typeof(string), true))); }
            }

            public virtual string codanalisisdet
            {
                get { return ((string)(StiReport.ChangeType(this["codanalisisdet"], typeof(string), true))); }
            }

            public virtual string coduninegdet
            {
                get { return ((string)(StiReport.ChangeType(this["coduninegdet"], typeof(string), true))); }
            }

            public virtual string analisisdetalle
            {
                get { return ((string)(StiReport.ChangeType(this["analisisdetalle"], typeof(string), true))); }
            }

            public virtual string nuninegdetalle
            {
                get { return ((string)(StiReport.ChangeType(this["nuninegdetalle"], typeof(string), true))); }
            }

            public virtual string coduni
            {
                get { return ((string)(StiReport.ChangeType(this["coduni"], typeof(string), true))); }
            }

            public virtual string nomuni
            {
                get { return ((string)(StiReport.ChangeType(this["nomuni"], typeof(string), true))); }
            }

            public virtual string abruni
            {
                get { return ((string)(StiReport.ChangeType(this["abruni"], typeof(string), true))); }
            }

            public virtual decimal descuentoglobal
            {
                get { return ((decimal)(StiReport.ChangeType(this["descuentoglobal"], typeof(decimal), true))); }
            }

            public virtual decimal pretotDescGlobal
            {
                get { return ((decimal)(StiReport.ChangeType(this["pretotDescGlobal"], typeof(decimal), true))); }
            }

            /// <summary>
            /// talla and color come back as row columns and are also passed into the procedure call
            /// as filter values.
            /// </summary>
            public virtual string talla
            {
                get { return ((string)(StiReport.ChangeType(this["talla"], typeof(string), true))); }
            }

            public virtual string color
            {
                get { return ((string)(StiReport.ChangeType(this["color"], typeof(string), true))); }
            }

            public virtual string codalt
            {
                get { return ((string)(StiReport.ChangeType(this["codalt"], typeof(string), true))); }
            }
        }
    }
}
