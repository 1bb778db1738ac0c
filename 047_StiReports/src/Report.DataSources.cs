/*
 * Defines the report's SQL data sources and the handlers that set their query text from report
 * variables. Five handlers build a statement by joining a variable's string form into a quoted
 * literal, doubling every single quote so the value stays inside the quotes. One handler keeps a
 * fixed call to a stored procedure and fills eight named parameters instead. The nested source
 * classes all name the same connection and pass empty SQL text to the base constructor. Their
 * getters read one column of the current row by name and convert it to the declared type with
 * ChangeType.
 */
namespace StiReports
{
    using System;
    using System.Drawing.Printing;
    using System.Collections.Generic;
    using Stimulsoft.Controls;
    using Stimulsoft.Base.Drawing;
    using Stimulsoft.Report;
    using Stimulsoft.Report.Dialogs;
    using Stimulsoft.Report.Components;

    public partial class Report : Stimulsoft.Report.StiReport
	{
        #region Methods

		/// <summary>
		/// Runs sp_Registro_Sel with RutEmpresa as its only argument, written inline as a quoted
		/// string. The base ToString(object) overload turns the variable into text, and Replace
		/// doubles embedded quotes, so a value ab'c becomes 'ab''c' in the statement.
		/// </summary>
		public void Getsp_Registro_Sel_SqlCommand(object sender, EventArgs e)
		{
			sp_Registro_Sel.SqlCommand = "execute sp_Registro_Sel '" + base.ToString(RutEmpresa).Replace("'", "''") + "'";
		}

		public void Getsp_venInformeVentasFPago_SqlCommand(object sender, EventArgs e)
		{
			sp_venInformeVentasFPago.SqlCommand = "execute sp_venInformeVentasFPago @rut, @tipodoc, @formaPagDoc, @condPag, @vendedor, @fecini, @fecfin, @condicion";
			sp_venInformeVentasFPago.Parameters["@rut"].ParameterValue = RutCte;
			sp_venInformeVentasFPago.Parameters["@tipodoc"].ParameterValue = tipoDoc;
			sp_venInformeVentasFPago.Parameters["@formaPagDoc"].ParameterValue = FormaPagDoc;
			sp_venInformeVentasFPago.Parameters["@vendedor"].ParameterValue = Vendedor;
			sp_venInformeVentasFPago.Parameters["@fecini"].ParameterValue = FecIni;
			sp_venInformeVentasFPago.Parameters["@fecfin"].ParameterValue = FecFin;
			sp_venInformeVentasFPago.Parameters["@condicion"].ParameterValue = Condicion;
			sp_venInformeVentasFPago.Parameters["@condPag"].ParameterValue = CondPag;
		}

		/// <summary>
		/// Looks up nompag in venCondicionPago for the code held in FormaPagDoc. The value is
		/// quoted and has its quotes doubled, in the same way as the other single-value lookups.
		/// </summary>
		public void GetCondicionPago_SqlCommand(object sender, EventArgs e)
		{
			CondicionPago.SqlCommand = "SELECT nompag FROM venCondicionPago WHERE codpag = '" + FormaPagDoc.ToString().Replace("'", "''") + "' ";
		}

		/// <summary>
		/// Fetches the name in venVendedores whose codven equals Vendedor, written inline as a
		/// quoted literal with its quotes doubled.
		/// </summary>
		public void GetVendedores_SqlCommand(object sender, EventArgs e)
		{
			Vendedores.SqlCommand = "SELECT nomven FROM venVendedores WHERE codven = '" + Vendedor.ToString().Replace("'", "''") + "'";
		}

		/// <summary>
		/// Matches tipoDoc against the codsii column of venDocumentos. The value is compared as a
		/// quoted string literal, not as a number.
		/// </summary>
		public void GetTipoDocto_SqlCommand(object sender, EventArgs e)
		{
			TipoDocto.SqlCommand = "SELECT nomdoc FROM venDocumentos WHERE codsii = '" + tipoDoc.ToString().Replace("'", "''") + "'";
		}

		/// <summary>
		/// Fetches nomcte from ConCtaCte for the row whose rutcte equals RutCte, quoting the value
		/// the same way as the other lookups.
		/// </summary>
		public void GetCliente_SqlCommand(object sender, EventArgs e)
		{
			Cliente.SqlCommand = "SELECT nomcte FROM ConCtaCte WHERE rutcte = '" + RutCte.ToString().Replace("'", "''") + "'";
		}


        #endregion Methods

		#region Classes
		/// <summary>
		/// Typed view over the rows of sp_Registro_Sel, whose statement comes from
		/// Getsp_Registro_Sel_SqlCommand. Every getter indexes the current row by the column name
		/// in quotes, so that name must match the result set exactly.
		/// </summary>
		public class sp_Registro_SelDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
		{
			/// <summary>
			/// Names connection CONECCIONPELVINEX, passes the source name twice and gives empty SQL
			/// text. The statement is set later by the handler.
			/// </summary>
			public sp_Registro_SelDataSource() : 
					base("CONECCIONPELVINEX", "sp_Registro_Sel", "sp_Registro_Sel", "", true, false, 30)
			{
			}
			
