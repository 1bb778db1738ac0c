/*
 * Feeds a Stimulsoft report from two stored procedures on the connection named CONECCIONAPRIXUS
 * and gives typed access to the columns each one returns. Two handlers on the partial Report class
 * write the command text. One places RUTEMPRESA inside a quoted literal for sp_Registro_Sel. The
 * other sets a placeholder call to sp_venVentasPorVendedorArticulos and fills its eleven named
 * parameters from report variables and two fixed bounds. The nested data source classes start with
 * empty command text, so the command each source runs is the one its handler last set. Once rows
 * are loaded, each typed property looks up one column of the current row by its string key and
 * converts it with ChangeType before casting to the declared type.
 */
namespace Reports
{
   /// <summary>
   /// Summary description for StiReport.
   /// </summary>
   public partial class Report : Stimulsoft.Report.StiReport
   {
      #region StiReport Designer generated code - do not modify
      /// <summary>
      /// Unlike the other handler, this one writes the value straight into the command text rather
      /// than binding a parameter. Quote doubling on the next line is therefore needed to keep an
      /// embedded quote from ending the literal early.
      /// </summary>
      public void Getsp_Registro_Sel_SqlCommand(object sender, System.EventArgs e)
      {
         // A null result from ToString falls back to an empty string, giving execute
         // sp_Registro_Sel ''. Each single quote is doubled, so a value ab'c becomes execute
         // sp_Registro_Sel 'ab''c', which T-SQL reads back as ab'c.
         sp_Registro_Sel.SqlCommand = "execute sp_Registro_Sel '" + (ToString(RUTEMPRESA) ?? "").Replace("'", "''") + "'";
      }
      /// <summary>
      /// Sets a command that passes eleven T-SQL variables to the procedure by position, then
      /// assigns a value to each through the data source's Parameters collection. Because the call
      /// is positional, the order of names in the command text must follow the procedure's own
      /// parameter order, while the indexer keys below only have to match the names in the text.
      /// </summary>
      public void Getsp_venVentasPorVendedorArticulos_SqlCommand(object sender, System.EventArgs e)
      {
         sp_venVentasPorVendedorArticulos.SqlCommand = "execute sp_venVentasPorVendedorArticulos @fecini, @fecfin, @codvenini, @codvenfin, @codsuc, @ctaini, @ctafin, @codfam, @codsub,@codbus,@incluirComisionesCero";
         ((Stimulsoft.Report.Dictionary.StiDataSource)(this.sp_venVentasPorVendedorArticulos)).Parameters["@fecini"].ParameterValue = FECINI;
         ((Stimulsoft.Report.Dictionary.StiDataSource)(this.sp_venVentasPorVendedorArticulos)).Parameters["@fecfin"].ParameterValue = FECFIN;
         ((Stimulsoft.Report.Dictionary.StiDataSource)(this.sp_venVentasPorVendedorArticulos)).Parameters["@codvenini"].ParameterValue = CODVENINI;
         ((Stimulsoft.Report.Dictionary.StiDataSource)(this.sp_venVentasPorVendedorArticulos)).Parameters["@codvenfin"].ParameterValue = CODVENFIN;
         ((Stimulsoft.Report.Dictionary.StiDataSource)(this.sp_venVentasPorVendedorArticulos)).Parameters["@codsuc"].ParameterValue = CODLOC;
         ((Stimulsoft.Report.Dictionary.StiDataSource)(this.sp_venVentasPorVendedorArticulos)).Parameters["@ctaini"].ParameterValue = 0;
         ((Stimulsoft.Report.Dictionary.StiDataSource)(this.sp_venVentasPorVendedorArticulos)).Parameters["@ctafin"].ParameterValue = 999999999;
         ((Stimulsoft.Report.Dictionary.StiDataSource)(this.sp_venVentasPorVendedorArticulos)).Parameters["@codfam"].ParameterValue = CODFAM;
         ((Stimulsoft.Report.Dictionary.StiDataSource)(this.sp_venVentasPorVendedorArticulos)).Parameters["@codsub"].ParameterValue = CODSUB;
         ((Stimulsoft.Report.Dictionary.StiDataSource)(this.sp_venVentasPorVendedorArticulos)).Parameters["@codbus"].ParameterValue = CODBUS;
         ((Stimulsoft.Report.Dictionary.StiDataSource)(this.sp_venVentasPorVendedorArticulos)).Parameters["@incluirComisionesCero"].ParameterValue = INCLUIRCOMISIONESCERO;
      }
      #endregion StiReport Designer generated code - do not modify

