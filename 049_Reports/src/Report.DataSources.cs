// The two data sources this report declares and reads, whose classes the folder lacks, written
// in the conventions of report 050 (same procedure, same report variables): each reads one SQL
// result through typed properties (only the columns this report reads) and builds its command
// when it connects, as 050's do.
namespace Reports
{
   public partial class Report : Stimulsoft.Report.StiReport
   {
      /// <summary>
      /// Runs before the company-header source is fetched and builds its command from RUTEMPRESA.
      /// </summary>
      public void Getsp_Registro_Sel_SqlCommand(object sender, System.EventArgs e)
      {
         // Builds the call as literal SQL text. A null from ToString becomes an empty string
         // through ??, and each single quote is doubled so it stays inside the quoted literal:
         // ab'c is sent as 'ab''c'.
         sp_Registro_Sel.SqlCommand = "execute sp_Registro_Sel '" + (ToString(RUTEMPRESA) ?? "").Replace("'", "''") + "'";
      }
      /// <summary>
      /// Runs before the sales source is fetched and binds every filter from the report variables.
      /// </summary>
      public void Getsp_venVentasPorVendedorArticulos_SqlCommand(object sender, System.EventArgs e)
      {
         // The command only names the placeholders. Each one is set below through a parameter of
         // the same name declared in InitializeComponent, so a rename has to be made in all three
         // places.
         sp_venVentasPorVendedorArticulos.SqlCommand = "execute sp_venVentasPorVendedorArticulos @fecini, @fecfin, @codvenini, @codvenfin, @codsuc, @ctaini, @ctafin, @codfam, @codsub,@codbus,@incluirComisionesCero";
         // The values are read from the report variables when the source connects, so variables
         // set before rendering decide what the procedure returns.
         this.sp_venVentasPorVendedorArticulos.Parameters["@fecini"].ParameterValue = FECINI;
         this.sp_venVentasPorVendedorArticulos.Parameters["@fecfin"].ParameterValue = FECFIN;
         this.sp_venVentasPorVendedorArticulos.Parameters["@codvenini"].ParameterValue = CODVENINI;
         this.sp_venVentasPorVendedorArticulos.Parameters["@codvenfin"].ParameterValue = CODVENFIN;
         // @codsuc is fed from CODLOC, the one parameter whose variable has a different name.
         this.sp_venVentasPorVendedorArticulos.Parameters["@codsuc"].ParameterValue = CODLOC;
         // The account range comes from no report variable: it is fixed at 0 to 999999999 on every
         // run.
         this.sp_venVentasPorVendedorArticulos.Parameters["@ctaini"].ParameterValue = 0;
         this.sp_venVentasPorVendedorArticulos.Parameters["@ctafin"].ParameterValue = 999999999;
         this.sp_venVentasPorVendedorArticulos.Parameters["@codfam"].ParameterValue = CODFAM;
         this.sp_venVentasPorVendedorArticulos.Parameters["@codsub"].ParameterValue = CODSUB;
         this.sp_venVentasPorVendedorArticulos.Parameters["@codbus"].ParameterValue = CODBUS;
         this.sp_venVentasPorVendedorArticulos.Parameters["@incluirComisionesCero"].ParameterValue = INCLUIRCOMISIONESCERO;
      }


      /// <summary>Company header row used for the report heading.</summary>
      public class sp_Registro_SelDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
      {
         /// <summary>
         /// Uses the CONECCIONAPRIXUS database registered in InitializeComponent. The empty command
         /// is filled in by Getsp_Registro_Sel_SqlCommand when the source connects.
         /// </summary>
         public sp_Registro_SelDataSource() :
               base("CONECCIONAPRIXUS", "sp_Registro_Sel", "sp_Registro_Sel", "", true, false, 30)
         {
         }
         /// <summary>
         /// Reads the empresa column of the current row and converts it to a string through
         /// ChangeType.
         /// </summary>
         public virtual string empresa
         {
            get
            {
               return ((string)(ChangeType(this["empresa"], typeof(string), true)));
            }
         }
      }

      /// <summary>Sales lines by seller and article, from sp_venVentasPorVendedorArticulos.</summary>
      public class sp_venVentasPorVendedorArticulosDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
      {
         /// <summary>
         /// Same database as sp_Registro_Sel. Its command text and parameter values come from
         /// Getsp_venVentasPorVendedorArticulos_SqlCommand.
         /// </summary>
         public sp_venVentasPorVendedorArticulosDataSource() :
               base("CONECCIONAPRIXUS", "sp_venVentasPorVendedorArticulos", "sp_venVentasPorVendedorArticulos", "", true, false, 30)
         {
         }
         /// <summary>
         /// Each property reads the named column of the current row and converts it with ChangeType
         /// to the property's type. The indexer string must match the procedure's column name,
         /// whatever the property is called.
         /// </summary>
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
         /// <summary>
         /// Read as long, while the Detalles amounts are decimal. The totals shown sum
         /// DetallesSubTotal, not this column.
         /// </summary>
         public virtual long subtotal
         {
            get
            {
               return ((long)(ChangeType(this["subtotal"], typeof(long), true)));
            }
         }
         /// <summary>
         /// The decimal Detalles amounts are the values the _Sum services receive through CalcItem.
         /// </summary>
         public virtual decimal DetallesCantidad
         {
            get
            {
               return ((decimal)(ChangeType(this["DetallesCantidad"], typeof(decimal), true)));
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
         public virtual string DetallesCodbus
         {
            get
            {
               return ((string)(ChangeType(this["DetallesCodbus"], typeof(string), true)));
            }
         }
         public virtual decimal DetallesComisionArticulo
         {
            get
            {
               return ((decimal)(ChangeType(this["DetallesComisionArticulo"], typeof(decimal), true)));
            }
         }
         public virtual decimal DetallesDescuentoGlobal
         {
            get
            {
               return ((decimal)(ChangeType(this["DetallesDescuentoGlobal"], typeof(decimal), true)));
            }
         }
         /// <summary>
         /// Summed into Text30, Text74, Text81 and Text24, one for each band level.
         /// </summary>
         public virtual decimal DetallesNeto
         {
            get
            {
               return ((decimal)(ChangeType(this["DetallesNeto"], typeof(decimal), true)));
            }
         }
         public virtual string DetallesNombArt
         {
            get
            {
               return ((string)(ChangeType(this["DetallesNombArt"], typeof(string), true)));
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
         public virtual decimal DetallesSubTotal
         {
            get
            {
               return ((decimal)(ChangeType(this["DetallesSubTotal"], typeof(decimal), true)));
            }
         }
         public virtual decimal DetallesTotalComision
         {
            get
            {
               return ((decimal)(ChangeType(this["DetallesTotalComision"], typeof(decimal), true)));
            }
         }
      }
   }
}