			#region Properties
			public virtual int idcomuna
			{
				get
				{
					// Converts the idcomuna column of the current row to int and unboxes the
					// result.
					return (int)Stimulsoft.Report.StiReport.ChangeType(this["idcomuna"], typeof(int), true);
				}
			}
			public virtual String empresa
			{
				get
				{
					return (String)Stimulsoft.Report.StiReport.ChangeType(this["empresa"], typeof(String), true);
				}
			}
			public virtual int rutemp
			{
				get
				{
					return (int)Stimulsoft.Report.StiReport.ChangeType(this["rutemp"], typeof(int), true);
				}
			}
			public virtual String digemp
			{
				get
				{
					return (String)Stimulsoft.Report.StiReport.ChangeType(this["digemp"], typeof(String), true);
				}
			}
			public virtual String diremp
			{
				get
				{
					return (String)Stimulsoft.Report.StiReport.ChangeType(this["diremp"], typeof(String), true);
				}
			}
			public virtual int regemp
			{
				get
				{
					return (int)Stimulsoft.Report.StiReport.ChangeType(this["regemp"], typeof(int), true);
				}
			}
			public virtual String ciudad
			{
				get
				{
					return (String)Stimulsoft.Report.StiReport.ChangeType(this["ciudad"], typeof(String), true);
				}
			}
			public virtual String fonemp1
			{
				get
				{
					return (String)Stimulsoft.Report.StiReport.ChangeType(this["fonemp1"], typeof(String), true);
				}
			}
			public virtual String faxemp1
			{
				get
				{
					return (String)Stimulsoft.Report.StiReport.ChangeType(this["faxemp1"], typeof(String), true);
				}
			}
			public virtual String emaemp
			{
				get
				{
					return (String)Stimulsoft.Report.StiReport.ChangeType(this["emaemp"], typeof(String), true);
				}
			}
			public virtual String giremp
			{
				get
				{
					return (String)Stimulsoft.Report.StiReport.ChangeType(this["giremp"], typeof(String), true);
				}
			}
			public virtual String Comuna
			{
				get
				{
					return (String)Stimulsoft.Report.StiReport.ChangeType(this["Comuna"], typeof(String), true);
				}
			}
			/// <summary>
			/// Reads imagen1 as raw bytes: ChangeType targets Byte[] and the result is cast to
			/// Byte[], unlike the text and number columns.
			/// </summary>
			public virtual Byte[] imagen1
			{
				get
				{
					return (Byte[])Stimulsoft.Report.StiReport.ChangeType(this["imagen1"], typeof(Byte[]), true);
				}
			}
			#endregion Properties
		}

		/// <summary>
		/// Typed view over the rows returned by sp_venInformeVentasFPago, which are filtered by the
		/// parameters set in Getsp_venInformeVentasFPago_SqlCommand.
		/// </summary>
		public class sp_venInformeVentasFPagoDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
		{
			/// <summary>
			/// Same connection and empty starting SQL as the other sources. The handler then
			/// supplies the execute statement and its parameter values.
			/// </summary>
			public sp_venInformeVentasFPagoDataSource() : 
					base("CONECCIONPELVINEX", "sp_venInformeVentasFPago", "sp_venInformeVentasFPago", "", true, false, 30)
			{
			}
			