      /// <summary>
      /// Describes sp_Registro_Sel as a SQL source with one typed property per returned column; the
      /// report reads the current row through these properties.
      /// </summary>
      public class sp_Registro_SelDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
      {
         #region Constructor
         /// <summary>
         /// The fourth base argument, the command text, is empty. Getsp_Registro_Sel_SqlCommand
         /// later sets SqlCommand on the report's sp_Registro_Sel instance.
         /// </summary>
         public sp_Registro_SelDataSource() :
               base("CONECCIONAPRIXUS", "sp_Registro_Sel", "sp_Registro_Sel", "", true, false, 30)
         {
         }
         #endregion Constructor

         #region Properties
         /// <summary>
         /// Every property here follows one pattern: the string key picks the column of the current
         /// row, ChangeType converts it, and the cast unboxes to the declared type. The key, not
         /// the property name, selects the column, so a column renamed in the procedure means
         /// editing the key string.
         /// </summary>
         public virtual int idcomuna
         {
            get
            {
               return ((int)(ChangeType(this["idcomuna"], typeof(int), true)));
            }
         }
         public virtual string empresa
         {
            get
            {
               return ((string)(ChangeType(this["empresa"], typeof(string), true)));
            }
         }
         /// <summary>
         /// rutemp is read as an int and digemp as a separate string column, so the two come back
         /// apart and any display that joins them must do so itself.
         /// </summary>
         public virtual int rutemp
         {
            get
            {
               return ((int)(ChangeType(this["rutemp"], typeof(int), true)));
            }
         }
         public virtual string digemp
         {
            get
            {
               return ((string)(ChangeType(this["digemp"], typeof(string), true)));
            }
         }
         public virtual string diremp
         {
            get
            {
               return ((string)(ChangeType(this["diremp"], typeof(string), true)));
            }
         }
         public virtual int regemp
         {
            get
            {
               return ((int)(ChangeType(this["regemp"], typeof(int), true)));
            }
         }
         public virtual string ciudad
         {
            get
            {
               return ((string)(ChangeType(this["ciudad"], typeof(string), true)));
            }
         }
         public virtual string fonemp1
         {
            get
            {
               return ((string)(ChangeType(this["fonemp1"], typeof(string), true)));
            }
         }
         public virtual string faxemp1
         {
            get
            {
               return ((string)(ChangeType(this["faxemp1"], typeof(string), true)));
            }
         }
         public virtual string emaemp
         {
            get
            {
               return ((string)(ChangeType(this["emaemp"], typeof(string), true)));
            }
         }
         public virtual string giremp
         {
            get
            {
               return ((string)(ChangeType(this["giremp"], typeof(string), true)));
            }
         }
         /// <summary>
         /// Comuna is a separate key from idcomuna and is read as a string rather than an int.
         /// </summary>
         public virtual string Comuna
         {
            get
            {
               return ((string)(ChangeType(this["Comuna"], typeof(string), true)));
            }
         }
         /// <summary>
         /// imagen1 is the only binary column of this source and is cast to byte[].
         /// </summary>
         public virtual byte[] imagen1
         {
            get
            {
               return ((byte[])(ChangeType(this["imagen1"], typeof(byte[]), true)));
            }
         }
         #endregion Properties
      }

      /// <summary>
      /// Describes sp_venVentasPorVendedorArticulos in the same way. Its command text also stays
      /// empty until Getsp_venVentasPorVendedorArticulos_SqlCommand sets it together with the
      /// parameter values.
      /// </summary>
      public class sp_venVentasPorVendedorArticulosDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
      {
         #region Constructor
         public sp_venVentasPorVendedorArticulosDataSource() :
               base("CONECCIONAPRIXUS", "sp_venVentasPorVendedorArticulos", "sp_venVentasPorVendedorArticulos", "", true, false, 30)
         {
         }
         #endregion Constructor

