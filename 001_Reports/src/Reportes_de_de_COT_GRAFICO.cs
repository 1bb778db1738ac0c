/*
 * Builds the SQL text for six Stimulsoft data sources of the Report class and declares typed row
 * classes that read their columns. Each Get..._SqlCommand handler writes its source's SqlCommand.
 * Handlers that use the report values RutEmpresa, Vendedores or Sucursales pass them through
 * ToSqlNumber, so only a parsed integer or the word NULL is joined into the text. The statistics
 * handler also binds FECINI and FECFIN as named parameters instead of joining them into the text.
 * The nested DataSource classes all name the connection CONECCIONAPRIXUS, and their properties
 * convert one column of the current row each.
 */
using System;
using Stimulsoft.Report;

namespace Reports
{
public partial class Report : Stimulsoft.Report.StiReport
{
    /// <summary>
    /// Sets the text that runs sp_Registro_Sel with RutEmpresa as a bare integer literal. For
    /// example, " 123 " becomes "execute sp_Registro_Sel 123", and "abc" becomes "execute
    /// sp_Registro_Sel NULL", so the procedure receives a NULL argument instead of a syntax error.
    /// </summary>
    public void Getsp_Registro_Sel_SqlCommand(object sender, EventArgs e)
    {
        this.sp_Registro_Sel.SqlCommand = "execute sp_Registro_Sel " + ToSqlNumber(RutEmpresa);
    }

    /// <summary>
    /// Filters Venvendedores to the codven held in Vendedores. When Vendedores does not parse as an
    /// integer, the text ends in "= NULL", which under standard SQL comparison matches no row, so
    /// DatosVendedor comes back empty instead of failing.
    /// </summary>
    public void GetDatosVendedor_SqlCommand(object sender, EventArgs e)
    {
        this.DatosVendedor.SqlCommand = "select * from Venvendedores where codven = " + ToSqlNumber(Vendedores);
    }

    public void GetvenSucursales_SqlCommand(object sender, EventArgs e)
    {
        // The first arm adds a synthetic row with code 0 and name 'TODAS' ahead of the real
        // branches. UNION drops duplicate rows across both arms, and with no ORDER BY the position
        // of that row in the result is not fixed.
        this.venSucursales.SqlCommand = "SELECT 0 as codsuc, 'TODAS' as nomsuc\r\nUNION\r\nselect codsuc,nomsuc from Prisucursales";
    }

    public void GetvenVendedores_SqlCommand(object sender, EventArgs e)
    {
        // Loads every salesperson row with no filter. The result is read through
        // venVendedoresDataSource, whose column types differ from DatosVendedorDataSource for the
        // same table.
        this.venVendedores.SqlCommand = "select * from venVendedores";
    }

    public void Getsp_venEstadisticasPorVendedor_SqlCommand(object sender, EventArgs e)
    {
        // Sucursales is turned into a string by the report's ToString and then checked by
        // ToSqlNumber, so a value of 3 yields "execute sp_venEstadisticasPorVendedor
        // 3,@fecini,@fecfin". The two dates stay placeholders in the text.
        this.sp_venEstadisticasPorVendedor.SqlCommand = "execute sp_venEstadisticasPorVendedor " + ToSqlNumber(this.ToString(Sucursales)) + ",@fecini,@fecfin";
        // Date values travel as parameter values, not as text, so their format never has to match
        // a date literal format on the server.
        this.sp_venEstadisticasPorVendedor.Parameters["@fecini"].ParameterValue = FECINI;
        this.sp_venEstadisticasPorVendedor.Parameters["@fecfin"].ParameterValue = FECFIN;
    }

    public void GetDatosSucursal_SqlCommand(object sender, EventArgs e)
    {
        // Uses the same Sucursales conversion as the statistics handler, so both sources are
        // filtered by the same branch code. A choice of 0 from venSucursales looks for a
        // PriSucursales row with code 0.
        this.DatosSucursal.SqlCommand = "select * from PriSucursales where codsuc = " + ToSqlNumber(this.ToString(Sucursales));
    }

    /// <summary>
    /// Turns any input into text that can safely follow an SQL keyword or operator: a decimal
    /// integer or the literal NULL.
    /// </summary>
    private static string ToSqlNumber(string value)
    {
        long number;
        // A null, empty, fractional ("1.5") or out-of-range value makes TryParse fail, and the
        // method falls through to NULL. A leading sign is accepted, so "-7" returns "-7".
        if (value != null && long.TryParse(value.Trim(), out number))
        {
            // Formatting the parsed number instead of returning the input normalises it. For
            // example, " 0042 " becomes "42", and invariant culture keeps group separators out of
            // the output.
            return number.ToString(System.Globalization.CultureInfo.InvariantCulture);
        }
        return "NULL";
    }

