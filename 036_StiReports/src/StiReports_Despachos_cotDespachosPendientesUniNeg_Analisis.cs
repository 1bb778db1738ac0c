/*
 * Builds the SQL text for a Stimulsoft report's data sources and declares typed accessors for the
 * columns each source returns. Each Get..._SqlCommand handler writes the SqlCommand of one data
 * source, splicing report values such as RutEmpresa, codsuc, Npini or analisis into the text. Most
 * values go through FormatSqlValue, which writes whole numbers bare and anything else as a quoted
 * literal. The filter lists (customers, branches, sellers, analyses, business units) each add a
 * synthetic row with code 0 and an "all" label through UNION. The main pending-dispatch query
 * passes its two dates as bound parameters instead of text, and the nested DataSource classes read
 * the current row's columns by name through StiReport.ChangeType.
 */
using System;
using System.Collections.Generic;
using System.Drawing.Printing;
using System.Resources;
using Stimulsoft.Base;
using Stimulsoft.Report;
using Stimulsoft.Report.Dialogs;
using Stimulsoft.Report.Components;
namespace StiReports
{
public partial class Report : Stimulsoft.Report.StiReport
{
/// <summary>
/// Always sends RutEmpresa as a quoted string literal, even when it is numeric, because it bypasses
/// FormatSqlValue. A null value becomes an empty string and each single quote is doubled. For
/// example, 76123456 gives execute sp_Registro_Sel '76123456'.
/// </summary>
public void Getsp_Registro_Sel_SqlCommand(object sender, EventArgs e){
string rut = this.ToString(RutEmpresa) ?? "";
this.sp_Registro_Sel.SqlCommand = "execute sp_Registro_Sel '"+rut.Replace("'", "''")+"'"
;
}
/// <summary>
/// Renders a report value as a SQL literal. Text that parses as a long with only an optional
/// leading sign, under the invariant culture, is written back as that number. Anything else is
/// wrapped in single quotes with inner quotes doubled. Traces: "-5" gives -5, "007" gives 7, "12.5"
/// and " 5" fail parsing and give '12.5' and ' 5', "O'Brien" gives 'O''Brien', and null gives ''.
/// Numbers beyond the long range also fail parsing and end up quoted.
/// </summary>
private string FormatSqlValue(object value){
string text = this.ToString(value) ?? "";
long number;
if (long.TryParse(text, System.Globalization.NumberStyles.AllowLeadingSign, System.Globalization.CultureInfo.InvariantCulture, out number))
return number.ToString(System.Globalization.CultureInfo.InvariantCulture);
// Doubling each single quote keeps the value inside one SQL string literal, so a quote in the text
// cannot close the literal early.
return "'" + text.Replace("'", "''") + "'";
}
public void GetDatosSucursal_SqlCommand(object sender, EventArgs e){
// The branch code passes through FormatSqlValue, so a numeric codsuc such as 3 produces where
// codsuc = 3, and a non-numeric value is compared as a quoted string.
this.DatosSucursal.SqlCommand = "select codsuc,nomsuc from priSucursales where codsuc = "+FormatSqlValue(codsuc)+""
;
}
public void GetconCtacte_SqlCommand(object sender, EventArgs e){
this.conCtacte.SqlCommand = "SELECT 0 AS rutcte,'(TODOS)' AS nomcte\r" +
"\nUNION\r" +
"\nSELECT  DISTINCT   conCtacte.rutcte, LTRIM(conCtacte.nomcte) as nomcte\r" +
"\n\tFROM         conCtacte INNER JOIN\r" +
"\n\tcotNotaPedido ON conCtacte.rutcte = cotNotaPedido.cliente\r" +
"\nORDER BY nomcte\r" +
"\n";
}
public void GetpriSucursales_SqlCommand(object sender, EventArgs e){
// Adds a row with code 0 and the label (TODAS) to every branch. There is no ORDER BY, so row order
// is whatever the server returns for the UNION.
this.priSucursales.SqlCommand = "SELECT 0 AS codsuc,'(TODAS)' as nomsuc \r" +
"\nUNION\r" +
"\n\tselect codsuc,nomsuc from priSucursales";
}
public void Getsp_cotDespachosPendientes_SqlCommand(object sender, EventArgs e){
// Eight values are spliced as literals and the two dates are left as the placeholders @fecini and
// @fecfin. The arguments are positional, in the order Npini, Npfin, Cliente, codsuc, @fecini,
// @fecfin, Vendedores, analisis, unineg, tipo, so any change must keep that order.
this.sp_cotDespachosPendientes.SqlCommand = "execute sp_cotDespachosPendientesUniNegAnalisis "+FormatSqlValue(Npini)+","+FormatSqlValue(Npfin)+","+FormatSqlValue(Cliente)+","+FormatSqlValue(codsuc)+",@fecini,@fecfin, "+FormatSqlValue(Vendedores)+","+FormatSqlValue(analisis)+","+FormatSqlValue(unineg)+","+FormatSqlValue(tipo)+"";
((Stimulsoft.Report.Dictionary.StiDataSource)this.sp_cotDespachosPendientes).Parameters["@fecini"].ParameterValue = FecIni;
((Stimulsoft.Report.Dictionary.StiDataSource)this.sp_cotDespachosPendientes).Parameters["@fecfin"].ParameterValue = FecFin;
}
public void GetvenVendedores_SqlCommand(object sender, EventArgs e){
this.venVendedores.SqlCommand = "SELECT 0 as codven, '(TODOS)' as nomven\r" +
"\nUNION\r" +
"\nselect codven,nomven from venVendedores";
}
public void GetConAnalisis_SqlCommand(object sender, EventArgs e){
// The first SELECT reads FROM conAnalisis with no WHERE, so it yields one identical row per table
// row; UNION collapses these to a single TODAS row, and yields none if the table is empty. Only
// analyses with tipoanalisis=1 are listed after it.
this.ConAnalisis.SqlCommand = "SELECT 0 as [codigoAnalisis]  ,'TODAS' AS [descripcion] FROM [conAnalisis] \r" +
"\nUNION\r" +
"\nSELECT [codigoAnalisis]  ,[descripcion] FROM [conAnalisis] WHERE tipoanalisis=1\r" +
"\n";
}
public void GetConUnidadNegocio_SqlCommand(object sender, EventArgs e){
this.ConUnidadNegocio.SqlCommand = "SELECT 0 as [idUniNeg]  ,'TODOS' AS [descripcion] \r" +
"\nUNION\r" +
"\nSELECT [idUniNeg]  ,[descripcion] FROM [conUnidadNegocio] ";
}
public void Getdatosfiltro_SqlCommand(object sender, EventArgs e){
this.datosfiltro.SqlCommand = "SELECT COALESCE((SELECT descripcion \r" +
"\nFROM conAnalisis\r" +
"\nwhere codigoAnalisis="+FormatSqlValue(analisis)+" AND tipoanalisis=1),'TODOS') as nomanalisis\r" +
"\n,COALESCE((SELECT [descripcion]    \r" +
"\nFROM [conUnidadNegocio]\r" +
"\nwhere idUniNeg="+FormatSqlValue(unineg)+"),'TODOS') as nomunineg\r" +
"\n";
}
/// <summary>
/// Typed view of the result of sp_Registro_Sel on the CONECCIONAPRIXUS connection. The constructor
/// supplies the connection name and the data source name and alias. Each property reads the current
/// row's column by name through the StiDataSource indexer, converts it with StiReport.ChangeType,
/// and casts it to the declared type.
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
			return ((int)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["idcomuna"], typeof(int), true)));
		}
	}
	public virtual string empresa
	{
		get
		{
			return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["empresa"], typeof(string), true)));
		}
	}
	public virtual int rutemp
	{
		get
		{
			return ((int)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["rutemp"], typeof(int), true)));
		}
	}
	public virtual string digemp
	{
		get
		{
			return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["digemp"], typeof(string), true)));
		}
	}
	public virtual string diremp
	{
		get
		{
			return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["diremp"], typeof(string), true)));
		}
	}
	public virtual int regemp
	{
		get
		{
			return ((int)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["regemp"], typeof(int), true)));
		}
	}
	public virtual string ciudad
	{
		get
		{
			return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["ciudad"], typeof(string), true)));
		}
	}
	public virtual string fonemp1
	{
		get
		{
			return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["fonemp1"], typeof(string), true)));
		}
	}
	public virtual string faxemp1
	{
		get
		{
			return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["faxemp1"], typeof(string), true)));
		}
	}
	public virtual string emaemp
	{
		get
		{
			return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["emaemp"], typeof(string), true)));
		}
	}
	public virtual string giremp
	{
		get
		{
			return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["giremp"], typeof(string), true)));
		}
	}
	public virtual string Comuna
	{
		get
		{
			return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["Comuna"], typeof(string), true)));
		}
	}
	/// <summary>
	/// The image column is read as a raw byte array and is not decoded here.
	/// </summary>
	public virtual byte[] imagen1
	{
		get
		{
			return ((byte[])(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["imagen1"], typeof(byte[]), true)));
		}
	}
	public virtual string codigo_postal
	{
		get
		{
			return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["codigo_postal"], typeof(string), true)));
		}
	}
	public virtual int codigo_actividad
	{
		get
		{
			return ((int)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["codigo_actividad"], typeof(int), true)));
		}
	}
	public virtual string nombre_rep
	{
		get
		{
			return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["nombre_rep"], typeof(string), true)));
		}
	}
	public virtual int rut_rep
	{
		get
		{
			return ((int)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["rut_rep"], typeof(int), true)));
		}
	}
	public virtual string dv_rep
	{
		get
		{
			return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["dv_rep"], typeof(string), true)));
		}
	}
	public virtual string giro
	{
		get
		{
			return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["giro"], typeof(string), true)));
		}
	}
	public virtual string oficina_sii
	{
		get
		{
			return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["oficina_sii"], typeof(string), true)));
		}
	}
	/// <summary>
	/// Date columns are converted to System.DateTime before the cast.
	/// </summary>
	public virtual System.DateTime fecha_resol
	{
		get
		{
			return ((System.DateTime)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["fecha_resol"], typeof(System.DateTime), true)));
		}
	}
	public virtual int numero_resol
	{
		get
		{
			return ((int)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["numero_resol"], typeof(int), true)));
		}
	}
	public virtual string observaciones
	{
		get
		{
			return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["observaciones"], typeof(string), true)));
		}
	}
	public virtual string nombre_fantasia
	{
		get
		{
			return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["nombre_fantasia"], typeof(string), true)));
		}
	}
	public virtual string rut_firmante
	{
		get
		{
			return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["rut_firmante"], typeof(string), true)));
		}
	}
	public virtual System.DateTime fecha_resol_bol
	{
		get
		{
			return ((System.DateTime)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["fecha_resol_bol"], typeof(System.DateTime), true)));
		}
	}
	public virtual int numero_resol_bol
	{
		get
		{
			return ((int)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["numero_resol_bol"], typeof(int), true)));
		}
	}
	public virtual string nombre_Acepta
	{
		get
		{
			return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["nombre_Acepta"], typeof(string), true)));
		}
	}
	public virtual string pais
	{
		get
		{
			return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["pais"], typeof(string), true)));
		}
	}
	public virtual string num_legal
	{
		get
		{
			return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["num_legal"], typeof(string), true)));
		}
	}
}
/// <summary>
/// Column accessors for the single-branch query built in GetDatosSucursal_SqlCommand. codsuc is
/// read as a long.
/// </summary>
public class DatosSucursalDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
{
	public DatosSucursalDataSource() : 
			base("CONECCIONAPRIXUS", "DatosSucursal", "DatosSucursal", "", true, false, 30)
	{
	}
	public virtual string nomsuc
	{
		get
		{
			return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["nomsuc"], typeof(string), true)));
		}
	}
	public virtual long codsuc
	{
		get
		{
			return ((long)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["codsuc"], typeof(long), true)));
		}
	}
}
/// <summary>
/// Column accessors for the customer filter list. rutcte is read as a string even though the
/// synthetic first row supplies the number 0; ChangeType performs the conversion.
/// </summary>
public class conCtacteDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
{
	public conCtacteDataSource() : 
			base("CONECCIONAPRIXUS", "conCtacte", "conCtacte", "", true, false, 30)
	{
	}
	public virtual string rutcte
	{
		get
		{
			return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["rutcte"], typeof(string), true)));
		}
	}
	public virtual string digcte
	{
		get
		{
			return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["digcte"], typeof(string), true)));
		}
	}
	public virtual string nomcte
	{
		get
		{
			return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["nomcte"], typeof(string), true)));
		}
	}
}
/// <summary>
/// Column accessors for the branch filter list, including the code 0 (TODAS) row. codsuc is read as
/// a long.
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
			return ((long)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["codsuc"], typeof(long), true)));
		}
	}
	public virtual string nomsuc
	{
		get
		{
			return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["nomsuc"], typeof(string), true)));
		}
	}
}
/// <summary>
/// Column accessors for the rows returned by sp_cotDespachosPendientesUniNegAnalisis. Quantities,
/// price and totals are read as decimal, and each analysis and business-unit detail has an int code
/// paired with its description.
/// </summary>
public class sp_cotDespachosPendientesDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
{
	public sp_cotDespachosPendientesDataSource() : 
			base("CONECCIONAPRIXUS", "sp_cotDespachosPendientes", "sp_cotDespachosPendientes", "", true, false, 30)
	{
	}
	public virtual int NP
	{
		get
		{
			return ((int)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["NP"], typeof(int), true)));
		}
	}
	public virtual string Orden_de_Compra
	{
		get
		{
			return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["Orden_de_Compra"], typeof(string), true)));
		}
	}
	public virtual string Vendedor
	{
		get
		{
			return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["Vendedor"], typeof(string), true)));
		}
	}
	public virtual string RutCliente
	{
		get
		{
			return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["RutCliente"], typeof(string), true)));
		}
	}
	public virtual string Cliente
	{
		get
		{
			return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["Cliente"], typeof(string), true)));
		}
	}
	public virtual string Articulo
	{
		get
		{
			return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["Articulo"], typeof(string), true)));
		}
	}
	public virtual string Analisis
	{
		get
		{
			return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["Analisis"], typeof(string), true)));
		}
	}
	public virtual System.DateTime Fecha_Entrega
	{
		get
		{
			return ((System.DateTime)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["Fecha_Entrega"], typeof(System.DateTime), true)));
		}
	}
	public virtual System.DateTime fecha_ingreso
	{
		get
		{
			return ((System.DateTime)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["fecha_ingreso"], typeof(System.DateTime), true)));
		}
	}
	public virtual decimal Cantidad_Solicitada
	{
		get
		{
			return ((decimal)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["Cantidad_Solicitada"], typeof(decimal), true)));
		}
	}
	public virtual decimal Cantidad_Despachada
	{
		get
		{
			return ((decimal)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["Cantidad_Despachada"], typeof(decimal), true)));
		}
	}
	public virtual decimal Saldo
	{
		get
		{
			return ((decimal)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["Saldo"], typeof(decimal), true)));
		}
	}
	public virtual decimal Precio
	{
		get
		{
			return ((decimal)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["Precio"], typeof(decimal), true)));
		}
	}
	public virtual decimal Total
	{
		get
		{
			return ((decimal)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["Total"], typeof(decimal), true)));
		}
	}
	public virtual string nomart
	{
		get
		{
			return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["nomart"], typeof(string), true)));
		}
	}
	public virtual int codanadetalle
	{
		get
		{
			return ((int)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["codanadetalle"], typeof(int), true)));
		}
	}
	public virtual string analisisdetalle
	{
		get
		{
			return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["analisisdetalle"], typeof(string), true)));
		}
	}
	public virtual int coduninegdetalle
	{
		get
		{
			return ((int)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["coduninegdetalle"], typeof(int), true)));
		}
	}
	public virtual string uninegdetalle
	{
		get
		{
			return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["uninegdetalle"], typeof(string), true)));
		}
	}
}
public class venVendedoresDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
{
	public venVendedoresDataSource() : 
			base("CONECCIONAPRIXUS", "venVendedores", "venVendedores", "", true, false, 30)
	{
	}
	public virtual long codven
	{
		get
		{
			return ((long)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["codven"], typeof(long), true)));
		}
	}
	public virtual string nomven
	{
		get
		{
			return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["nomven"], typeof(string), true)));
		}
	}
}
/// <summary>
/// Column accessors for the analysis filter list. codigoAnalisis is an int and 0 stands for the
/// TODAS row.
/// </summary>
public class ConAnalisisDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
{
	public ConAnalisisDataSource() : 
			base("CONECCIONAPRIXUS", "ConAnalisis", "ConAnalisis", "", true, false, 30)
	{
	}
	public virtual int codigoAnalisis
	{
		get
		{
			return ((int)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["codigoAnalisis"], typeof(int), true)));
		}
	}
	public virtual string descripcion
	{
		get
		{
			return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["descripcion"], typeof(string), true)));
		}
	}
}
public class ConUnidadNegocioDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
{
	public ConUnidadNegocioDataSource() : 
			base("CONECCIONAPRIXUS", "ConUnidadNegocio", "ConUnidadNegocio", "", true, false, 30)
	{
	}
	public virtual int idUniNeg
	{
		get
		{
			return ((int)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["idUniNeg"], typeof(int), true)));
		}
	}
	public virtual string descripcion
	{
		get
		{
			return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["descripcion"], typeof(string), true)));
		}
	}
}
/// <summary>
/// Column accessors for the single row built in Getdatosfiltro_SqlCommand, holding the resolved
/// analysis and business-unit names.
/// </summary>
public class datosfiltroDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
{
	public datosfiltroDataSource() : 
			base("CONECCIONAPRIXUS", "datosfiltro", "datosfiltro", "", true, false, 30)
	{
	}
	public virtual string nomanalisis
	{
		get
		{
			return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["nomanalisis"], typeof(string), true)));
		}
	}
	public virtual string nomunineg
	{
		get
		{
			return ((string)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["nomunineg"], typeof(string), true)));
		}
	}
}
}
}
