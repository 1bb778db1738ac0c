/*
 * Sets up the report's SQL data sources. Handlers write each source's command text and parameter
 * values from the report's own values (periodo, mes, sucursal, unineg, analisis, cliente,
 * vendedorIni, vendedorFin, RutEmpresa). Nested StiSqlSource subclasses expose the columns of the
 * current row as typed properties. Two sources call the same stored procedure with named
 * parameters. Four lookups (UniNegocios, Sucursales, Analisis, clientes) put a value straight into
 * their WHERE clause after ToSqlInteger has turned it into integer text. meses returns a fixed
 * list of twelve month codes and names. Each handler only sets text and values; running the query
 * is left to the data source.
 */
namespace Reports
{
    using Stimulsoft.Base;
    using Stimulsoft.Base.Localization;
    using Stimulsoft.Report;
    using Stimulsoft.Report.Dictionary;
    using System;
    using System.Drawing.Drawing2D;
    using System.Drawing.Printing;
    using System.Windows.Forms;
    
    
    /// <summary>
    /// Summary description for Report.
    /// </summary>
    public partial class Report : Stimulsoft.Report.StiReport
    {

        /// <summary>
        /// Prepares the sp_venVentasAcumuladas source. It sets the command to execute the procedure
        /// with the literal 1 as its first argument, then copies eight report values into the named
        /// parameters. sender and e are never read, so the result is the same whichever object
        /// raises the handler.
        /// </summary>
        public void Getsp_venVentasAcumuladas_SqlCommand(object sender, System.EventArgs e)
        {
			// The @names in this text must match the keys used in Parameters[...] below. Renaming
			// one side alone leaves a placeholder without a value. The \r\n breaks only spread the
			// argument list over lines and do not change the call.
			sp_venVentasAcumuladas.SqlCommand = "execute sp_venVentasAcumuladas \r\n1,\r\n@periodo,\r\n@mes,\r\n@sucursal,\r\n@unineg,\r\n@analisis,\r\n@cliente,\r\n@vendedorIni,\r\n@vendedorFin\r\n";
			// Each value is matched to its @name, so the order of these assignments does not
			// matter. Which procedure argument receives a value is decided by where its @name sits
			// in the execute list.
			sp_venVentasAcumuladas.Parameters["@periodo"].ParameterValue = periodo;
			sp_venVentasAcumuladas.Parameters["@mes"].ParameterValue = mes;
			sp_venVentasAcumuladas.Parameters["@sucursal"].ParameterValue = sucursal;
			sp_venVentasAcumuladas.Parameters["@unineg"].ParameterValue = unineg;
			sp_venVentasAcumuladas.Parameters["@analisis"].ParameterValue = analisis;
			sp_venVentasAcumuladas.Parameters["@cliente"].ParameterValue = cliente;
			// vendedorIni and vendedorFin are passed unchanged as two separate arguments, one
			// after the other in the execute list.
			sp_venVentasAcumuladas.Parameters["@vendedorIni"].ParameterValue = vendedorIni;
			sp_venVentasAcumuladas.Parameters["@vendedorFin"].ParameterValue = vendedorFin;
		}
        
        /// <summary>
        /// Points sp_Registro_Sel at the stored procedure of the same name, with one argument bound
        /// from the report's RutEmpresa value.
        /// </summary>
        public void Getsp_Registro_Sel_SqlCommand(object sender, System.EventArgs e)
        {
			sp_Registro_Sel.SqlCommand = "execute sp_Registro_Sel @RutEmpresa";
			// This is the only parameter bound here, and its key must equal the placeholder in the
			// text above.
			sp_Registro_Sel.Parameters["@RutEmpresa"].ParameterValue = RutEmpresa;
		}

