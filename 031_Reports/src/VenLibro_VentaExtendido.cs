//
// REPORT DATA
//

#pragma warning disable 1591

namespace Reports
{
    #region Report
    
    public partial class Report : Stimulsoft.Report.StiReport
    {
        #region Events
        
        #region Getsp_Registro_Sel

        /// <summary>
        /// Builds the command for the company data source. RutEmpresa is turned to text, each
        /// apostrophe in it is doubled, and the result is wrapped in single quotes as the only
        /// argument of sp_Registro_Sel. For a value a'b the command reads execute sp_Registro_Sel
        /// 'a''b', so the embedded quote stays inside the literal instead of ending it.
        /// </summary>
        public void Getsp_Registro_Sel_SqlCommand(object sender, System.EventArgs e)
        {
            sp_Registro_Sel.SqlCommand = "execute sp_Registro_Sel '" + ToString(RutEmpresa).Replace("'", "''") + "'";
        }

        #endregion Getsp_Registro_Sel


        #region GetpriSucursales

        /// <summary>
        /// Sets a fixed query for the branch list. A synthetic row with codsuc 0 and nomsuc (TODAS)
        /// is joined by UNION to every row of priSucursales. Because UNION is used rather than
        /// UNION ALL, duplicate codsuc/nomsuc pairs collapse into one row. No table row is needed
        /// to produce the 0 entry.
        /// </summary>
        public void GetpriSucursales_SqlCommand(object sender, System.EventArgs e)
        {
            priSucursales.SqlCommand = "SELECT 0 AS codsuc, \'(TODAS)\' AS nomsuc\r\nUNION\r\nSELECT priSucursales.codsuc, priSucursales.nomsuc\r\nFROM priSucursales";
        }

        #endregion GetpriSucursales


        #region GetDatosSucursal

        /// <summary>
        /// Looks up the name of one branch. Sucursales is converted to text, its apostrophes are
        /// doubled, and it is compared as a quoted literal with codsuc. A row is returned for each
        /// matching codsuc. If Sucursales is 0, only a table row whose own codsuc is 0 can match,
        /// because the (TODAS) row exists only in the priSucursales query and not in the table.
        /// </summary>
        public void GetDatosSucursal_SqlCommand(object sender, System.EventArgs e)
        {
            DatosSucursal.SqlCommand = "select codsuc,nomsuc from priSucursales where codsuc = '" + ToString(Sucursales).Replace("'", "''") + "'";
        }

        #endregion GetDatosSucursal


        #region Getsp_venLibro_Venta

        /// <summary>
        /// Prepares the main sales-book query. Four arguments are placeholders bound through the
        /// data source's Parameters collection, and two (periodo, mes) are inlined as quoted
        /// literals with apostrophes doubled. The placeholder names in the command text must match
        /// the keys used in the four assignments below. Their order in the text fixes the
        /// procedure's arguments: start date, end date, branch, check_seg, then periodo and mes.
        /// </summary>
        public void Getsp_venLibro_Venta_SqlCommand(object sender, System.EventArgs e)
        {
            sp_venLibro_Venta.SqlCommand = "execute sp_venLibro_Venta @fechai,@fechaf,@sucursal,@check_seg,'" + ToString(periodo).Replace("'", "''") + "','" + ToString(mes).Replace("'", "''") + "'";
			((Stimulsoft.Report.Dictionary.StiDataSource)this.sp_venLibro_Venta).Parameters["@fechai"].ParameterValue = FECINI;
			((Stimulsoft.Report.Dictionary.StiDataSource)this.sp_venLibro_Venta).Parameters["@fechaf"].ParameterValue = FECFIN;
			((Stimulsoft.Report.Dictionary.StiDataSource)this.sp_venLibro_Venta).Parameters["@sucursal"].ParameterValue = Sucursales;
			((Stimulsoft.Report.Dictionary.StiDataSource)this.sp_venLibro_Venta).Parameters["@check_seg"].ParameterValue = check_seg;
        }

        #endregion Getsp_venLibro_Venta


        #region GetMESES

