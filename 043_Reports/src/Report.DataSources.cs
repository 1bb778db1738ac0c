/*
 * Builds the SQL text for a Stimulsoft report's data sources from fields of the report, and
 * declares typed source classes that expose each query's columns. Each Get..._SqlCommand handler
 * writes the SqlCommand of the source with the matching name. The two stored-procedure sources get
 * a fixed EXECUTE text plus named parameter values copied from report fields. The lookup sources
 * get a SELECT whose WHERE clause embeds a report field rendered by ToSqlInteger. The report
 * fields the handlers read (tipo, periodo, mes, sucursal, unineg, analisis, cliente, vendedorIni,
 * vendedorFin, RutEmpresa) must hold their wanted values before a handler runs, and each property
 * of the nested classes reads one column of the current row through the source indexer and
 * StiReport.ChangeType.
 */
namespace Reports
{
	/// <summary>
	/// Summary description for StiReport.
	/// </summary>
	public partial class Report : Stimulsoft.Report.StiReport
	{
        #region Generate Data

        /// Conexión
        /// <summary>
        /// Method that generates data for sp_venVentasAcumuladas
        /// </summary>
        public void Getsp_venVentasAcumuladas_SqlCommand(object sender, System.EventArgs e)
        {
            // The text names nine parameters, and the nine assignments below look them up by the
            // same names, so a parameter renamed or added here must also be renamed or added in
            // the source's Parameters collection and in those assignments. The \r\n pairs are only
            // line breaks inside the EXECUTE statement.
            sp_venVentasAcumuladas.SqlCommand = "execute sp_venVentasAcumuladas \r\n@tipo,\r\n@periodo,\r\n@mes,\r\n@sucursal,\r\n@unineg,\r\n@analisis,\r\n@cliente,\r\n@vendedorIni,\r\n@vendedorFin\r\n";

            // Each value is copied from the report field at the moment the handler runs, so a
            // later change to a field reaches the query only if the handler runs again; the nine
            // assignments are independent, so their order does not matter.
            this.sp_venVentasAcumuladas.Parameters["@tipo"].ParameterValue = this.tipo;
            this.sp_venVentasAcumuladas.Parameters["@periodo"].ParameterValue = this.periodo;
            this.sp_venVentasAcumuladas.Parameters["@mes"].ParameterValue = this.mes;
            this.sp_venVentasAcumuladas.Parameters["@sucursal"].ParameterValue = this.sucursal;
            this.sp_venVentasAcumuladas.Parameters["@unineg"].ParameterValue = this.unineg;
            this.sp_venVentasAcumuladas.Parameters["@analisis"].ParameterValue = this.analisis;
            this.sp_venVentasAcumuladas.Parameters["@cliente"].ParameterValue = this.cliente;
            this.sp_venVentasAcumuladas.Parameters["@vendedorIni"].ParameterValue = this.vendedorIni;
            this.sp_venVentasAcumuladas.Parameters["@vendedorFin"].ParameterValue = this.vendedorFin;
        }

        /// Conexión
        /// <summary>
        /// Method that generates data for sp_Registro_Sel
        /// </summary>
        public void Getsp_Registro_Sel_SqlCommand(object sender, System.EventArgs e)
        {
            // Same pattern as the handler above but with one parameter: the text names @RutEmpresa
            // and the next line fills that same entry from the RutEmpresa field.
            sp_Registro_Sel.SqlCommand = "execute sp_Registro_Sel @RutEmpresa";

            this.sp_Registro_Sel.Parameters["@RutEmpresa"].ParameterValue = this.RutEmpresa;
        }

        /// Conexión
        /// <summary>
        /// Method that generates data for meses
        /// </summary>
        public void Getmeses_SqlCommand(object sender, System.EventArgs e)
        {
            // Builds a constant twelve-row list without reading any table or report field, pairing
            // codmes 1 through 12 with a month label in descmes, so the result is the same on
            // every run. UNION removes duplicate rows, which changes nothing here because every
            // codmes differs, and with no ORDER BY the row order is left to the database.
            meses.SqlCommand = "SELECT \t1 as codmes, 'ENERO' as descmes\r\nUNION\r\nSELECT \t2 as codmes, 'FEBREO' as descmes\r\n\tUNION\r\nSELECT \t3 as codmes, 'MARZO' as descmes\r\n\tUNION\r\nSELECT \t4 as codmes, 'ABRIL' as descmes\r\n\tUNION\r\nSELECT \t5 as codmes, 'MAYO' as descmes\r\n\tUNION\r\nSELECT \t6 as codmes, 'JUNIO' as descmes\r\n\tUNION\r\nSELECT \t7 as codmes, 'JULIO' as descmes\r\n\tUNION\r\nSELECT \t8 as codmes, 'AGOSTO' as descmes\r\n\tUNION\r\nSELECT \t9 as codmes, 'SEPTIEMBRE' as descmes\r\n\tUNION\r\nSELECT \t10 as codmes, 'OCTUBRE' as descmes\r\n\tUNION\r\nSELECT \t11 as codmes, 'NOVIEMBRE' as descmes\r\n\tUNION\r\nSELECT \t12 as codmes, 'DICIEMBRE' as descmes";
        }