        /// <summary>
        /// Gives meses a constant query that reads no table. Twelve SELECTs are joined by UNION,
        /// each yielding one row with codmes 1 to 12 and a month name in descmes.
        /// </summary>
        public void Getmeses_SqlCommand(object sender, System.EventArgs e)
        {
			// The literal is cut into pieces, some in mid-word (des + cmes, SEPTIEM + BRE), and
			// these are joined into one string before SqlCommand receives it. An edit must keep
			// the halves together. UNION drops duplicate rows, but every row here differs in
			// codmes, so all twelve survive.
			meses.SqlCommand = "SELECT \t1 as codmes, \'ENERO\' as descmes\r\nUNION\r\nSELECT \t2 as codmes, \'FEBRERO\' as descmes\r\n" +
				"\tUNION\r\nSELECT \t3 as codmes, \'MARZO\' as descmes\r\n\tUNION\r\nSELECT \t4 as codmes, \'ABRIL\' as des" +
				"cmes\r\n\tUNION\r\nSELECT \t5 as codmes, \'MAYO\' as descmes\r\n\tUNION\r\nSELECT \t6 as cod" +
				"mes, \'JUNIO\' as descmes\r\n\tUNION\r\nSELECT \t7 as codmes, \'JULIO\' as descmes\r\n\tUNION" +
				"\r\nSELECT \t8 as codmes, \'AGOSTO\' as descmes\r\n\tUNION\r\nSELECT \t9 as codmes, \'SEPTIEM" +
				"BRE\' as descmes\r\n\tUNION\r\nSELECT \t10 as codmes, \'OCTUBRE\' as descmes\r\n\tUNION\r\nSELEC" +
				"T \t11 as codmes, \'NOVIEMBRE\' as descmes\r\n\tUNION\r\nSELECT \t12 as codmes, \'DICIEMBRE\' " +
				"as descmes";
		}

        /// <summary>
        /// Turns a value into the text of a 64-bit integer before it is put into SQL.
        /// Convert.ToInt64 converts the value using invariant culture, and ToString writes it back
        /// the same way, so the result holds only digits and an optional leading minus sign.
        /// Examples: null gives "0", the string "42" gives "42", and the double 3.7 is rounded to
        /// "4". Non-numeric text throws FormatException, and a value outside the long range throws
        /// OverflowException.
        /// </summary>
        private static string ToSqlInteger(object value)
        {
			// Invariant culture on both calls means no group separators or culture-specific signs,
			// so the query text is the same on every machine. For example, "1,000" is rejected
			// with FormatException rather than read as 1000.
			return System.Convert.ToInt64(value, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture);
		}

        /// <summary>
        /// Builds the UniNegocios query, filtering conUnidadNegocio on idUniNeg equal to unineg.
        /// Because ToSqlInteger runs first, a unineg that cannot become an integer stops the
        /// handler with an exception before SqlCommand is assigned.
        /// </summary>
        public void GetUniNegocios_SqlCommand(object sender, System.EventArgs e)
        {
			UniNegocios.SqlCommand = "SELECT idUniNeg, descripcion FROM conUnidadNegocio WHERE idUniNeg = " + ToSqlInteger(unineg);
		}

        public void GetSucursales_SqlCommand(object sender, System.EventArgs e)
        {
			// Uses the same splice pattern with ORDER BY codsuc. The WHERE clause fixes codsuc to
			// a single value, so the sort only affects rows that share that code.
			Sucursales.SqlCommand = "SELECT codsuc,nomsuc FROM PriSucursales WHERE codsuc = " + ToSqlInteger(sucursal) + " ORDER BY codsuc";
		}

        public void GetAnalisis_SqlCommand(object sender, System.EventArgs e)
        {
			// Filters conAnalisis on codigoAnalisis. With analisis null, ToSqlInteger yields "0",
			// so the query ends in WHERE codigoAnalisis = 0.
			Analisis.SqlCommand = "SELECT codigoAnalisis, descripcion FROM conAnalisis WHERE codigoAnalisis = " + ToSqlInteger(analisis);
		}

        public void Getclientes_SqlCommand(object sender, System.EventArgs e)
        {
			// Filters conCtacte on rutcte. For example, cliente = 12345 produces "... FROM
			// conCtacte WHERE rutcte = 12345".
			clientes.SqlCommand = "SELECT rutcte, nomcte FROM conCtacte WHERE rutcte = " + ToSqlInteger(cliente);
		}
        