        /// <summary>
        /// Supplies a constant month list without reading any table. There are twelve rows, idmes 1
        /// through 12, each paired with its month name. Every row is a distinct literal, so the
        /// UNION keeps all twelve.
        /// </summary>
        public void GetMESES_SqlCommand(object sender, System.EventArgs e)
        {
            MESES.SqlCommand = "SELECT 1 as idmes,\'ENERO\' as mes \r\nUNION\r\nSELECT 2 as idmes,\'FEBRERO\' as mes \r\nUNION\r\nSELECT 3 as idmes,\'MARZO\' as mes \r\nUNION\r\nSELECT 4 as idmes,\'ABRIL\' as mes \r\nUNION\r\nSELECT 5 as idmes,\'MAYO\' as mes \r\nUNION\r\nSELECT 6 as idmes,\'JUNIO\' as mes \r\nUNION\r\nSELECT 7 as idmes,\'JULIO\' as mes \r\nUNION\r\nSELECT 8 as idmes,\'AGOSTO\' as mes \r\nUNION\r\nSELECT 9 as idmes,\'SEPTIEMBRE\' as mes \r\nUNION\r\nSELECT 10 as idmes,\'OCTUBRE\' as mes \r\nUNION\r\nSELECT 11 as idmes,\'NOVIEMBRE\' as mes \r\nUNION\r\nSELECT 12 as idmes,\'DICIEMBRE\' as mes \r\n";
        }

        #endregion GetMESES


        #region GetImpuestos

        /// <summary>
        /// Runs the same procedure with the same six arguments as the sales-book query, plus a
        /// trailing 1 as a seventh argument. The columns ImpuestosDataSource reads (codigo,
        /// descripcion, adicional, porcadicional, codsii, nomdoc) differ from those read by
        /// sp_venLibro_VentaDataSource, so the procedure's result for this call must carry that set
        /// instead. The two handlers bind the same four parameters from the same variables.
        /// Changing one call's arguments without the other makes the two sources select by
        /// different dates or branch.
        /// </summary>
        public void GetImpuestos_SqlCommand(object sender, System.EventArgs e)
        {
            Impuestos.SqlCommand = "execute sp_venLibro_Venta @fechai,@fechaf,@sucursal,@check_seg,'" + ToString(periodo).Replace("'", "''") + "','" + ToString(mes).Replace("'", "''") + "',1";
			((Stimulsoft.Report.Dictionary.StiDataSource)this.Impuestos).Parameters["@fechai"].ParameterValue = FECINI;
			((Stimulsoft.Report.Dictionary.StiDataSource)this.Impuestos).Parameters["@fechaf"].ParameterValue = FECFIN;
			((Stimulsoft.Report.Dictionary.StiDataSource)this.Impuestos).Parameters["@sucursal"].ParameterValue = Sucursales;
			((Stimulsoft.Report.Dictionary.StiDataSource)this.Impuestos).Parameters["@check_seg"].ParameterValue = check_seg;
        }

        #endregion GetImpuestos

        #endregion Events
    
    #region DataSources
    
    #region sp_Registro_Sel
    
    /// <summary>
    /// Typed view over the row returned by sp_Registro_Sel, bound to the connection named first in
    /// the base call. Each property reads its column by name from the current row through the
    /// indexer and converts it with ChangeType. The string key must therefore match exactly the
    /// column name the procedure returns, and renaming a column in the procedure breaks the
    /// matching property.
    /// </summary>
    public class sp_Registro_SelDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
    {
        public sp_Registro_SelDataSource() : 
                base("CONECCIONAPRIXUS", "sp_Registro_Sel", "sp_Registro_Sel", "", true, false, 30)
        {
        }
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
        public virtual string Comuna
        {
			get
			{
				return ((string)(ChangeType(this["Comuna"], typeof(string), true)));
			}
        }
        public virtual byte[] imagen1
        {
			get
			{
				// imagen1 is read as a byte array, the raw binary content of the column, not as
				// text.
				return ((byte[])(ChangeType(this["imagen1"], typeof(byte[]), true)));
			}
        }
    }
    #endregion sp_Registro_Sel

    #region priSucursales
    