         #region Properties
         public virtual string rutcliente
         {
            get
            {
               return ((string)(ChangeType(this["rutcliente"], typeof(string), true)));
            }
         }
         /// <summary>
         /// numinvini is read as long, numinvfin as int and numinv as a string, so the three take
         /// different conversion targets through ChangeType.
         /// </summary>
         public virtual long numinvini
         {
            get
            {
               return ((long)(ChangeType(this["numinvini"], typeof(long), true)));
            }
         }
         public virtual string numinv
         {
            get
            {
               return ((string)(ChangeType(this["numinv"], typeof(string), true)));
            }
         }
         public virtual int numinvfin
         {
            get
            {
               return ((int)(ChangeType(this["numinvfin"], typeof(int), true)));
            }
         }
         /// <summary>
         /// Cast to non-nullable DateTime, so whatever ChangeType produces for a null column
         /// reaches this cast, and a null there cannot be unboxed to DateTime.
         /// </summary>
         public virtual System.DateTime fecdoc
         {
            get
            {
               return ((System.DateTime)(ChangeType(this["fecdoc"], typeof(System.DateTime), true)));
            }
         }
         public virtual System.DateTime fecven
         {
            get
            {
               return ((System.DateTime)(ChangeType(this["fecven"], typeof(System.DateTime), true)));
            }
         }
         public virtual decimal iva
         {
            get
            {
               return ((decimal)(ChangeType(this["iva"], typeof(decimal), true)));
            }
         }
         public virtual decimal neto
         {
            get
            {
               return ((decimal)(ChangeType(this["neto"], typeof(decimal), true)));
            }
         }
         public virtual decimal descuentos
         {
            get
            {
               return ((decimal)(ChangeType(this["descuentos"], typeof(decimal), true)));
            }
         }
         /// <summary>
         /// subtotal is read as long, unlike the decimal amount columns around it.
         /// </summary>
         public virtual long subtotal
         {
            get
            {
               return ((long)(ChangeType(this["subtotal"], typeof(long), true)));
            }
         }
         public virtual decimal exento
         {
            get
            {
               return ((decimal)(ChangeType(this["exento"], typeof(decimal), true)));
            }
         }
         public virtual decimal totimpadi
         {
            get
            {
               return ((decimal)(ChangeType(this["totimpadi"], typeof(decimal), true)));
            }
         }
         public virtual decimal total
         {
            get
            {
               return ((decimal)(ChangeType(this["total"], typeof(decimal), true)));
            }
         }
         public virtual string nomcte
         {
            get
            {
               return ((string)(ChangeType(this["nomcte"], typeof(string), true)));
            }
         }
         public virtual decimal totaladi
         {
            get
            {
               return ((decimal)(ChangeType(this["totaladi"], typeof(decimal), true)));
            }
         }
         public virtual int grudoc
         {
            get
            {
               return ((int)(ChangeType(this["grudoc"], typeof(int), true)));
            }
         }
         public virtual int coddoc
         {
            get
            {
               return ((int)(ChangeType(this["coddoc"], typeof(int), true)));
            }
         }
         public virtual string nomdoc
         {
            get
            {
               return ((string)(ChangeType(this["nomdoc"], typeof(string), true)));
            }
         }
         public virtual string libro
         {
            get
            {
               return ((string)(ChangeType(this["libro"], typeof(string), true)));
            }
         }
         public virtual string alias_doc
         {
            get
            {
               return ((string)(ChangeType(this["alias_doc"], typeof(string), true)));
            }
         }
         public virtual int codsii
         {
            get
            {
               return ((int)(ChangeType(this["codsii"], typeof(int), true)));
            }
         }
         public virtual string flgimp
         {
            get
            {
               return ((string)(ChangeType(this["flgimp"], typeof(string), true)));
            }
         }
         /// <summary>
         /// orden is read as long, the same width as numinvini and Identificador.
         /// </summary>
         public virtual long orden
         {
            get
            {
               return ((long)(ChangeType(this["orden"], typeof(long), true)));
            }
         }
         public virtual int unineg
         {
            get
            {
               return ((int)(ChangeType(this["unineg"], typeof(int), true)));
            }
         }
         public virtual string url
         {
            get
            {
               return ((string)(ChangeType(this["url"], typeof(string), true)));
            }
         }
         public virtual int operacion
         {
            get
            {
               return ((int)(ChangeType(this["operacion"], typeof(int), true)));
            }
         }
         public virtual int tipcom
         {
            get
            {
               return ((int)(ChangeType(this["tipcom"], typeof(int), true)));
            }
         }
         public virtual int numcom
         {
            get
            {
               return ((int)(ChangeType(this["numcom"], typeof(int), true)));
            }
         }
         public virtual System.DateTime feccom
         {
            get
            {
               return ((System.DateTime)(ChangeType(this["feccom"], typeof(System.DateTime), true)));
            }
         }
         public virtual string comprobante
         {
            get
            {
               return ((string)(ChangeType(this["comprobante"], typeof(string), true)));
            }
         }
         public virtual int codven
         {
            get
            {
               return ((int)(ChangeType(this["codven"], typeof(int), true)));
            }
         }
         public virtual string nomven
         {
            get
            {
               return ((string)(ChangeType(this["nomven"], typeof(string), true)));
            }
         }
         public virtual decimal comision
         {
            get
            {
               return ((decimal)(ChangeType(this["comision"], typeof(decimal), true)));
            }
         }
         public virtual int codloc
         {
            get
            {
               return ((int)(ChangeType(this["codloc"], typeof(int), true)));
            }
         }
         public virtual int codsuc
         {
            get
            {
               return ((int)(ChangeType(this["codsuc"], typeof(int), true)));
            }
         }
         /// <summary>
         /// From here the keys take a Detalle or Detalles prefix. They are read from the same row
         /// as the columns above, so each row supplies both sets of values.
         /// </summary>
         public virtual decimal DetallePrecioTotal
         {
            get
            {
               return ((decimal)(ChangeType(this["DetallePrecioTotal"], typeof(decimal), true)));
            }
         }
         public virtual decimal DetalleDescuento
         {
            get
            {
               return ((decimal)(ChangeType(this["DetalleDescuento"], typeof(decimal), true)));
            }
         }
         public virtual decimal DetalleDescuentoNeto
         {
            get
            {
               return ((decimal)(ChangeType(this["DetalleDescuentoNeto"], typeof(decimal), true)));
            }
         }
         public virtual decimal DetallesDescuentoGlobal
         {
            get
            {
               return ((decimal)(ChangeType(this["DetallesDescuentoGlobal"], typeof(decimal), true)));
            }
         }
         public virtual decimal DetallesCantidad
         {
            get
            {
               return ((decimal)(ChangeType(this["DetallesCantidad"], typeof(decimal), true)));
            }
         }
         /// <summary>
         /// DetallesCodbus, DetallesCodFam and DetallesCodSub are read as strings, independent of
         /// the types of the CODBUS, CODFAM and CODSUB values the handler passes as parameters.
         /// </summary>
         public virtual string DetallesCodbus
         {
            get
            {
               return ((string)(ChangeType(this["DetallesCodbus"], typeof(string), true)));
            }
         }
         public virtual string DetallesNombFam
         {
            get
            {
               return ((string)(ChangeType(this["DetallesNombFam"], typeof(string), true)));
            }
         }
         public virtual string DetallesNombSub
         {
            get
            {
               return ((string)(ChangeType(this["DetallesNombSub"], typeof(string), true)));
            }
         }
         public virtual string DetallesNombArt
         {
            get
            {
               return ((string)(ChangeType(this["DetallesNombArt"], typeof(string), true)));
            }
         }
         public virtual string DetallesCodFam
         {
            get
            {
               return ((string)(ChangeType(this["DetallesCodFam"], typeof(string), true)));
            }
         }
         public virtual string DetallesCodSub
         {
            get
            {
               return ((string)(ChangeType(this["DetallesCodSub"], typeof(string), true)));
            }
         }
         /// <summary>
         /// Identificador is read as long, like orden and numinvini.
         /// </summary>
         public virtual long Identificador
         {
            get
            {
               return ((long)(ChangeType(this["Identificador"], typeof(long), true)));
            }
         }
         public virtual decimal DetallesSubTotal
         {
            get
            {
               return ((decimal)(ChangeType(this["DetallesSubTotal"], typeof(decimal), true)));
            }
         }
         public virtual decimal DetallesNeto
         {
            get
            {
               return ((decimal)(ChangeType(this["DetallesNeto"], typeof(decimal), true)));
            }
         }
         public virtual decimal DetallesComisionArticulo
         {
            get
            {
               return ((decimal)(ChangeType(this["DetallesComisionArticulo"], typeof(decimal), true)));
            }
         }
         /// <summary>
         /// DetallesTotalComision is the last typed column. A column the procedure adds gets typed
         /// access only once a matching getter like these is written.
         /// </summary>
         public virtual decimal DetallesTotalComision
         {
            get
            {
               return ((decimal)(ChangeType(this["DetallesTotalComision"], typeof(decimal), true)));
            }
         }
         #endregion Properties
      }
   }
}