        /// <summary>
        /// Matches Getsp_venVentasAcumuladas_SqlCommand, except that the first argument is the
        /// literal 2 and the values go to sp_venVentasAcumuladas2. Both handlers read the same
        /// eight report values, so a change to one parameter list should be repeated in the other
        /// to keep the two calls filtered alike.
        /// </summary>
        public void Getsp_venVentasAcumuladas2_SqlCommand(object sender, System.EventArgs e)
        {
			// Same named placeholders as the first call; only the leading literal differs.
			sp_venVentasAcumuladas2.SqlCommand = "execute sp_venVentasAcumuladas \r\n2,\r\n@periodo,\r\n@mes,\r\n@sucursal,\r\n@unineg,\r\n@analisis,\r\n@cliente,\r\n@vendedorIni,\r\n@vendedorFin\r\n";
			sp_venVentasAcumuladas2.Parameters["@periodo"].ParameterValue = periodo;
			sp_venVentasAcumuladas2.Parameters["@mes"].ParameterValue = mes;
			sp_venVentasAcumuladas2.Parameters["@sucursal"].ParameterValue = sucursal;
			sp_venVentasAcumuladas2.Parameters["@unineg"].ParameterValue = unineg;
			sp_venVentasAcumuladas2.Parameters["@analisis"].ParameterValue = analisis;
			sp_venVentasAcumuladas2.Parameters["@cliente"].ParameterValue = cliente;
			sp_venVentasAcumuladas2.Parameters["@vendedorIni"].ParameterValue = vendedorIni;
			sp_venVentasAcumuladas2.Parameters["@vendedorFin"].ParameterValue = vendedorFin;
		}

        /// <summary>
        /// Typed view of the rows returned for sp_venVentasAcumuladas. Each of its fifteen
        /// properties reads one column of the current row by name and passes it through
        /// StiReport.ChangeType, so report expressions get a string or decimal rather than an
        /// object.
        /// </summary>
        public class sp_venVentasAcumuladasDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            
            /// <summary>
            /// Passes "Conexión" as the connection name and sp_venVentasAcumuladas as both name and
            /// alias. The last argument is 3000, while every other source in this document passes
            /// 30.
            /// </summary>
            public sp_venVentasAcumuladasDataSource() : 
                    base("Conexión", "sp_venVentasAcumuladas", "sp_venVentasAcumuladas", "", true, false, 3000)
            {
            }
            public virtual string periodo
            {
                get
                {
                    // The column key is the string "periodo", so the property only yields data if
                    // the result set has a column with exactly that name.
                    return ((string)(StiReport.ChangeType(this["periodo"], typeof(string), true)));
                }
            }
            
