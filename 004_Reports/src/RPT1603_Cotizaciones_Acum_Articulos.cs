using System;
using Stimulsoft.Base.Drawing;
using Stimulsoft.Report;
using Stimulsoft.Report.Dialogs;
using Stimulsoft.Report.Components;
using System.Drawing.Drawing2D;
using System.Drawing.Imaging;
using System.Drawing.Printing;

namespace Reports
{
    public partial class Report : Stimulsoft.Report.StiReport
    {
	
        public void Getsp_Registro_Sel_SqlCommand(object sender, System.EventArgs e)
		{
			// The value goes inside a quoted SQL literal, so each single quote is doubled to keep
			// it one literal. A null RutEmpresa becomes an empty literal, so the procedure is
			// still called with one argument.
			sp_Registro_Sel.SqlCommand = "execute sp_Registro_Sel '" + (ToString(RutEmpresa) ?? "").Replace("'", "''") + "'";
		}
	
        public void Getsp_cotInformeporArticulo_SqlCommand(object sender, System.EventArgs e)
		{
			// Each @name in this text must match a key in the Parameters collection set below. The
			// indexer looks parameters up by name, so renaming one here without renaming its entry
			// breaks the lookup.
			sp_cotInformeporArticulo.SqlCommand = "execute sp_cotInformeporArticulo @fecini,@fecfin,@codfam,@codsub,@artini,@artfin,@codloc,@coddoc,@tipo,@cliente";
			((Stimulsoft.Report.Dictionary.StiDataSource)(sp_cotInformeporArticulo)).Parameters["@fecini"].ParameterValue = FECINI;
			((Stimulsoft.Report.Dictionary.StiDataSource)(sp_cotInformeporArticulo)).Parameters["@fecfin"].ParameterValue = FECFIN;
			((Stimulsoft.Report.Dictionary.StiDataSource)(sp_cotInformeporArticulo)).Parameters["@codfam"].ParameterValue = '*';
			((Stimulsoft.Report.Dictionary.StiDataSource)(sp_cotInformeporArticulo)).Parameters["@codsub"].ParameterValue = '*';
			((Stimulsoft.Report.Dictionary.StiDataSource)(sp_cotInformeporArticulo)).Parameters["@artini"].ParameterValue = 0;
			((Stimulsoft.Report.Dictionary.StiDataSource)(sp_cotInformeporArticulo)).Parameters["@artfin"].ParameterValue = 'Z';
			((Stimulsoft.Report.Dictionary.StiDataSource)(sp_cotInformeporArticulo)).Parameters["@codloc"].ParameterValue = codsuc;
			((Stimulsoft.Report.Dictionary.StiDataSource)(sp_cotInformeporArticulo)).Parameters["@coddoc"].ParameterValue = 2;
			((Stimulsoft.Report.Dictionary.StiDataSource)(sp_cotInformeporArticulo)).Parameters["@tipo"].ParameterValue = 1;
			((Stimulsoft.Report.Dictionary.StiDataSource)(sp_cotInformeporArticulo)).Parameters["@cliente"].ParameterValue = 0;
		}
	
        public void GetvenVendedores_SqlCommand(object sender, System.EventArgs e)
        {
            venVendedores.SqlCommand = "SELECT 0 as codven, \'TODOS\' as nomven\r\nUNION\r\nselect codven,nomven from venVendedores";
        }
	
        public void GetpriSucursales_SqlCommand(object sender, System.EventArgs e)
        {
            // Works like the seller list: a synthetic codsuc 0 row named TODAS is prepended, UNION
            // drops exact duplicates, and there is no ORDER BY. Choosing 0 in the UI therefore
            // feeds 0 into codsuc.
            priSucursales.SqlCommand = "SELECT 0 AS codsuc, \'TODAS\' as nomsuc\r\nUNION\r\nSELECT codsuc,nomsuc FROM priSucursales";
        }