    /// <summary>
    /// Typed view over the branch list. codsuc is read as long, so both the synthetic 0 row and the
    /// table values are presented with that type.
    /// </summary>
    public class priSucursalesDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
    {
        public priSucursalesDataSource() : 
                base("CONECCIONAPRIXUS", "priSucursales", "priSucursales", "", true, false, 30)
        {
        }
        public virtual long codsuc
        {
            get
            {
                return ((long)(ChangeType(this["codsuc"], typeof(long), true)));
            }
        }
        public virtual string nomsuc
        {
            get
            {
                return ((string)(ChangeType(this["nomsuc"], typeof(string), true)));
            }
        }
    }
    #endregion priSucursales

    #region DatosSucursal
    
    /// <summary>
    /// Typed view of the single-branch lookup, with the same two columns and types as
    /// priSucursalesDataSource.
    /// </summary>
    public class DatosSucursalDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
    {
        public DatosSucursalDataSource() : 
                base("CONECCIONAPRIXUS", "DatosSucursal", "DatosSucursal", "", true, false, 30)
        {
        }
        public virtual long codsuc
        {
            get
            {
                return ((long)(ChangeType(this["codsuc"], typeof(long), true)));
            }
        }
        public virtual string nomsuc
        {
            get
            {
                return ((string)(ChangeType(this["nomsuc"], typeof(string), true)));
            }
        }
    }
    #endregion DatosSucursal

    #region sp_venLibro_Venta
    