        /// Conexión
        /// <summary>
        /// Method that generates data for UniNegocios
        /// </summary>
        public void GetUniNegocios_SqlCommand(object sender, System.EventArgs e)
        {
            // The unineg field is turned into a plain integer literal before concatenation, so
            // only digits and an optional minus sign reach the SQL text; for example unineg "07"
            // yields WHERE idUniNeg = 7. If the conversion throws, the assignment never happens
            // and the source keeps whatever SqlCommand it held before.
            UniNegocios.SqlCommand = "SELECT idUniNeg, descripcion FROM conUnidadNegocio WHERE idUniNeg = " + ToSqlInteger(this.unineg);
        }

        /// <summary>
        /// Renders a value as an invariant-culture Int64 string for embedding in SQL.
        /// Convert.ToInt64 returns 0 for null, parses strings with the invariant culture, and
        /// rounds fractional numbers to the nearest integer with ties going to the even one (2.5
        /// gives "2", 3.5 gives "4"). Text that is not a whole number, such as "2.5", throws
        /// FormatException, and values beyond the Int64 range throw OverflowException. Formatting
        /// with the invariant culture keeps culture-specific signs out of the output, so -12 comes
        /// out as "-12".
        /// </summary>
        private static string ToSqlInteger(object value)
        {
            return System.Convert.ToInt64(value, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture);
        }

        /// Conexión
        /// <summary>
        /// Method that generates data for Sucursales
        /// </summary>
        public void GetSucursales_SqlCommand(object sender, System.EventArgs e)
        {
            // Same integer embedding as the UniNegocios query, filtering on sucursal; because the
            // WHERE clause fixes codsuc to one value, the ORDER BY only orders rows that share
            // that code.
            Sucursales.SqlCommand = "SELECT codsuc,nomsuc FROM PriSucursales WHERE codsuc = " + ToSqlInteger(this.sucursal) + " ORDER BY codsuc";
        }

        /// Conexión
        /// <summary>
        /// Method that generates data for Analisis
        /// </summary>
        public void GetAnalisis_SqlCommand(object sender, System.EventArgs e)
        {
            // Filters conAnalisis on the analisis field rendered by ToSqlInteger; a null field
            // becomes 0, so the query then asks for codigoAnalisis = 0.
            Analisis.SqlCommand = "SELECT codigoAnalisis, descripcion FROM conAnalisis WHERE codigoAnalisis = " + ToSqlInteger(this.analisis);
        }

        /// Conexión
        /// <summary>
        /// Method that generates data for clientes
        /// </summary>
        public void Getclientes_SqlCommand(object sender, System.EventArgs e)
        {
            // Filters conCtacte on the cliente field, so every row returned has rutcte equal to
            // that field; for example cliente 12345678 gives WHERE rutcte = 12345678.
            clientes.SqlCommand = "SELECT rutcte, nomcte FROM conCtacte WHERE rutcte = " + ToSqlInteger(this.cliente);
        }
        #endregion

        #region DataSources

		/// <summary>
		/// Typed view of the rows returned by sp_venVentasAcumuladas, the procedure whose command
		/// text and parameters the first handler fills for the source of the same name.
		/// </summary>
		public class sp_venVentasAcumuladasDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
		{
			/// <summary>
			/// Passes the connection name "Conexión", the source name twice, an empty string, two
			/// flags, and 3000 as the last argument, which is 100 times the 30 given by every other
			/// source in this file.
			/// </summary>
			public sp_venVentasAcumuladasDataSource() : 
					base("Conexión", "sp_venVentasAcumuladas", "sp_venVentasAcumuladas", "", true, false, 3000)
			{
			}

			#region Variables
			/// <summary>
			/// Each property reads the column of the current row with the same name through the
			/// source indexer, converts it with StiReport.ChangeType, then casts to the declared
			/// type, so the declared types must match what ChangeType produces from the column
			/// values.
			/// </summary>
			public virtual System.String periodo
			{
				get 
				{
                     return (System.String)Stimulsoft.Report.StiReport.ChangeType(this["periodo"], typeof(System.String), true);
				}
			}