    /// <summary>
    /// Typed view of the sp_Registro_Sel result. Each property looks up the current row by column
    /// name and converts it to the declared type through StiReport.ChangeType.
    /// </summary>
    public class sp_Registro_SelDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
    {
        public sp_Registro_SelDataSource() : base("CONECCIONAPRIXUS", "sp_Registro_Sel", "sp_Registro_Sel", "", true, false, 30)
        {
        }
        public virtual int idcomuna
        {
            get
            {
                // The column name in the indexer must match the procedure's output name, or the
                // lookup does not find the column.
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
        public virtual byte[] imagen1
        {
            get
            {
                // The binary column is returned as a byte array for the report to use as image
                // data.
                return ((byte[])(StiReport.ChangeType(this["imagen1"], typeof(byte[]), true)));
            }
        }
    }

    /// <summary>
    /// Typed view of the single salesperson row selected by GetDatosVendedor_SqlCommand. Here
    /// codven and codloc are int and comision is decimal.
    /// </summary>
    public class DatosVendedorDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
    {

        public DatosVendedorDataSource() : base("CONECCIONAPRIXUS", "DatosVendedor", "DatosVendedor", "", true, false, 30)
        {
        }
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
        public virtual decimal comision
        {
            get
            {
                // comision is read as decimal in this class but as string in
                // venVendedoresDataSource. Code that moves values between the two classes needs a
                // conversion.
                return ((decimal)(StiReport.ChangeType(this["comision"], typeof(decimal), true)));
            }
        }
        public virtual int codloc
        {
            get
            {
                return ((int)(StiReport.ChangeType(this["codloc"], typeof(int), true)));
            }
        }
        public virtual string cargo
        {
            get
            {
                return ((string)(StiReport.ChangeType(this["cargo"], typeof(string), true)));
            }
        }
        public virtual string fono1
        {
            get
            {
                return ((string)(StiReport.ChangeType(this["fono1"], typeof(string), true)));
            }
        }
        public virtual string fono2
        {
            get
            {
                return ((string)(StiReport.ChangeType(this["fono2"], typeof(string), true)));
            }
        }
        public virtual string celu
        {
            get
            {
                return ((string)(StiReport.ChangeType(this["celu"], typeof(string), true)));
            }
        }
        public virtual string fax
        {
            get
            {
                return ((string)(StiReport.ChangeType(this["fax"], typeof(string), true)));
            }
        }
        public virtual string email
        {
            get
            {
                return ((string)(StiReport.ChangeType(this["email"], typeof(string), true)));
            }
        }
    }

    /// <summary>
    /// Typed view of the branch list. Its two properties match the column names given in both arms
    /// of the UNION, including the synthetic 'TODAS' row.
    /// </summary>
    public class venSucursalesDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
    {

        public venSucursalesDataSource() : base("CONECCIONAPRIXUS", "venSucursales", "venSucursales", "", true, false, 30)
        {
        }
        public virtual int codsuc
        {
            get
            {
                return ((int)(StiReport.ChangeType(this["codsuc"], typeof(int), true)));
            }
        }
        public virtual string nomsuc
        {
            get
            {
                return ((string)(StiReport.ChangeType(this["nomsuc"], typeof(string), true)));
            }
        }
    }

    /// <summary>
    /// Typed view of the full salesperson list. It reads the same column names as
    /// DatosVendedorDataSource, but with long codes and a string comision.
    /// </summary>
    public class venVendedoresDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
    {
        public venVendedoresDataSource() : base("CONECCIONAPRIXUS", "venVendedores", "venVendedores", "", true, false, 30)
        {
        }
        /// <summary>
        /// codven is long here and int in the other salesperson class, so comparing the two needs a
        /// widening or a cast.
        /// </summary>
        public virtual long codven
        {
            get
            {
                return ((long)(StiReport.ChangeType(this["codven"], typeof(long), true)));
            }
        }
        public virtual string nomven
        {
            get
            {
                return ((string)(StiReport.ChangeType(this["nomven"], typeof(string), true)));
            }
        }
        public virtual string comision
        {
            get
            {
                return ((string)(StiReport.ChangeType(this["comision"], typeof(string), true)));
            }
        }
        public virtual long codloc
        {
            get
            {
                return ((long)(StiReport.ChangeType(this["codloc"], typeof(long), true)));
            }
        }
        public virtual string cargo
        {
            get
            {
                return ((string)(StiReport.ChangeType(this["cargo"], typeof(string), true)));
            }
        }
        public virtual string fono1
        {
            get
            {
                return ((string)(StiReport.ChangeType(this["fono1"], typeof(string), true)));
            }
        }
        public virtual string fono2
        {
            get
            {
                return ((string)(StiReport.ChangeType(this["fono2"], typeof(string), true)));
            }
        }
        public virtual string celu
        {
            get
            {
                return ((string)(StiReport.ChangeType(this["celu"], typeof(string), true)));
            }
        }
        public virtual string fax
        {
            get
            {
                return ((string)(StiReport.ChangeType(this["fax"], typeof(string), true)));
            }
        }
        public virtual string email
        {
            get
            {
                return ((string)(StiReport.ChangeType(this["email"], typeof(string), true)));
            }
        }
    }

    /// <summary>
    /// Typed view of the per-salesperson statistics rows returned by the procedure. The rows carry
    /// three int columns and three decimal columns alongside codven and nomven.
    /// </summary>
    public class sp_venEstadisticasPorVendedorDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
    {

        public sp_venEstadisticasPorVendedorDataSource() : base("CONECCIONAPRIXUS", "sp_venEstadisticasPorVendedor", "sp_venEstadisticasPorVendedor", "", true, false, 30)
        {
        }
        public virtual int totcot
        {
            get
            {
                // The int columns and the decimal columns are read separately. A change in the
                // procedure's output type must be matched here, or the conversion may fail.
                return ((int)(StiReport.ChangeType(this["totcot"], typeof(int), true)));
            }
        }
        public virtual int totped
        {
            get
            {
                return ((int)(StiReport.ChangeType(this["totped"], typeof(int), true)));
            }
        }
        public virtual int totven
        {
            get
            {
                return ((int)(StiReport.ChangeType(this["totven"], typeof(int), true)));
            }
        }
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
        public virtual decimal sumcot
        {
            get
            {
                return ((decimal)(StiReport.ChangeType(this["sumcot"], typeof(decimal), true)));
            }
        }
        public virtual decimal sumped
        {
            get
            {
                return ((decimal)(StiReport.ChangeType(this["sumped"], typeof(decimal), true)));
            }
        }
        public virtual decimal sumven
        {
            get
            {
                return ((decimal)(StiReport.ChangeType(this["sumven"], typeof(decimal), true)));
            }
        }
    }

    /// <summary>
    /// Typed view of the branch row chosen through Sucursales. It reads the name, address, several
    /// int codes, a string ciudad, codigosii and correlativo.
    /// </summary>
    public class DatosSucursalDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
    {

        public DatosSucursalDataSource() : base("CONECCIONAPRIXUS", "DatosSucursal", "DatosSucursal", "", true, false, 30)
        {
        }
        public virtual int codsuc
        {
            get
            {
                return ((int)(StiReport.ChangeType(this["codsuc"], typeof(int), true)));
            }
        }
        public virtual string nomsuc
        {
            get
            {
                return ((string)(StiReport.ChangeType(this["nomsuc"], typeof(string), true)));
            }
        }
        public virtual string dirsuc
        {
            get
            {
                return ((string)(StiReport.ChangeType(this["dirsuc"], typeof(string), true)));
            }
        }
        /// <summary>
        /// comsuc, ciusuc and regsuc are read as int codes, while the city name comes from the
        /// separate string column ciudad.
        /// </summary>
        public virtual int comsuc
        {
            get
            {
                return ((int)(StiReport.ChangeType(this["comsuc"], typeof(int), true)));
            }
        }
        public virtual int ciusuc
        {
            get
            {
                return ((int)(StiReport.ChangeType(this["ciusuc"], typeof(int), true)));
            }
        }
        public virtual int regsuc
        {
            get
            {
                return ((int)(StiReport.ChangeType(this["regsuc"], typeof(int), true)));
            }
        }
        public virtual string codigosii
        {
            get
            {
                return ((string)(StiReport.ChangeType(this["codigosii"], typeof(string), true)));
            }
        }
        public virtual string ciudad
        {
            get
            {
                return ((string)(StiReport.ChangeType(this["ciudad"], typeof(string), true)));
            }
        }
        /// <summary>
        /// correlativo is converted to int like the other code columns, so a non-numeric value in
        /// that column would not fit this property.
        /// </summary>
        public virtual int correlativo
        {
            get
            {
                return ((int)(StiReport.ChangeType(this["correlativo"], typeof(int), true)));
            }
        }
    }
}
}