    /// <summary>
    /// Typed view of each sales-book row returned by sp_venLibro_Venta. Amount columns use mixed
    /// widths: neto, subtotal, iva and total are read as long; exento and descuentos as int;
    /// ivaadi, totimpadi and cantidaddoc as decimal. A value outside the int range in exento or
    /// descuentos cannot be held by those two properties.
    /// </summary>
    public class sp_venLibro_VentaDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
    {
        public sp_venLibro_VentaDataSource() : 
                base("CONECCIONAPRIXUS", "sp_venLibro_Venta", "sp_venLibro_Venta", "", true, false, 30)
        {
        }
        public virtual int coddoc
        {
            get
            {
                return ((int)(ChangeType(this["coddoc"], typeof(int), true)));
            }
        }
        public virtual string codsii
        {
            get
            {
                return ((string)(ChangeType(this["codsii"], typeof(string), true)));
            }
        }
        public virtual string alias_doc
        {
            get
            {
                return ((string)(ChangeType(this["alias_doc"], typeof(string), true)));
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
        public virtual string numinv
        {
            get
            {
                return ((string)(ChangeType(this["numinv"], typeof(string), true)));
            }
        }
        /// <summary>
        /// fecdoc is converted to DateTime, so the procedure must return a value of a date type for
        /// this column.
        /// </summary>
        public virtual System.DateTime fecdoc
        {
            get
            {
                return ((System.DateTime)(ChangeType(this["fecdoc"], typeof(System.DateTime), true)));
            }
        }
        public virtual int rutcte
        {
            get
            {
                return ((int)(ChangeType(this["rutcte"], typeof(int), true)));
            }
        }
        public virtual string digcte
        {
            get
            {
                return ((string)(ChangeType(this["digcte"], typeof(string), true)));
            }
        }
        public virtual string nomcte
        {
            get
            {
                return ((string)(ChangeType(this["nomcte"], typeof(string), true)));
            }
        }
        public virtual long neto
        {
            get
            {
                return ((long)(ChangeType(this["neto"], typeof(long), true)));
            }
        }
        public virtual int exento
        {
            get
            {
                return ((int)(ChangeType(this["exento"], typeof(int), true)));
            }
        }
        public virtual int descuentos
        {
            get
            {
                return ((int)(ChangeType(this["descuentos"], typeof(int), true)));
            }
        }
        public virtual long subtotal
        {
            get
            {
                return ((long)(ChangeType(this["subtotal"], typeof(long), true)));
            }
        }
        public virtual long iva
        {
            get
            {
                return ((long)(ChangeType(this["iva"], typeof(long), true)));
            }
        }
        public virtual long total
        {
            get
            {
                return ((long)(ChangeType(this["total"], typeof(long), true)));
            }
        }
        public virtual int estado
        {
            get
            {
                return ((int)(ChangeType(this["estado"], typeof(int), true)));
            }
        }
        public virtual int codcon
        {
            get
            {
                return ((int)(ChangeType(this["codcon"], typeof(int), true)));
            }
        }
        public virtual int codloc
        {
            get
            {
                return ((int)(ChangeType(this["codloc"], typeof(int), true)));
            }
        }
        public virtual string url
        {
            get
            {
                return ((string)(ChangeType(this["url"], typeof(string), true)));
            }
        }
        public virtual string nomsuc
        {
            get
            {
                return ((string)(ChangeType(this["nomsuc"], typeof(string), true)));
            }
        }
        public virtual int codcen
        {
            get
            {
                return ((int)(ChangeType(this["codcen"], typeof(int), true)));
            }
        }
        public virtual string flgimp
        {
            get
            {
                return ((string)(ChangeType(this["flgimp"], typeof(string), true)));
            }
        }
        public virtual string descripcion
        {
            get
            {
                return ((string)(ChangeType(this["descripcion"], typeof(string), true)));
            }
        }
        public virtual int idUniNeg
        {
            get
            {
                return ((int)(ChangeType(this["idUniNeg"], typeof(int), true)));
            }
        }
        public virtual decimal ivaadi
        {
            get
            {
                return ((decimal)(ChangeType(this["ivaadi"], typeof(decimal), true)));
            }
        }
        public virtual decimal totimpadi
        {
            get
            {
                return ((decimal)(ChangeType(this["totimpadi"], typeof(decimal), true)));
            }
        }
        public virtual decimal cantidaddoc
        {
            get
            {
                return ((decimal)(ChangeType(this["cantidaddoc"], typeof(decimal), true)));
            }
        }
        /// <summary>
        /// numdoc is read as long, while numinv above is read as string.
        /// </summary>
        public virtual long numdoc
        {
            get
            {
                return ((long)(ChangeType(this["numdoc"], typeof(long), true)));
            }
        }
    }
    #endregion sp_venLibro_Venta

    #region MESES
    
    /// <summary>
    /// Typed view of the constant month list. idmes is int and mes is string, matching the literals
    /// in the MESES query.
    /// </summary>
    public class MESESDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
    {
        public MESESDataSource() : 
                base("CONECCIONAPRIXUS", "MESES", "MESES", "", true, false, 30)
        {
        }
        public virtual int idmes
        {
            get
            {
                return ((int)(ChangeType(this["idmes"], typeof(int), true)));
            }
        }
        public virtual string mes
        {
            get
            {
                return ((string)(ChangeType(this["mes"], typeof(string), true)));
            }
        }
    }
    #endregion MESES

    #region Impuestos
    
    /// <summary>
    /// Typed view of the result of the second sp_venLibro_Venta call, the one with the trailing 1.
    /// adicional is read as long and porcadicional as decimal. codsii and nomdoc share names with
    /// columns in sp_venLibro_VentaDataSource but are read here from this call's own result.
    /// </summary>
    public class ImpuestosDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
    {
        public ImpuestosDataSource() : 
                base("CONECCIONAPRIXUS", "Impuestos", "Impuestos", "", true, false, 30)
        {
        }
        public virtual int codigo
        {
            get
            {
                return ((int)(ChangeType(this["codigo"], typeof(int), true)));
            }
        }
        public virtual string descripcion
        {
            get
            {
                return ((string)(ChangeType(this["descripcion"], typeof(string), true)));
            }
        }
        public virtual long adicional
        {
            get
            {
                return ((long)(ChangeType(this["adicional"], typeof(long), true)));
            }
        }
        public virtual decimal porcadicional
        {
            get
            {
                return ((decimal)(ChangeType(this["porcadicional"], typeof(decimal), true)));
            }
        }
        public virtual string codsii
        {
            get
            {
                return ((string)(ChangeType(this["codsii"], typeof(string), true)));
            }
        }
        public virtual string nomdoc
        {
            get
            {
                return ((string)(ChangeType(this["nomdoc"], typeof(string), true)));
            }
        }
    }
    #endregion Impuestos
    
    #endregion DataSources
    }
    #endregion Report
}
#pragma warning restore 1591