            public virtual string mes
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["mes"], typeof(string), true)));
                }
            }
            
            public virtual string nomven
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["nomven"], typeof(string), true)));
                }
            }
            
            /// <summary>
            /// Reads the column named "1", not "n1". n2 to n12 read "2" to "12" in turn, the same
            /// numbers meses yields as codmes.
            /// </summary>
            public virtual decimal n1
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this["1"], typeof(decimal), true)));
                }
            }
            
            public virtual decimal n2
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this["2"], typeof(decimal), true)));
                }
            }
            
            public virtual decimal n3
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this["3"], typeof(decimal), true)));
                }
            }
            
            public virtual decimal n4
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this["4"], typeof(decimal), true)));
                }
            }
            
            public virtual decimal n5
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this["5"], typeof(decimal), true)));
                }
            }
            
            public virtual decimal n6
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this["6"], typeof(decimal), true)));
                }
            }
            
            public virtual decimal n7
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this["7"], typeof(decimal), true)));
                }
            }
            
            public virtual decimal n8
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this["8"], typeof(decimal), true)));
                }
            }
            
            public virtual decimal n9
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this["9"], typeof(decimal), true)));
                }
            }
            
            public virtual decimal n10
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this["10"], typeof(decimal), true)));
                }
            }
            
            public virtual decimal n11
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this["11"], typeof(decimal), true)));
                }
            }
            
            public virtual decimal n12
            {
                get
                {
                    // n12 ends the run that starts at n1. A thirteenth numbered column would need
                    // its own property reading "13".
                    return ((decimal)(StiReport.ChangeType(this["12"], typeof(decimal), true)));
                }
            }
        }

        /// <summary>
        /// Typed view of sp_Registro_Sel's result, with 27 properties each converting one named
        /// column to int, string or DateTime.
        /// </summary>
        public class sp_Registro_SelDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            
            /// <summary>
            /// Same connection name as the other sources, with name and alias sp_Registro_Sel and a
            /// final argument of 30.
            /// </summary>
            public sp_Registro_SelDataSource() : 
                    base("Conexión", "sp_Registro_Sel", "sp_Registro_Sel", "", true, false, 30)
            {
            }
            public virtual int idcomuna
            {
                get
                {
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
                    // rutemp and digemp are separate columns of different types, int and string,
                    // so joining them for display needs rutemp converted to text first.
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
            
            public virtual string codigo_postal
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["codigo_postal"], typeof(string), true)));
                }
            }
            
            public virtual int codigo_actividad
            {
                get
                {
                    return ((int)(StiReport.ChangeType(this["codigo_actividad"], typeof(int), true)));
                }
            }
            
            public virtual string nombre_rep
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["nombre_rep"], typeof(string), true)));
                }
            }
            
            public virtual int rut_rep
            {
                get
                {
                    // rut_rep is converted to int, unlike rut_firmante further down, which is read
                    // as string.
                    return ((int)(StiReport.ChangeType(this["rut_rep"], typeof(int), true)));
                }
            }
            
            public virtual string dv_rep
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["dv_rep"], typeof(string), true)));
                }
            }
            
            public virtual string giro
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["giro"], typeof(string), true)));
                }
            }
            
            public virtual string oficina_sii
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["oficina_sii"], typeof(string), true)));
                }
            }
            
            public virtual System.DateTime fecha_resol
            {
                get
                {
                    // DateTime columns use the same ChangeType call as the text and number
                    // columns; only the target type differs. fecha_resol_bol below works the same
                    // way.
                    return ((System.DateTime)(StiReport.ChangeType(this["fecha_resol"], typeof(System.DateTime), true)));
                }
            }
            
            public virtual int numero_resol
            {
                get
                {
                    return ((int)(StiReport.ChangeType(this["numero_resol"], typeof(int), true)));
                }
            }
            
            public virtual string observaciones
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["observaciones"], typeof(string), true)));
                }
            }
            
            public virtual string nombre_fantasia
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["nombre_fantasia"], typeof(string), true)));
                }
            }
            
            public virtual string Comuna
            {
                get
                {
                    // The key "Comuna" is capitalised and differs from the lower-case idcomuna
                    // above. Each property passes its key exactly as written.
                    return ((string)(StiReport.ChangeType(this["Comuna"], typeof(string), true)));
                }
            }
            
            public virtual string rut_firmante
            {
                get
                {
                    // rut_firmante is typed string, while rutemp and rut_rep are int, so comparing
                    // it with them needs a conversion first.
                    return ((string)(StiReport.ChangeType(this["rut_firmante"], typeof(string), true)));
                }
            }
            
            public virtual System.DateTime fecha_resol_bol
            {
                get
                {
                    return ((System.DateTime)(StiReport.ChangeType(this["fecha_resol_bol"], typeof(System.DateTime), true)));
                }
            }
            
            public virtual int numero_resol_bol
            {
                get
                {
                    return ((int)(StiReport.ChangeType(this["numero_resol_bol"], typeof(int), true)));
                }
            }
            
            public virtual string nombre_Acepta
            {
                get
                {
                    // Last column of this class. Like every property here, it reads the current
                    // row each time it is called rather than storing a value.
                    return ((string)(StiReport.ChangeType(this["nombre_Acepta"], typeof(string), true)));
                }
            }
        }

        /// <summary>
        /// Typed view of the constant month list from Getmeses_SqlCommand, giving codmes as int and
        /// descmes as string.
        /// </summary>
        public class mesesDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            
            /// <summary>
            /// Uses the same connection name as the other sources even though its query reads no
            /// table, so that connection is still needed when meses runs.
            /// </summary>
            public mesesDataSource() : 
                    base("Conexión", "meses", "meses", "", true, false, 30)
            {
            }
            public virtual int codmes
            {
                get
                {
                    // codmes values 1 to 12 come from the literal SELECTs, and ChangeType turns
                    // each into an int.
                    return ((int)(StiReport.ChangeType(this["codmes"], typeof(int), true)));
                }
            }
            
            public virtual string descmes
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["descmes"], typeof(string), true)));
                }
            }
        }

        /// <summary>
        /// Typed view for UniNegocios. Its two properties read the columns named in
        /// GetUniNegocios_SqlCommand's SELECT list, idUniNeg and descripcion.
        /// </summary>
        public class UniNegociosDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            
            public UniNegociosDataSource() : 
                    base("Conexión", "UniNegocios", "UniNegocios", "", true, false, 30)
            {
            }
            public virtual int idUniNeg
            {
                get
                {
                    return ((int)(StiReport.ChangeType(this["idUniNeg"], typeof(int), true)));
                }
            }
            
            public virtual string descripcion
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["descripcion"], typeof(string), true)));
                }
            }
        }

        /// <summary>
        /// Typed view for Sucursales. codsuc and nomsuc must keep the names used in the SELECT list
        /// of GetSucursales_SqlCommand, because each property reads its column by that exact name.
        /// </summary>
        public class SucursalesDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            
            public SucursalesDataSource() : 
                    base("Conexión", "Sucursales", "Sucursales", "", true, false, 30)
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
        /// Typed view for Analisis, with codigoAnalisis converted to int and descripcion to string.
        /// </summary>
        public class AnalisisDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            
            public AnalisisDataSource() : 
                    base("Conexión", "Analisis", "Analisis", "", true, false, 30)
            {
            }
            public virtual int codigoAnalisis
            {
                get
                {
                    return ((int)(StiReport.ChangeType(this["codigoAnalisis"], typeof(int), true)));
                }
            }
            
            /// <summary>
            /// Shares the name descripcion with UniNegociosDataSource, but each property reads from
            /// the current row of its own source.
            /// </summary>
            public virtual string descripcion
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["descripcion"], typeof(string), true)));
                }
            }
        }
        
        /// <summary>
        /// Typed view for clientes. rutcte is converted to int here, while the query compares it
        /// with the long text produced by ToSqlInteger.
        /// </summary>
        public class clientesDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            
            public clientesDataSource() : 
                    base("Conexión", "clientes", "clientes", "", true, false, 30)
            {
            }
            public virtual int rutcte
            {
                get
                {
                    return ((int)(StiReport.ChangeType(this["rutcte"], typeof(int), true)));
                }
            }
            
            public virtual string nomcte
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["nomcte"], typeof(string), true)));
                }
            }
        }
        
        /// <summary>
        /// Column-for-column copy of sp_venVentasAcumuladasDataSource for the call made with 2. Its
        /// last constructor argument is 30 rather than 3000.
        /// </summary>
        public class sp_venVentasAcumuladas2DataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            
            /// <summary>
            /// Name and alias sp_venVentasAcumuladas2 match the source that
            /// Getsp_venVentasAcumuladas2_SqlCommand fills.
            /// </summary>
            public sp_venVentasAcumuladas2DataSource() : 
                    base("Conexión", "sp_venVentasAcumuladas2", "sp_venVentasAcumuladas2", "", true, false, 30)
            {
            }
            public virtual string periodo
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["periodo"], typeof(string), true)));
                }
            }
            
            public virtual string mes
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["mes"], typeof(string), true)));
                }
            }
            
            public virtual string nomven
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["nomven"], typeof(string), true)));
                }
            }
            
            public virtual decimal n1
            {
                get
                {
                    // As in the first procedure source, n1 reads the column named "1". Both
                    // classes need the same change if the procedure's numbered columns are
                    // renamed.
                    return ((decimal)(StiReport.ChangeType(this["1"], typeof(decimal), true)));
                }
            }
            
            public virtual decimal n2
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this["2"], typeof(decimal), true)));
                }
            }
            
            public virtual decimal n3
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this["3"], typeof(decimal), true)));
                }
            }
            
            public virtual decimal n4
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this["4"], typeof(decimal), true)));
                }
            }
            
            public virtual decimal n5
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this["5"], typeof(decimal), true)));
                }
            }
            
            public virtual decimal n6
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this["6"], typeof(decimal), true)));
                }
            }
            
            public virtual decimal n7
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this["7"], typeof(decimal), true)));
                }
            }
            
            public virtual decimal n8
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this["8"], typeof(decimal), true)));
                }
            }
            
            public virtual decimal n9
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this["9"], typeof(decimal), true)));
                }
            }
            
            public virtual decimal n10
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this["10"], typeof(decimal), true)));
                }
            }
            
            public virtual decimal n11
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this["11"], typeof(decimal), true)));
                }
            }
            
            public virtual decimal n12
            {
                get
                {
                    // Closes the twelve numbered columns read by this class, matching n12 in
                    // sp_venVentasAcumuladasDataSource.
                    return ((decimal)(StiReport.ChangeType(this["12"], typeof(decimal), true)));
                }
            }
        }
    }
}