    public void GetDatosVendedor_SqlCommand(object sender, System.EventArgs e)
    {
        DatosVendedor.SqlCommand = "select * from venvendedores where codven = 0";
    }
    
        public void GetDatosSucursal_SqlCommand(object sender, System.EventArgs e)
    {
        // codsuc is appended as text rather than bound as a parameter, so its string form must be
        // a valid SQL number. When codsuc is 0 (TODAS), this query returns a row only if
        // priSucursales holds a real branch 0.
        DatosSucursal.SqlCommand = "select * from priSucursales where codsuc= " + ToString(codsuc);
    }

        /// <summary>
        /// Typed wrapper over the result of sp_Registro_Sel, the company registration data. Each
        /// property reads the column of the same name from the current row. Renaming a column in
        /// the procedure therefore breaks the matching getter at run time, not at compile time.
        /// </summary>
        public class sp_Registro_SelDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
		{

			/// <summary>
			/// Binds to the connection named CONECCIONAPRIXUS. The SQL text starts empty and is
			/// filled in by Getsp_Registro_Sel_SqlCommand before the query runs.
			/// </summary>
			public sp_Registro_SelDataSource() : 
					base("CONECCIONAPRIXUS", "sp_Registro_Sel", "sp_Registro_Sel", "", true, false, 30)
			{
			}

			public virtual int idcomuna
			{
				get
				{
					// Every getter follows this pattern: it reads the value by column name from
					// the current row and converts it with StiReport.ChangeType to the declared
					// CLR type. The cast that follows expects that exact type.
					return ((int)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["idcomuna"], typeof(int), true)));
				}
			}