			public virtual System.String mes
			{
				get 
				{
                     return (System.String)Stimulsoft.Report.StiReport.ChangeType(this["mes"], typeof(System.String), true);
				}
			}

			public virtual System.String nomven
			{
				get 
				{
                     return (System.String)Stimulsoft.Report.StiReport.ChangeType(this["nomven"], typeof(System.String), true);
				}
			}

			/// <summary>
			/// Columns named "1" to "12" cannot be C# identifiers, so n1 to n12 carry an n prefix
			/// while the indexer keys stay bare numbers; for example n3 reads this["3"] as Decimal.
			/// </summary>
			public virtual System.Decimal n1
			{
				get 
				{
                     return (System.Decimal)Stimulsoft.Report.StiReport.ChangeType(this["1"], typeof(System.Decimal), true);
				}
			}

			public virtual System.Decimal n2
			{
				get 
				{
                     return (System.Decimal)Stimulsoft.Report.StiReport.ChangeType(this["2"], typeof(System.Decimal), true);
				}
			}

			public virtual System.Decimal n3
			{
				get 
				{
                     return (System.Decimal)Stimulsoft.Report.StiReport.ChangeType(this["3"], typeof(System.Decimal), true);
				}
			}

			public virtual System.Decimal n4
			{
				get 
				{
                     return (System.Decimal)Stimulsoft.Report.StiReport.ChangeType(this["4"], typeof(System.Decimal), true);
				}
			}

			public virtual System.Decimal n5
			{
				get 
				{
                     return (System.Decimal)Stimulsoft.Report.StiReport.ChangeType(this["5"], typeof(System.Decimal), true);
				}
			}

			public virtual System.Decimal n6
			{
				get 
				{
                     return (System.Decimal)Stimulsoft.Report.StiReport.ChangeType(this["6"], typeof(System.Decimal), true);
				}
			}

			public virtual System.Decimal n7
			{
				get 
				{
                     return (System.Decimal)Stimulsoft.Report.StiReport.ChangeType(this["7"], typeof(System.Decimal), true);
				}
			}

			public virtual System.Decimal n8
			{
				get 
				{
                     return (System.Decimal)Stimulsoft.Report.StiReport.ChangeType(this["8"], typeof(System.Decimal), true);
				}
			}

			public virtual System.Decimal n9
			{
				get 
				{
                     return (System.Decimal)Stimulsoft.Report.StiReport.ChangeType(this["9"], typeof(System.Decimal), true);
				}
			}

			public virtual System.Decimal n10
			{
				get 
				{
                     return (System.Decimal)Stimulsoft.Report.StiReport.ChangeType(this["10"], typeof(System.Decimal), true);
				}
			}

			public virtual System.Decimal n11
			{
				get 
				{
                     return (System.Decimal)Stimulsoft.Report.StiReport.ChangeType(this["11"], typeof(System.Decimal), true);
				}
			}

			public virtual System.Decimal n12
			{
				get 
				{
                     return (System.Decimal)Stimulsoft.Report.StiReport.ChangeType(this["12"], typeof(System.Decimal), true);
				}
			}
			#endregion
		}

		/// <summary>
		/// Typed view of the sp_Registro_Sel result, read by column name; the Int32, String and
		/// DateTime types here are the casts applied to ChangeType's result for each column.
		/// </summary>
		public class sp_Registro_SelDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
		{
			/// <summary>
			/// Same constructor shape as the other sources, with 30 as the last argument.
			/// </summary>
			public sp_Registro_SelDataSource() : 
					base("Conexión", "sp_Registro_Sel", "sp_Registro_Sel", "", true, false, 30)
			{
			}

			#region Variables
			public virtual System.Int32 idcomuna
			{
				get 
				{
                     return (System.Int32)Stimulsoft.Report.StiReport.ChangeType(this["idcomuna"], typeof(System.Int32), true);
				}
			}

			public virtual System.String empresa
			{
				get 
				{
                     return (System.String)Stimulsoft.Report.StiReport.ChangeType(this["empresa"], typeof(System.String), true);
				}
			}

			public virtual System.Int32 rutemp
			{
				get 
				{
                     return (System.Int32)Stimulsoft.Report.StiReport.ChangeType(this["rutemp"], typeof(System.Int32), true);
				}
			}

			public virtual System.String digemp
			{
				get 
				{
                     return (System.String)Stimulsoft.Report.StiReport.ChangeType(this["digemp"], typeof(System.String), true);
				}
			}