			#region Properties
			public virtual int rutcte
			{
				get
				{
					return (int)Stimulsoft.Report.StiReport.ChangeType(this["rutcte"], typeof(int), true);
				}
			}
			public virtual String RutCliente
			{
				get
				{
					return (String)Stimulsoft.Report.StiReport.ChangeType(this["RutCliente"], typeof(String), true);
				}
			}
			public virtual String nomcte
			{
				get
				{
					return (String)Stimulsoft.Report.StiReport.ChangeType(this["nomcte"], typeof(String), true);
				}
			}
			public virtual int coddoc
			{
				get
				{
					return (int)Stimulsoft.Report.StiReport.ChangeType(this["coddoc"], typeof(int), true);
				}
			}
			public virtual int codsii
			{
				get
				{
					return (int)Stimulsoft.Report.StiReport.ChangeType(this["codsii"], typeof(int), true);
				}
			}
			public virtual String alias_doc
			{
				get
				{
					return (String)Stimulsoft.Report.StiReport.ChangeType(this["alias_doc"], typeof(String), true);
				}
			}
			/// <summary>
			/// numinv is read as long, while the other whole-number columns in this source are read
			/// as int.
			/// </summary>
			public virtual long numinv
			{
				get
				{
					return (long)Stimulsoft.Report.StiReport.ChangeType(this["numinv"], typeof(long), true);
				}
			}
			/// <summary>
			/// fecdoc, fecven and fechapago are converted to DateTime and unboxed; each getter
			/// converts its own column only.
			/// </summary>
			public virtual DateTime fecdoc
			{
				get
				{
					return (DateTime)Stimulsoft.Report.StiReport.ChangeType(this["fecdoc"], typeof(DateTime), true);
				}
			}
			public virtual DateTime fecven
			{
				get
				{
					return (DateTime)Stimulsoft.Report.StiReport.ChangeType(this["fecven"], typeof(DateTime), true);
				}
			}
			/// <summary>
			/// total, montoPagado and saldo are converted to decimal, so no floating-point
			/// conversion happens in these getters.
			/// </summary>
			public virtual decimal total
			{
				get
				{
					return (decimal)Stimulsoft.Report.StiReport.ChangeType(this["total"], typeof(decimal), true);
				}
			}
			/// <summary>
			/// codpagFact is read as a String, while codpag below is read as an int.
			/// </summary>
			public virtual String codpagFact
			{
				get
				{
					return (String)Stimulsoft.Report.StiReport.ChangeType(this["codpagFact"], typeof(String), true);
				}
			}
			public virtual decimal montoPagado
			{
				get
				{
					return (decimal)Stimulsoft.Report.StiReport.ChangeType(this["montoPagado"], typeof(decimal), true);
				}
			}
			public virtual decimal saldo
			{
				get
				{
					return (decimal)Stimulsoft.Report.StiReport.ChangeType(this["saldo"], typeof(decimal), true);
				}
			}
			public virtual int codpag
			{
				get
				{
					return (int)Stimulsoft.Report.StiReport.ChangeType(this["codpag"], typeof(int), true);
				}
			}
			public virtual String nompag
			{
				get
				{
					return (String)Stimulsoft.Report.StiReport.ChangeType(this["nompag"], typeof(String), true);
				}
			}
			public virtual String estado
			{
				get
				{
					return (String)Stimulsoft.Report.StiReport.ChangeType(this["estado"], typeof(String), true);
				}
			}
			public virtual DateTime fechapago
			{
				get
				{
					return (DateTime)Stimulsoft.Report.StiReport.ChangeType(this["fechapago"], typeof(DateTime), true);
				}
			}
			public virtual int idbanco
			{
				get
				{
					return (int)Stimulsoft.Report.StiReport.ChangeType(this["idbanco"], typeof(int), true);
				}
			}
			public virtual String banco
			{
				get
				{
					return (String)Stimulsoft.Report.StiReport.ChangeType(this["banco"], typeof(String), true);
				}
			}
			public virtual String comprobante
			{
				get
				{
					return (String)Stimulsoft.Report.StiReport.ChangeType(this["comprobante"], typeof(String), true);
				}
			}
			public virtual int origen
			{
				get
				{
					return (int)Stimulsoft.Report.StiReport.ChangeType(this["origen"], typeof(int), true);
				}
			}
			#endregion Properties
		}

		/// <summary>
		/// Source holding the nompag column returned by the query built in
		/// GetCondicionPago_SqlCommand.
		/// </summary>
		public class CondicionPagoDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
		{
			public CondicionPagoDataSource() : 
					base("CONECCIONPELVINEX", "CondicionPago", "CondicionPago", "", true, false, 30)
			{
			}
			
			#region Properties
			public virtual String nompag
			{
				get
				{
					return (String)Stimulsoft.Report.StiReport.ChangeType(this["nompag"], typeof(String), true);
				}
			}
			#endregion Properties
		}

		/// <summary>
		/// Source for the query built in GetVendedores_SqlCommand, exposing only nomven.
		/// </summary>
		public class VendedoresDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
		{
			public VendedoresDataSource() : 
					base("CONECCIONPELVINEX", "Vendedores", "Vendedores", "", true, false, 30)
			{
			}
			
			#region Properties
			public virtual String nomven
			{
				get
				{
					return (String)Stimulsoft.Report.StiReport.ChangeType(this["nomven"], typeof(String), true);
				}
			}
			#endregion Properties
		}

		/// <summary>
		/// Source for the query built in GetTipoDocto_SqlCommand; nomdoc is its only typed column.
		/// </summary>
		public class TipoDoctoDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
		{
			public TipoDoctoDataSource() : 
					base("CONECCIONPELVINEX", "TipoDocto", "TipoDocto", "", true, false, 30)
			{
			}
			
			#region Properties
			public virtual String nomdoc
			{
				get
				{
					return (String)Stimulsoft.Report.StiReport.ChangeType(this["nomdoc"], typeof(String), true);
				}
			}
			#endregion Properties
		}

		/// <summary>
		/// Source for the query built in GetCliente_SqlCommand. Its nomcte getter reads the current
		/// row of this source, not the nomcte column of sp_venInformeVentasFPagoDataSource.
		/// </summary>
		public class ClienteDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
		{
			public ClienteDataSource() : 
					base("CONECCIONPELVINEX", "Cliente", "Cliente", "", true, false, 30)
			{
			}
			
			#region Properties
			public virtual String nomcte
			{
				get
				{
					return (String)Stimulsoft.Report.StiReport.ChangeType(this["nomcte"], typeof(String), true);
				}
			}
			#endregion Properties
		}
		#endregion Classes
	}
}