			public virtual string empresa
			{
				get
				{
					return ((string)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["empresa"], typeof(string), true)));
				}
			}

			/// <summary>
			///             dataset "rutemp", type "I"
			/// </summary>
			public virtual int rutemp
			{
				get
				{
					return ((int)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["rutemp"], typeof(int), true)));
				}
			}

			/// <summary>
			///             dataset "digemp", type "C"
			/// </summary>
			public virtual string digemp
			{
				get
				{
					return ((string)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["digemp"], typeof(string), true)));
				}
			}

			/// <summary>
			///             dataset "diremp", type "C"
			/// </summary>
			public virtual string diremp
			{
				get
				{
					return ((string)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["diremp"], typeof(string), true)));
				}
			}

			/// <summary>
			///             dataset "regemp", type "I"
			/// </summary>
			public virtual int regemp
			{
				get
				{
					return ((int)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["regemp"], typeof(int), true)));
				}
			}

			/// <summary>
			///             dataset "ciudad", type "C"
			/// </summary>
			public virtual string ciudad
			{
				get
				{
					return ((string)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["ciudad"], typeof(string), true)));
				}
			}

			/// <summary>
			///             dataset "fonemp1", type "C"
			/// </summary>
			public virtual string fonemp1
			{
				get
				{
					return ((string)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["fonemp1"], typeof(string), true)));
				}
			}

			/// <summary>
			///             dataset "faxemp1", type "C"
			/// </summary>
			public virtual string faxemp1
			{
				get
				{
					return ((string)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["faxemp1"], typeof(string), true)));
				}
			}

			/// <summary>
			///             dataset "emaemp", type "C"
			/// </summary>
			public virtual string emaemp
			{
				get
				{
					return ((string)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["emaemp"], typeof(string), true)));
				}
			}

			/// <summary>
			///             dataset "giremp", type "C"
			/// </summary>
			public virtual string giremp
			{
				get
				{
					return ((string)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["giremp"], typeof(string), true)));
				}
			}

			/// <summary>
			///             dataset "Comuna", type "C"
			/// </summary>
			public virtual string Comuna
			{
				get
				{
					return ((string)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["Comuna"], typeof(string), true)));
				}
			}

			/// <summary>
			///             dataset "imagen1", type "TM"
			/// </summary>
			public virtual byte[] imagen1
			{
				get
				{
					// The image column is exposed as a raw byte array. Any decoding into a picture
					// happens in the report component that uses it.
					return ((byte[])(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["imagen1"], typeof(byte[]), true)));
				}
			}

			/// <summary>
			///             dataset "codigo_postal", type "C"
			/// </summary>
			public virtual string codigo_postal
			{
				get
				{
					return ((string)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["codigo_postal"], typeof(string), true)));
				}
			}

			/// <summary>
			///             dataset "codigo_actividad", type "I"
			/// </summary>
			public virtual int codigo_actividad
			{
				get
				{
					return ((int)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["codigo_actividad"], typeof(int), true)));
				}
			}

			/// <summary>
			///             dataset "nombre_rep", type "C"
			/// </summary>
			public virtual string nombre_rep
			{
				get
				{
					return ((string)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["nombre_rep"], typeof(string), true)));
				}
			}

			/// <summary>
			///             dataset "rut_rep", type "I"
			/// </summary>
			public virtual int rut_rep
			{
				get
				{
					return ((int)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["rut_rep"], typeof(int), true)));
				}
			}

			/// <summary>
			///             dataset "dv_rep", type "C"
			/// </summary>
			public virtual string dv_rep
			{
				get
				{
					return ((string)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["dv_rep"], typeof(string), true)));
				}
			}

			/// <summary>
			///             dataset "giro", type "C"
			/// </summary>
			public virtual string giro
			{
				get
				{
					return ((string)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["giro"], typeof(string), true)));
				}
			}

			/// <summary>
			///             dataset "oficina_sii", type "C"
			/// </summary>
			public virtual string oficina_sii
			{
				get
				{
					return ((string)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["oficina_sii"], typeof(string), true)));
				}
			}

			/// <summary>
			///             dataset "fecha_resol", type "D"
			/// </summary>
			public virtual System.DateTime fecha_resol
			{
				get
				{
					// Date columns are read as System.DateTime, a value type. Whatever ChangeType
					// returns for an empty value must therefore still cast to DateTime.
					return ((System.DateTime)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["fecha_resol"], typeof(System.DateTime), true)));
				}
			}

			/// <summary>
			///             dataset "numero_resol", type "I"
			/// </summary>
			public virtual int numero_resol
			{
				get
				{
					return ((int)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["numero_resol"], typeof(int), true)));
				}
			}

			/// <summary>
			///             dataset "observaciones", type "C"
			/// </summary>
			public virtual string observaciones
			{
				get
				{
					return ((string)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["observaciones"], typeof(string), true)));
				}
			}

			/// <summary>
			///             dataset "nombre_fantasia", type "C"
			/// </summary>
			public virtual string nombre_fantasia
			{
				get
				{
					return ((string)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["nombre_fantasia"], typeof(string), true)));
				}
			}

			/// <summary>
			///             dataset "rut_firmante", type "C"
			/// </summary>
			public virtual string rut_firmante
			{
				get
				{
					return ((string)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["rut_firmante"], typeof(string), true)));
				}
			}

			/// <summary>
			///             dataset "fecha_resol_bol", type "D"
			/// </summary>
			public virtual System.DateTime fecha_resol_bol
			{
				get
				{
					return ((System.DateTime)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["fecha_resol_bol"], typeof(System.DateTime), true)));
				}
			}

			/// <summary>
			///             dataset "numero_resol_bol", type "I"
			/// </summary>
			public virtual int numero_resol_bol
			{
				get
				{
					return ((int)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["numero_resol_bol"], typeof(int), true)));
				}
			}

			/// <summary>
			///             dataset "nombre_Acepta", type "C"
			/// </summary>
			public virtual string nombre_Acepta
			{
				get
				{
					return ((string)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["nombre_Acepta"], typeof(string), true)));
				}
			}

			/// <summary>
			///             dataset "pais", type "C"
			/// </summary>
			public virtual string pais
			{
				get
				{
					return ((string)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["pais"], typeof(string), true)));
				}
			}

			/// <summary>
			///             dataset "num_legal", type "C"
			/// </summary>
			public virtual string num_legal
			{
				get
				{
					return ((string)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["num_legal"], typeof(string), true)));
				}
			}
		}

    public partial class sp_cotInformeporArticuloDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
		{

			/// <summary>
			/// Typed wrapper over the result of sp_cotInformeporArticulo, one row per quotation
			/// line. It uses the same connection, and its SQL text and parameter values are
			/// supplied by Getsp_cotInformeporArticulo_SqlCommand.
			/// </summary>
			public sp_cotInformeporArticuloDataSource() : 
					base("CONECCIONAPRIXUS", "sp_cotInformeporArticulo", "sp_cotInformeporArticulo", "", true, false, 30)
			{
			}

			/// <summary>
			///             dataset "coddoc", type "I"
			/// </summary>
			public virtual int coddoc
			{
				get
				{
					return ((int)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["coddoc"], typeof(int), true)));
				}
			}

			/// <summary>
			///             dataset "numdoc", type "I"
			/// </summary>
			public virtual int numdoc
			{
				get
				{
					return ((int)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["numdoc"], typeof(int), true)));
				}
			}

			/// <summary>
			///             dataset "cotizacion", type "I"
			/// </summary>
			public virtual int cotizacion
			{
				get
				{
					return ((int)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["cotizacion"], typeof(int), true)));
				}
			}

			/// <summary>
			///             dataset "fecha_ingreso", type "D"
			/// </summary>
			public virtual System.DateTime fecha_ingreso
			{
				get
				{
					return ((System.DateTime)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["fecha_ingreso"], typeof(System.DateTime), true)));
				}
			}

			/// <summary>
			///             dataset "ult_despacho", type "D"
			/// </summary>
			public virtual System.DateTime ult_despacho
			{
				get
				{
					return ((System.DateTime)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["ult_despacho"], typeof(System.DateTime), true)));
				}
			}

			/// <summary>
			///             dataset "nro_despacho", type "I"
			/// </summary>
			public virtual int nro_despacho
			{
				get
				{
					return ((int)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["nro_despacho"], typeof(int), true)));
				}
			}

			/// <summary>
			///             dataset "orden_compra", type "I"
			/// </summary>
			public virtual int orden_compra
			{
				get
				{
					return ((int)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["orden_compra"], typeof(int), true)));
				}
			}

			/// <summary>
			///             dataset "cliente", type "I"
			/// </summary>
			public virtual int cliente
			{
				get
				{
					return ((int)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["cliente"], typeof(int), true)));
				}
			}

			/// <summary>
			///             dataset "sucursal", type "I"
			/// </summary>
			public virtual int sucursal
			{
				get
				{
					return ((int)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["sucursal"], typeof(int), true)));
				}
			}

			/// <summary>
			///             dataset "contacto", type "I"
			/// </summary>
			public virtual int contacto
			{
				get
				{
					return ((int)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["contacto"], typeof(int), true)));
				}
			}

			/// <summary>
			///             dataset "plazo_entrega", type "C"
			/// </summary>
			public virtual string plazo_entrega
			{
				get
				{
					return ((string)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["plazo_entrega"], typeof(string), true)));
				}
			}

			/// <summary>
			///             dataset "vendedor", type "I"
			/// </summary>
			public virtual int vendedor
			{
				get
				{
					return ((int)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["vendedor"], typeof(int), true)));
				}
			}

			/// <summary>
			///             dataset "analisis", type "I"
			/// </summary>
			public virtual int analisis
			{
				get
				{
					return ((int)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["analisis"], typeof(int), true)));
				}
			}

			/// <summary>
			///             dataset "comentarios", type "C"
			/// </summary>
			public virtual string comentarios
			{
				get
				{
					return ((string)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["comentarios"], typeof(string), true)));
				}
			}

			/// <summary>
			///             dataset "cod_articulo", type "C"
			/// </summary>
			public virtual string cod_articulo
			{
				get
				{
					return ((string)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["cod_articulo"], typeof(string), true)));
				}
			}

			/// <summary>
			///             dataset "cod_articulo_cli", type "C"
			/// </summary>
			public virtual string cod_articulo_cli
			{
				get
				{
					return ((string)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["cod_articulo_cli"], typeof(string), true)));
				}
			}

			/// <summary>
			///             dataset "cantidad", type "M"
			/// </summary>
			public virtual decimal cantidad
			{
				get
				{
					// Quantities and prices are decimal, so fractional units and amounts are kept
					// as they are.
					return ((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["cantidad"], typeof(decimal), true)));
				}
			}

			/// <summary>
			///             dataset "costo", type "I"
			/// </summary>
			public virtual int costo
			{
				get
				{
					// costo is exposed as int, so a cost with a fractional part cannot be
					// represented here.
					return ((int)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["costo"], typeof(int), true)));
				}
			}

			/// <summary>
			///             dataset "moneda", type "I"
			/// </summary>
			public virtual int moneda
			{
				get
				{
					return ((int)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["moneda"], typeof(int), true)));
				}
			}

			/// <summary>
			///             dataset "tasa", type "M"
			/// </summary>
			public virtual decimal tasa
			{
				get
				{
					return ((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["tasa"], typeof(decimal), true)));
				}
			}

			/// <summary>
			///             dataset "precio", type "M"
			/// </summary>
			public virtual decimal precio
			{
				get
				{
					return ((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["precio"], typeof(decimal), true)));
				}
			}

			/// <summary>
			///             dataset "forma_pago", type "I"
			/// </summary>
			public virtual int forma_pago
			{
				get
				{
					return ((int)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["forma_pago"], typeof(int), true)));
				}
			}

			/// <summary>
			///             dataset "cantidad_dias", type "I"
			/// </summary>
			public virtual int cantidad_dias
			{
				get
				{
					return ((int)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["cantidad_dias"], typeof(int), true)));
				}
			}

			/// <summary>
			///             dataset "estado", type "I"
			/// </summary>
			public virtual int estado
			{
				get
				{
					return ((int)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["estado"], typeof(int), true)));
				}
			}

			/// <summary>
			///             dataset "impreso", type "C"
			/// </summary>
			public virtual string impreso
			{
				get
				{
					return ((string)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["impreso"], typeof(string), true)));
				}
			}

			/// <summary>
			///             dataset "listaprecio", type "I"
			/// </summary>
			public virtual int listaprecio
			{
				get
				{
					return ((int)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["listaprecio"], typeof(int), true)));
				}
			}

			/// <summary>
			///             dataset "subtotal", type "M"
			/// </summary>
			public virtual decimal subtotal
			{
				// The dataset type is M, and the property is decimal. Any fractional part of subtotal
				// is kept when the value is converted, for example 1234.56 comes through
				// unchanged.
				get
				{
					return ((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["subtotal"], typeof(decimal), true)));
				}
			}

			/// <summary>
			///             dataset "descuento", type "M"
			/// </summary>
			public virtual decimal descuento
			{
				// Like subtotal, descuento is an M column exposed as decimal, so a fractional
				// discount comes through unrounded, as descuento1 does for the lines.
				get
				{
					return ((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["descuento"], typeof(decimal), true)));
				}
			}

			/// <summary>
			///             dataset "poriva", type "M"
			/// </summary>
			public virtual decimal poriva
			{
				get
				{
					// poriva is decimal, so rates like 19.5 are kept exactly.
					return ((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["poriva"], typeof(decimal), true)));
				}
			}

			/// <summary>
			///             dataset "loging", type "C"
			/// </summary>
			public virtual string loging
			{
				get
				{
					return ((string)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["loging"], typeof(string), true)));
				}
			}

			/// <summary>
			///             dataset "fecing", type "DT"
			/// </summary>
			public virtual System.DateTime fecing
			{
				get
				{
					// fecing and fecmod are DT columns, so they carry a time of day. Columns
					// marked D are used only for their date.
					return ((System.DateTime)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["fecing"], typeof(System.DateTime), true)));
				}
			}

			/// <summary>
			///             dataset "logmod", type "C"
			/// </summary>
			public virtual string logmod
			{
				get
				{
					return ((string)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["logmod"], typeof(string), true)));
				}
			}

			/// <summary>
			///             dataset "fecmod", type "DT"
			/// </summary>
			public virtual System.DateTime fecmod
			{
				get
				{
					return ((System.DateTime)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["fecmod"], typeof(System.DateTime), true)));
				}
			}

			/// <summary>
			///             dataset "fecha_validez", type "D"
			/// </summary>
			public virtual System.DateTime fecha_validez
			{
				get
				{
					return ((System.DateTime)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["fecha_validez"], typeof(System.DateTime), true)));
				}
			}

			/// <summary>
			///             dataset "codloc", type "I"
			/// </summary>
			public virtual int codloc
			{
				get
				{
					return ((int)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["codloc"], typeof(int), true)));
				}
			}

			/// <summary>
			///             dataset "codbod", type "I"
			/// </summary>
			public virtual int codbod
			{
				get
				{
					return ((int)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["codbod"], typeof(int), true)));
				}
			}

			/// <summary>
			///             dataset "dir_des", type "C"
			/// </summary>
			public virtual string dir_des
			{
				get
				{
					return ((string)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["dir_des"], typeof(string), true)));
				}
			}

			/// <summary>
			///             dataset "com_des", type "C"
			/// </summary>
			public virtual string com_des
			{
				get
				{
					return ((string)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["com_des"], typeof(string), true)));
				}
			}

			/// <summary>
			///             dataset "ciu_des", type "C"
			/// </summary>
			public virtual string ciu_des
			{
				get
				{
					return ((string)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["ciu_des"], typeof(string), true)));
				}
			}

			/// <summary>
			///             dataset "exento", type "M"
			/// </summary>
			public virtual decimal exento
			{
				get
				{
					// exento is an M column exposed as decimal, like mon_exento. Totals
					// built from the two therefore keep their fractions.
					return ((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["exento"], typeof(decimal), true)));
				}
			}

			/// <summary>
			///             dataset "mon_iva", type "M"
			/// </summary>
			public virtual decimal mon_iva
			{
				get
				{
					return ((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["mon_iva"], typeof(decimal), true)));
				}
			}

			/// <summary>
			///             dataset "mon_exento", type "M"
			/// </summary>
			public virtual decimal mon_exento
			{
				get
				{
					return ((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["mon_exento"], typeof(decimal), true)));
				}
			}

			/// <summary>
			///             dataset "totimpadi", type "M"
			/// </summary>
			public virtual decimal totimpadi
			{
				get
				{
					return ((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["totimpadi"], typeof(decimal), true)));
				}
			}

			/// <summary>
			///             dataset "motivo", type "C"
			/// </summary>
			public virtual string motivo
			{
				get
				{
					return ((string)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["motivo"], typeof(string), true)));
				}
			}

			/// <summary>
			///             dataset "fecha_termino", type "D"
			/// </summary>
			public virtual System.DateTime fecha_termino
			{
				get
				{
					return ((System.DateTime)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["fecha_termino"], typeof(System.DateTime), true)));
				}
			}

			/// <summary>
			///             dataset "coddoc1", type "I"
			/// </summary>
			public virtual int coddoc1
			{
				get
				{
					// Columns with a trailing 1 (coddoc1, numdoc1, cod_articulo1, cantidad1,
					// precio1, fecha_termino1) are separate columns returned by the procedure, and
					// the suffix keeps their names unique. They are not aliases of the unsuffixed
					// properties, so swapping one for the other changes which value is shown.
					return ((int)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["coddoc1"], typeof(int), true)));
				}
			}

			/// <summary>
			///             dataset "numdoc1", type "I"
			/// </summary>
			public virtual int numdoc1
			{
				get
				{
					return ((int)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["numdoc1"], typeof(int), true)));
				}
			}

			/// <summary>
			///             dataset "numlin", type "I"
			/// </summary>
			public virtual int numlin
			{
				get
				{
					// numlin is the only line-number column, so ordering the lines inside one
					// document relies on it.
					return ((int)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["numlin"], typeof(int), true)));
				}
			}

			/// <summary>
			///             dataset "cod_articulo1", type "C"
			/// </summary>
			public virtual string cod_articulo1
			{
				get
				{
					return ((string)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["cod_articulo1"], typeof(string), true)));
				}
			}

			/// <summary>
			///             dataset "cantidad1", type "M"
			/// </summary>
			public virtual decimal cantidad1
			{
				get
				{
					return ((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["cantidad1"], typeof(decimal), true)));
				}
			}

			/// <summary>
			///             dataset "precio1", type "M"
			/// </summary>
			public virtual decimal precio1
			{
				get
				{
					return ((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["precio1"], typeof(decimal), true)));
				}
			}

			/// <summary>
			///             dataset "porcdescuento", type "M"
			/// </summary>
			public virtual decimal porcdescuento
			{
				get
				{
					return ((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["porcdescuento"], typeof(decimal), true)));
				}
			}

			/// <summary>
			///             dataset "descuento1", type "M"
			/// </summary>
			public virtual decimal descuento1
			{
				get
				{
					return ((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["descuento1"], typeof(decimal), true)));
				}
			}

			/// <summary>
			///             dataset "total", type "M"
			/// </summary>
			public virtual decimal total
			{
				get
				{
					return ((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["total"], typeof(decimal), true)));
				}
			}

			/// <summary>
			///             dataset "prelis", type "M"
			/// </summary>
			public virtual decimal prelis
			{
				get
				{
					return ((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["prelis"], typeof(decimal), true)));
				}
			}

			/// <summary>
			///             dataset "glosa", type "C"
			/// </summary>
			public virtual string glosa
			{
				get
				{
					return ((string)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["glosa"], typeof(string), true)));
				}
			}

			/// <summary>
			///             dataset "cant_des", type "M"
			/// </summary>
			public virtual decimal cant_des
			{
				get
				{
					return ((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["cant_des"], typeof(decimal), true)));
				}
			}

			/// <summary>
			///             dataset "canalt", type "M"
			/// </summary>
			public virtual decimal canalt
			{
				get
				{
					return ((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["canalt"], typeof(decimal), true)));
				}
			}

			/// <summary>
			///             dataset "porcadicional", type "M"
			/// </summary>
			public virtual decimal porcadicional
			{
				get
				{
					return ((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["porcadicional"], typeof(decimal), true)));
				}
			}

			/// <summary>
			///             dataset "adicional", type "M"
			/// </summary>
			public virtual decimal adicional
			{
				get
				{
					return ((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["adicional"], typeof(decimal), true)));
				}
			}

			/// <summary>
			///             dataset "codcen", type "I"
			/// </summary>
			public virtual int codcen
			{
				get
				{
					return ((int)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["codcen"], typeof(int), true)));
				}
			}

			/// <summary>
			///             dataset "codana", type "I"
			/// </summary>
			public virtual int codana
			{
				get
				{
					return ((int)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["codana"], typeof(int), true)));
				}
			}

			/// <summary>
			///             dataset "tip_impadi", type "I"
			/// </summary>
			public virtual int tip_impadi
			{
				get
				{
					return ((int)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["tip_impadi"], typeof(int), true)));
				}
			}

			/// <summary>
			///             dataset "fecha_entrega", type "D"
			/// </summary>
			public virtual System.DateTime fecha_entrega
			{
				get
				{
					return ((System.DateTime)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["fecha_entrega"], typeof(System.DateTime), true)));
				}
			}

			/// <summary>
			///             dataset "fecha_termino1", type "D"
			/// </summary>
			public virtual System.DateTime fecha_termino1
			{
				get
				{
					return ((System.DateTime)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["fecha_termino1"], typeof(System.DateTime), true)));
				}
			}

			/// <summary>
			///             dataset "dirdes", type "C"
			/// </summary>
			public virtual string dirdes
			{
				get
				{
					return ((string)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["dirdes"], typeof(string), true)));
				}
			}

			/// <summary>
			///             dataset "comdes", type "C"
			/// </summary>
			public virtual string comdes
			{
				get
				{
					return ((string)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["comdes"], typeof(string), true)));
				}
			}

			/// <summary>
			///             dataset "ciudes", type "C"
			/// </summary>
			public virtual string ciudes
			{
				get
				{
					return ((string)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["ciudes"], typeof(string), true)));
				}
			}

			/// <summary>
			///             dataset "regdes", type "C"
			/// </summary>
			public virtual string regdes
			{
				get
				{
					return ((string)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["regdes"], typeof(string), true)));
				}
			}

			/// <summary>
			///             dataset "codven", type "I"
			/// </summary>
			public virtual int codven
			{
				get
				{
					// Seller, family and subfamily codes and names come back on every line.
					// Grouping by article, family or seller needs no extra lookup against
					// venVendedores.
					return ((int)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["codven"], typeof(int), true)));
				}
			}

			/// <summary>
			///             dataset "nomven", type "C"
			/// </summary>
			public virtual string nomven
			{
				get
				{
					return ((string)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["nomven"], typeof(string), true)));
				}
			}

			/// <summary>
			///             dataset "nomart", type "C"
			/// </summary>
			public virtual string nomart
			{
				get
				{
					return ((string)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["nomart"], typeof(string), true)));
				}
			}

			/// <summary>
			///             dataset "codfam", type "C"
			/// </summary>
			public virtual string codfam
			{
				get
				{
					// codfam and codsub are strings here, which matches the '*' char sent as the
					// family and subfamily filters.
					return ((string)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["codfam"], typeof(string), true)));
				}
			}

			/// <summary>
			///             dataset "codsub", type "C"
			/// </summary>
			public virtual string codsub
			{
				get
				{
					return ((string)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["codsub"], typeof(string), true)));
				}
			}

			/// <summary>
			///             dataset "nomfam", type "C"
			/// </summary>
			public virtual string nomfam
			{
				get
				{
					return ((string)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["nomfam"], typeof(string), true)));
				}
			}

			/// <summary>
			///             dataset "nomsub", type "C"
			/// </summary>
			public virtual string nomsub
			{
				get
				{
					return ((string)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["nomsub"], typeof(string), true)));
				}
			}

			/// <summary>
			///             dataset "tipoVenta", type "I"
			/// </summary>
			public virtual int tipoVenta
			{
				get
				{
					return ((int)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["tipoVenta"], typeof(int), true)));
				}
			}

			/// <summary>
			///             dataset "desde_cotizacion", type "I"
			/// </summary>
			public virtual int desde_cotizacion
			{
				get
				{
					return ((int)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["desde_cotizacion"], typeof(int), true)));
				}
			}

			/// <summary>
			///             dataset "origen", type "I"
			/// </summary>
			public virtual int origen
			{
				get
				{
					return ((int)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiDataSource)(this))["origen"], typeof(int), true)));
				}
			}
		}
    }
}