			public virtual System.String diremp
			{
				get 
				{
                     return (System.String)Stimulsoft.Report.StiReport.ChangeType(this["diremp"], typeof(System.String), true);
				}
			}

			public virtual System.Int32 regemp
			{
				get 
				{
                     return (System.Int32)Stimulsoft.Report.StiReport.ChangeType(this["regemp"], typeof(System.Int32), true);
				}
			}

			public virtual System.String ciudad
			{
				get 
				{
                     return (System.String)Stimulsoft.Report.StiReport.ChangeType(this["ciudad"], typeof(System.String), true);
				}
			}

			public virtual System.String fonemp1
			{
				get 
				{
                     return (System.String)Stimulsoft.Report.StiReport.ChangeType(this["fonemp1"], typeof(System.String), true);
				}
			}

			public virtual System.String faxemp1
			{
				get 
				{
                     return (System.String)Stimulsoft.Report.StiReport.ChangeType(this["faxemp1"], typeof(System.String), true);
				}
			}

			public virtual System.String emaemp
			{
				get 
				{
                     return (System.String)Stimulsoft.Report.StiReport.ChangeType(this["emaemp"], typeof(System.String), true);
				}
			}

			public virtual System.String giremp
			{
				get 
				{
                     return (System.String)Stimulsoft.Report.StiReport.ChangeType(this["giremp"], typeof(System.String), true);
				}
			}

			public virtual System.String codigo_postal
			{
				get 
				{
                     return (System.String)Stimulsoft.Report.StiReport.ChangeType(this["codigo_postal"], typeof(System.String), true);
				}
			}

			public virtual System.Int32 codigo_actividad
			{
				get 
				{
                     return (System.Int32)Stimulsoft.Report.StiReport.ChangeType(this["codigo_actividad"], typeof(System.Int32), true);
				}
			}

			public virtual System.String nombre_rep
			{
				get 
				{
                     return (System.String)Stimulsoft.Report.StiReport.ChangeType(this["nombre_rep"], typeof(System.String), true);
				}
			}

			public virtual System.Int32 rut_rep
			{
				get 
				{
                     return (System.Int32)Stimulsoft.Report.StiReport.ChangeType(this["rut_rep"], typeof(System.Int32), true);
				}
			}

			public virtual System.String dv_rep
			{
				get 
				{
                     return (System.String)Stimulsoft.Report.StiReport.ChangeType(this["dv_rep"], typeof(System.String), true);
				}
			}

			public virtual System.String giro
			{
				get 
				{
                     return (System.String)Stimulsoft.Report.StiReport.ChangeType(this["giro"], typeof(System.String), true);
				}
			}

			public virtual System.String oficina_sii
			{
				get 
				{
                     return (System.String)Stimulsoft.Report.StiReport.ChangeType(this["oficina_sii"], typeof(System.String), true);
				}
			}

			/// <summary>
			/// Unlike the String properties, the DateTime and Int32 properties unbox the object
			/// returned by ChangeType, so that object must be exactly of the declared type or the
			/// cast throws.
			/// </summary>
			public virtual System.DateTime fecha_resol
			{
				get 
				{
                     return (System.DateTime)Stimulsoft.Report.StiReport.ChangeType(this["fecha_resol"], typeof(System.DateTime), true);
				}
			}

			public virtual System.Int32 numero_resol
			{
				get 
				{
                     return (System.Int32)Stimulsoft.Report.StiReport.ChangeType(this["numero_resol"], typeof(System.Int32), true);
				}
			}

			public virtual System.String observaciones
			{
				get 
				{
                     return (System.String)Stimulsoft.Report.StiReport.ChangeType(this["observaciones"], typeof(System.String), true);
				}
			}

			public virtual System.String nombre_fantasia
			{
				get 
				{
                     return (System.String)Stimulsoft.Report.StiReport.ChangeType(this["nombre_fantasia"], typeof(System.String), true);
				}
			}

			public virtual System.String Comuna
			{
				get 
				{
                     return (System.String)Stimulsoft.Report.StiReport.ChangeType(this["Comuna"], typeof(System.String), true);
				}
			}

			public virtual System.String rut_firmante
			{
				get 
				{
                     return (System.String)Stimulsoft.Report.StiReport.ChangeType(this["rut_firmante"], typeof(System.String), true);
				}
			}

			public virtual System.DateTime fecha_resol_bol
			{
				get 
				{
                     return (System.DateTime)Stimulsoft.Report.StiReport.ChangeType(this["fecha_resol_bol"], typeof(System.DateTime), true);
				}
			}

			public virtual System.Int32 numero_resol_bol
			{
				get 
				{
                     return (System.Int32)Stimulsoft.Report.StiReport.ChangeType(this["numero_resol_bol"], typeof(System.Int32), true);
				}
			}

			public virtual System.String nombre_Acepta
			{
				get 
				{
                     return (System.String)Stimulsoft.Report.StiReport.ChangeType(this["nombre_Acepta"], typeof(System.String), true);
				}
			}
			#endregion
		}

		/// <summary>
		/// The column names codmes and descmes match the aliases in the constant SELECT built by
		/// Getmeses_SqlCommand; renaming either side means renaming both.
		/// </summary>
		public class mesesDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
		{
			public mesesDataSource() : 
					base("Conexión", "meses", "meses", "", true, false, 30)
			{
			}

			#region Variables
			public virtual System.Int32 codmes
			{
				get 
				{
                     return (System.Int32)Stimulsoft.Report.StiReport.ChangeType(this["codmes"], typeof(System.Int32), true);
				}
			}

			public virtual System.String descmes
			{
				get 
				{
                     return (System.String)Stimulsoft.Report.StiReport.ChangeType(this["descmes"], typeof(System.String), true);
				}
			}
			#endregion
		}

		/// <summary>
		/// Holds idUniNeg and descripcion from the conUnidadNegocio query; with the filter on
		/// idUniNeg, every row has the unit code taken from the unineg field.
		/// </summary>
		public class UniNegociosDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
		{
			public UniNegociosDataSource() : 
					base("Conexión", "UniNegocios", "UniNegocios", "", true, false, 30)
			{
			}

			#region Variables
			public virtual System.Int32 idUniNeg
			{
				get 
				{
                     return (System.Int32)Stimulsoft.Report.StiReport.ChangeType(this["idUniNeg"], typeof(System.Int32), true);
				}
			}

			public virtual System.String descripcion
			{
				get 
				{
                     return (System.String)Stimulsoft.Report.StiReport.ChangeType(this["descripcion"], typeof(System.String), true);
				}
			}
			#endregion
		}

		/// <summary>
		/// Exposes codsuc and nomsuc, the two columns selected from PriSucursales by
		/// GetSucursales_SqlCommand.
		/// </summary>
		public class SucursalesDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
		{
			public SucursalesDataSource() : 
					base("Conexión", "Sucursales", "Sucursales", "", true, false, 30)
			{
			}

			#region Variables
			public virtual System.Int32 codsuc
			{
				get 
				{
                     return (System.Int32)Stimulsoft.Report.StiReport.ChangeType(this["codsuc"], typeof(System.Int32), true);
				}
			}

			public virtual System.String nomsuc
			{
				get 
				{
                     return (System.String)Stimulsoft.Report.StiReport.ChangeType(this["nomsuc"], typeof(System.String), true);
				}
			}
			#endregion
		}

		/// <summary>
		/// Matches the codigoAnalisis and descripcion columns of the conAnalisis query.
		/// </summary>
		public class AnalisisDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
		{
			public AnalisisDataSource() : 
					base("Conexión", "Analisis", "Analisis", "", true, false, 30)
			{
			}

			#region Variables
			public virtual System.Int32 codigoAnalisis
			{
				get 
				{
                     return (System.Int32)Stimulsoft.Report.StiReport.ChangeType(this["codigoAnalisis"], typeof(System.Int32), true);
				}
			}

			/// <summary>
			/// Both this class and UniNegociosDataSource define descripcion; each reads its own
			/// source's row, so the shared name causes no clash.
			/// </summary>
			public virtual System.String descripcion
			{
				get 
				{
                     return (System.String)Stimulsoft.Report.StiReport.ChangeType(this["descripcion"], typeof(System.String), true);
				}
			}
			#endregion
		}

		/// <summary>
		/// Exposes rutcte and nomcte as selected from conCtacte by Getclientes_SqlCommand; the
		/// names must stay equal to the SELECT list for the indexer lookups to find them.
		/// </summary>
		public class clientesDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
		{
			public clientesDataSource() : 
					base("Conexión", "clientes", "clientes", "", true, false, 30)
			{
			}

			#region Variables
			public virtual System.Int32 rutcte
			{
				get 
				{
                     return (System.Int32)Stimulsoft.Report.StiReport.ChangeType(this["rutcte"], typeof(System.Int32), true);
				}
			}

			public virtual System.String nomcte
			{
				get 
				{
                     return (System.String)Stimulsoft.Report.StiReport.ChangeType(this["nomcte"], typeof(System.String), true);
				}
			}
			#endregion
		}
        #endregion
    }
}
