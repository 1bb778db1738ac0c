/*
 * Supplies the data layer for a report of quoted articles. Event handlers set the SQL text, and
 * for the stored procedures the parameter values, of each data source. Nested typed classes expose
 * the columns each source returns as properties. The main query runs sp_cotCotizacionArticulos
 * with fourteen filter values read from report members, and sp_Registro_Sel loads company data
 * keyed by RutEmpresa. The lookup sources for business units, analysis codes, branches and
 * salespeople add a row with code 0 labelled as all, while datosfiltro, DatosSucursal and
 * datosFiltrosVen splice the chosen codes into SQL text to fetch display names. All nine data
 * source classes use the connection named CONEXIONPRINCIPAL.
 */
using System;
using System.Windows.Forms;
using System.Drawing.Printing;
using Stimulsoft.Report;
using Stimulsoft.Report.Dialogs;
using Stimulsoft.Report.Components;

namespace Reports
{
    public partial class Report : Stimulsoft.Report.StiReport
    {
        #region StiReport Event
        /// <summary>
        /// Builds the main query as a positional EXECUTE of sp_cotCotizacionArticulos, then copies
        /// each filter value from a report member into the parameter of the same name before the
        /// source runs.
        /// </summary>
        public void Getsp_cotCotizacionArticulos_SqlCommand(object sender, System.EventArgs e)
        {
            // The arguments are positional, so their order in this text must match the procedure's
            // parameter order. Adding or reordering a filter means editing this text, the
            // Parameters collection and the assignments below together.
            sp_cotCotizacionArticulos.SqlCommand = @"execute sp_cotCotizacionArticulos 

@numdoci,
@numdocf,
@cliente,
@codsuc,
@entregai,
@entregaf,
@codven,
@codana,
@coduni,
@tipo,
@codfam,
@codsub,
@codbusini,
@codbusfin

";
            // Values are bound by parameter name, so the order of these assignments does not
            // matter, but every name used here must already exist in the source's Parameters
            // collection.
            sp_cotCotizacionArticulos.Parameters["@cliente"].ParameterValue = Cliente;
            sp_cotCotizacionArticulos.Parameters["@codsuc"].ParameterValue = codsuc;
            // The member names differ from the parameter names here and below: FecIni and FecFin
            // feed @entregai and @entregaf, analisis feeds @codana, and unineg feeds @coduni.
            // Renaming a member means changing only the right-hand side.
            sp_cotCotizacionArticulos.Parameters["@entregai"].ParameterValue = FecIni;
            sp_cotCotizacionArticulos.Parameters["@entregaf"].ParameterValue = FecFin;
            sp_cotCotizacionArticulos.Parameters["@codven"].ParameterValue = codven;
            sp_cotCotizacionArticulos.Parameters["@codana"].ParameterValue = analisis;
            sp_cotCotizacionArticulos.Parameters["@coduni"].ParameterValue = unineg;
            sp_cotCotizacionArticulos.Parameters["@tipo"].ParameterValue = tipo;
            sp_cotCotizacionArticulos.Parameters["@codfam"].ParameterValue = codfam;
            sp_cotCotizacionArticulos.Parameters["@codsub"].ParameterValue = codsub;
            sp_cotCotizacionArticulos.Parameters["@codbusini"].ParameterValue = codbusini;
            sp_cotCotizacionArticulos.Parameters["@codbusfin"].ParameterValue = codbusfin;
            // The document-number range goes into @numdoci and @numdocf, which come first in the
            // EXECUTE text even though they are assigned last.
            sp_cotCotizacionArticulos.Parameters["@numdoci"].ParameterValue = numdoci;
            sp_cotCotizacionArticulos.Parameters["@numdocf"].ParameterValue = numdocf;
        }

        /// <summary>
        /// Sets the company lookup to run sp_Registro_Sel with its single argument taken from the
        /// RutEmpresa member. The result fills the fields of sp_Registro_SelDataSource.
        /// </summary>
        public void Getsp_Registro_Sel_SqlCommand(object sender, System.EventArgs e)
        {
            sp_Registro_Sel.SqlCommand = @"execute sp_Registro_Sel @RutEmpresa";
            sp_Registro_Sel.Parameters["@RutEmpresa"].ParameterValue = RutEmpresa;
        }

        public void GetconUnidadNegocio_SqlCommand(object sender, System.EventArgs e)
        {
            conUnidadNegocio.SqlCommand = @"SELECT 0 as [idUniNeg]  ,'TODOS' AS [descripcion] 
UNION
SELECT [idUniNeg]  ,[descripcion] FROM [conUnidadNegocio] ";
        }

        public void Getdatosfiltro_SqlCommand(object sender, System.EventArgs e)
        {
            datosfiltro.SqlCommand = @"SELECT COALESCE((SELECT descripcion 
FROM conAnalisis
where codigoAnalisis=" + this.ToString(analisis) + @" AND tipoanalisis=1),'TODOS') as nomanalisis
,COALESCE((SELECT [descripcion]    
	FROM [conUnidadNegocio]
	where idUniNeg=" + this.ToString(unineg) + @"),'TODOS') as nomunineg
";
        }

        public void GetconAnalisis_SqlCommand(object sender, System.EventArgs e)
        {
            // Unlike the other lookups, the 'TODAS' row here is selected FROM conAnalisis. It
            // appears once per table row, and UNION then collapses those copies into one. If
            // conAnalisis is empty, no 'TODAS' row is returned at all. The second SELECT lists
            // only rows with tipoanalisis = 1, matching the filter used in datosfiltro.
            conAnalisis.SqlCommand = @"SELECT 0 as [codigoAnalisis]  ,'TODAS' AS [descripcion] FROM [conAnalisis] 
UNION
SELECT [codigoAnalisis]  ,[descripcion] FROM [conAnalisis] WHERE tipoanalisis=1
";
        }

        public void GetpriSucursales_SqlCommand(object sender, System.EventArgs e)
        {
            // Adds a (0, '(TODAS)') row ahead of the real branches. Because it has no FROM, it is
            // present even when priSucursales has no rows.
            priSucursales.SqlCommand = @"SELECT 0 AS codsuc,'(TODAS)' as nomsuc 
UNION
select codsuc,nomsuc from priSucursales";
        }

        public void GetDatosSucursal_SqlCommand(object sender, System.EventArgs e)
        {
            // The branch code is written into the SQL as text. When codsuc is 0, the "all" choice,
            // this returns no row unless a branch with code 0 exists, so anything bound to nomsuc
            // shows nothing in that case.
            DatosSucursal.SqlCommand = @"select codsuc,nomsuc from priSucursales where codsuc = " + this.ToString(codsuc);
        }

        /// <summary>
        /// The source is named venVendodres, but it reads the venVendedores table. The same
        /// spelling appears in the class name and in the constructor below.
        /// </summary>
        public void GetvenVendodres_SqlCommand(object sender, System.EventArgs e)
        {
            venVendodres.SqlCommand = @"SELECT 0 AS [codven], 'TODOS' as [nomven] 
UNION
SELECT [codven], [nomven] FROM [venVendedores] ";
        }

        /// <summary>
        /// Looks up the name of the single salesperson chosen in codven.
        /// </summary>
        public void GetdatosFiltrosVen_SqlCommand(object sender, System.EventArgs e)
        {
            // As with DatosSucursal, codven is written in as literal text, so codven = 0 returns
            // an empty result unless a salesperson with code 0 exists. The trailing line break and
            // tab inside the string are just whitespace in the SQL.
            datosFiltrosVen.SqlCommand = @"SELECT [codven], [nomven] FROM [venVendedores] WHERE [codven] = " + this.ToString(codven) + @"
	
";
        }
        #endregion

        /// <summary>
        /// Typed view of the rows returned by sp_cotCotizacionArticulos. Each property reads the
        /// column of the same name from the current row and converts it to the declared type, so a
        /// column renamed or removed in the procedure's result shows up here only when that
        /// property is read.
        /// </summary>
        public class sp_cotCotizacionArticulosDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            /// <summary>
            /// Binds to connection CONEXIONPRINCIPAL with name and alias sp_cotCotizacionArticulos.
            /// The command text passed here is empty and is filled in by
            /// Getsp_cotCotizacionArticulos_SqlCommand.
            /// </summary>
            public sp_cotCotizacionArticulosDataSource()
                : base("CONEXIONPRINCIPAL", "sp_cotCotizacionArticulos", "sp_cotCotizacionArticulos", "", true, false, 30)
            {
            }

            public virtual int N_Cotizacion
            {
                get
                {
                    // ChangeType converts the raw column value to int. The lookup key must match
                    // the result-set column spelling exactly.
                    return (int)ChangeType(this["N_Cotizacion"], typeof(int), true);
                }
            }

            public virtual string Orden_de_Compra
            {
                get
                {
                    return (string)ChangeType(this["Orden_de_Compra"], typeof(string), true);
                }
            }

            public virtual string Vendedor
            {
                get
                {
                    return (string)ChangeType(this["Vendedor"], typeof(string), true);
                }
            }

            public virtual string Articulo
            {
                get
                {
                    return (string)ChangeType(this["Articulo"], typeof(string), true);
                }
            }

            public virtual string Descripcion_Articulo
            {
                get
                {
                    return (string)ChangeType(this["Descripcion_Articulo"], typeof(string), true);
                }
            }

            /// <summary>
            /// Two date columns come back from the procedure, Fecha_Entrega and fecha_ingreso.
            /// Their spellings differ in case, and the indexer keys must keep that case.
            /// </summary>
            public virtual System.DateTime Fecha_Entrega
            {
                get
                {
                    return (System.DateTime)ChangeType(this["Fecha_Entrega"], typeof(System.DateTime), true);
                }
            }

            public virtual System.DateTime fecha_ingreso
            {
                get
                {
                    return (System.DateTime)ChangeType(this["fecha_ingreso"], typeof(System.DateTime), true);
                }
            }

            /// <summary>
            /// Requested, dispatched and balance quantities are read as decimals, and Saldo is
            /// taken from its own column rather than computed here. Changing a type means the
            /// procedure's column must still convert to the new one.
            /// </summary>
            public virtual decimal Cantidad_Solicitada
            {
                get
                {
                    return (decimal)ChangeType(this["Cantidad_Solicitada"], typeof(decimal), true);
                }
            }

            public virtual decimal Cantidad_Despachada
            {
                get
                {
                    return (decimal)ChangeType(this["Cantidad_Despachada"], typeof(decimal), true);
                }
            }

            public virtual decimal Saldo
            {
                get
                {
                    return (decimal)ChangeType(this["Saldo"], typeof(decimal), true);
                }
            }

            public virtual int codanalisis
            {
                get
                {
                    return (int)ChangeType(this["codanalisis"], typeof(int), true);
                }
            }

            public virtual string CodFamilia
            {
                get
                {
                    return (string)ChangeType(this["CodFamilia"], typeof(string), true);
                }
            }

            public virtual string CodsubFamilia
            {
                get
                {
                    return (string)ChangeType(this["CodsubFamilia"], typeof(string), true);
                }
            }

            public virtual string NombreFamilia
            {
                get
                {
                    return (string)ChangeType(this["NombreFamilia"], typeof(string), true);
                }
            }

            public virtual string NombreSubFamilia
            {
                get
                {
                    return (string)ChangeType(this["NombreSubFamilia"], typeof(string), true);
                }
            }

            public virtual decimal precio
            {
                get
                {
                    return (decimal)ChangeType(this["precio"], typeof(decimal), true);
                }
            }

            /// <summary>
            /// Like Saldo, total comes straight from the result set, and nothing in this class
            /// derives it from precio and Cantidad_Solicitada.
            /// </summary>
            public virtual decimal total
            {
                get
                {
                    return (decimal)ChangeType(this["total"], typeof(decimal), true);
                }
            }

            public virtual string RutDVCliente
            {
                get
                {
                    return (string)ChangeType(this["RutDVCliente"], typeof(string), true);
                }
            }

            public virtual string Cliente
            {
                get
                {
                    return (string)ChangeType(this["Cliente"], typeof(string), true);
                }
            }

            public virtual int estado
            {
                get
                {
                    return (int)ChangeType(this["estado"], typeof(int), true);
                }
            }

            public virtual System.DateTime Fecha_Vencimiento
            {
                get
                {
                    return (System.DateTime)ChangeType(this["Fecha_Vencimiento"], typeof(System.DateTime), true);
                }
            }

            /// <summary>
            /// The result set has two separate integer columns, UNegocio and idUniNeg. Each
            /// property reads its own column.
            /// </summary>
            public virtual int UNegocio
            {
                get
                {
                    return (int)ChangeType(this["UNegocio"], typeof(int), true);
                }
            }

            public virtual int idUniNeg
            {
                get
                {
                    return (int)ChangeType(this["idUniNeg"], typeof(int), true);
                }
            }

            public virtual string descripcion
            {
                get
                {
                    return (string)ChangeType(this["descripcion"], typeof(string), true);
                }
            }

            public virtual string Analisis
            {
                get
                {
                    return (string)ChangeType(this["Analisis"], typeof(string), true);
                }
            }

            /// <summary>
            /// Salesperson code is read as int here. The venVendodres and datosFiltrosVen sources
            /// use the same type for codven.
            /// </summary>
            public virtual int codven
            {
                get
                {
                    return (int)ChangeType(this["codven"], typeof(int), true);
                }
            }
        }

        /// <summary>
        /// Typed view of the company record returned by sp_Registro_Sel. It has the same shape as
        /// the other classes: each property converts one named column of the current row.
        /// </summary>
        public class sp_Registro_SelDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            /// <summary>
            /// Uses the shared connection with an empty command text, which is set by
            /// Getsp_Registro_Sel_SqlCommand.
            /// </summary>
            public sp_Registro_SelDataSource()
                : base("CONEXIONPRINCIPAL", "sp_Registro_Sel", "sp_Registro_Sel", "", true, false, 30)
            {
            }

            public virtual int idcomuna
            {
                get
                {
                    return (int)ChangeType(this["idcomuna"], typeof(int), true);
                }
            }

            public virtual string empresa
            {
                get
                {
                    return (string)ChangeType(this["empresa"], typeof(string), true);
                }
            }

            /// <summary>
            /// The company's numeric identifier and its check character are held in two columns,
            /// rutemp as int and digemp as string. rut_rep and dv_rep follow the same split for the
            /// representative.
            /// </summary>
            public virtual int rutemp
            {
                get
                {
                    return (int)ChangeType(this["rutemp"], typeof(int), true);
                }
            }

            public virtual string digemp
            {
                get
                {
                    return (string)ChangeType(this["digemp"], typeof(string), true);
                }
            }

            public virtual string diremp
            {
                get
                {
                    return (string)ChangeType(this["diremp"], typeof(string), true);
                }
            }

            public virtual int regemp
            {
                get
                {
                    return (int)ChangeType(this["regemp"], typeof(int), true);
                }
            }

            public virtual string ciudad
            {
                get
                {
                    return (string)ChangeType(this["ciudad"], typeof(string), true);
                }
            }

            public virtual string fonemp1
            {
                get
                {
                    return (string)ChangeType(this["fonemp1"], typeof(string), true);
                }
            }

            public virtual string faxemp1
            {
                get
                {
                    return (string)ChangeType(this["faxemp1"], typeof(string), true);
                }
            }

            public virtual string emaemp
            {
                get
                {
                    return (string)ChangeType(this["emaemp"], typeof(string), true);
                }
            }

            public virtual string giremp
            {
                get
                {
                    return (string)ChangeType(this["giremp"], typeof(string), true);
                }
            }

            public virtual string codigo_postal
            {
                get
                {
                    return (string)ChangeType(this["codigo_postal"], typeof(string), true);
                }
            }

            public virtual int codigo_actividad
            {
                get
                {
                    return (int)ChangeType(this["codigo_actividad"], typeof(int), true);
                }
            }

            public virtual string nombre_rep
            {
                get
                {
                    return (string)ChangeType(this["nombre_rep"], typeof(string), true);
                }
            }

            public virtual int rut_rep
            {
                get
                {
                    return (int)ChangeType(this["rut_rep"], typeof(int), true);
                }
            }

            public virtual string dv_rep
            {
                get
                {
                    return (string)ChangeType(this["dv_rep"], typeof(string), true);
                }
            }

            public virtual string giro
            {
                get
                {
                    return (string)ChangeType(this["giro"], typeof(string), true);
                }
            }

            public virtual string oficina_sii
            {
                get
                {
                    return (string)ChangeType(this["oficina_sii"], typeof(string), true);
                }
            }

            /// <summary>
            /// There are two pairs of resolution date and number, fecha_resol/numero_resol and
            /// fecha_resol_bol/numero_resol_bol, each read from its own column.
            /// </summary>
            public virtual System.DateTime fecha_resol
            {
                get
                {
                    return (System.DateTime)ChangeType(this["fecha_resol"], typeof(System.DateTime), true);
                }
            }

            public virtual int numero_resol
            {
                get
                {
                    return (int)ChangeType(this["numero_resol"], typeof(int), true);
                }
            }

            public virtual string observaciones
            {
                get
                {
                    return (string)ChangeType(this["observaciones"], typeof(string), true);
                }
            }

            public virtual string nombre_fantasia
            {
                get
                {
                    return (string)ChangeType(this["nombre_fantasia"], typeof(string), true);
                }
            }

            public virtual string Comuna
            {
                get
                {
                    return (string)ChangeType(this["Comuna"], typeof(string), true);
                }
            }

            public virtual string rut_firmante
            {
                get
                {
                    return (string)ChangeType(this["rut_firmante"], typeof(string), true);
                }
            }

            public virtual System.DateTime fecha_resol_bol
            {
                get
                {
                    return (System.DateTime)ChangeType(this["fecha_resol_bol"], typeof(System.DateTime), true);
                }
            }

            public virtual int numero_resol_bol
            {
                get
                {
                    return (int)ChangeType(this["numero_resol_bol"], typeof(int), true);
                }
            }
        }

        /// <summary>
        /// Typed view of the business-unit lookup, including the 0 "all" row added by its query.
        /// </summary>
        public class conUnidadNegocioDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public conUnidadNegocioDataSource()
                : base("CONEXIONPRINCIPAL", "conUnidadNegocio", "conUnidadNegocio", "", true, false, 30)
            {
            }

            /// <summary>
            /// Read as long, although the literal 0 in the query and idUniNeg in the main
            /// procedure's result are int. ChangeType performs the widening.
            /// </summary>
            public virtual long idUniNeg
            {
                get
                {
                    return (long)ChangeType(this["idUniNeg"], typeof(long), true);
                }
            }

            public virtual string descripcion
            {
                get
                {
                    return (string)ChangeType(this["descripcion"], typeof(string), true);
                }
            }
        }

        /// <summary>
        /// Holds the single row built by Getdatosfiltro_SqlCommand, with the display names of the
        /// chosen analysis code and business unit.
        /// </summary>
        public class datosfiltroDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public datosfiltroDataSource()
                : base("CONEXIONPRINCIPAL", "datosfiltro", "datosfiltro", "", true, false, 30)
            {
            }

            public virtual string nomunineg
            {
                get
                {
                    return (string)ChangeType(this["nomunineg"], typeof(string), true);
                }
            }

            public virtual string nomanalisis
            {
                get
                {
                    return (string)ChangeType(this["nomanalisis"], typeof(string), true);
                }
            }
        }

        /// <summary>
        /// Typed view of the analysis-code lookup. When conAnalisis is not empty, this includes the
        /// 0 'TODAS' row.
        /// </summary>
        public class conAnalisisDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public conAnalisisDataSource()
                : base("CONEXIONPRINCIPAL", "conAnalisis", "conAnalisis", "", true, false, 30)
            {
            }

            /// <summary>
            /// Read as long, while codanalisis in the main procedure's result is read as int.
            /// </summary>
            public virtual long codigoAnalisis
            {
                get
                {
                    return (long)ChangeType(this["codigoAnalisis"], typeof(long), true);
                }
            }

            public virtual string descripcion
            {
                get
                {
                    return (string)ChangeType(this["descripcion"], typeof(string), true);
                }
            }
        }

        /// <summary>
        /// Typed view of the branch lookup, with the (0, '(TODAS)') row first in the query text.
        /// </summary>
        public class priSucursalesDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public priSucursalesDataSource()
                : base("CONEXIONPRINCIPAL", "priSucursales", "priSucursales", "", true, false, 30)
            {
            }

            /// <summary>
            /// Branch code is read as long, here and in DatosSucursalDataSource.
            /// </summary>
            public virtual long codsuc
            {
                get
                {
                    return (long)ChangeType(this["codsuc"], typeof(long), true);
                }
            }

            public virtual string nomsuc
            {
                get
                {
                    return (string)ChangeType(this["nomsuc"], typeof(string), true);
                }
            }
        }

        /// <summary>
        /// Typed view of the single-branch query. It is empty when the chosen code matches no
        /// branch.
        /// </summary>
        public class DatosSucursalDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public DatosSucursalDataSource()
                : base("CONEXIONPRINCIPAL", "DatosSucursal", "DatosSucursal", "", true, false, 30)
            {
            }

            public virtual long codsuc
            {
                get
                {
                    return (long)ChangeType(this["codsuc"], typeof(long), true);
                }
            }

            public virtual string nomsuc
            {
                get
                {
                    return (string)ChangeType(this["nomsuc"], typeof(string), true);
                }
            }
        }

        public class venVendodresDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public venVendodresDataSource()
                : base("CONEXIONPRINCIPAL", "venVendodres", "venVendodres", "", true, false, 30)
            {
            }

            /// <summary>
            /// Read as int here, unlike the long codes of the other lookup sources.
            /// </summary>
            public virtual int codven
            {
                get
                {
                    return (int)ChangeType(this["codven"], typeof(int), true);
                }
            }

            public virtual string nomven
            {
                get
                {
                    return (string)ChangeType(this["nomven"], typeof(string), true);
                }
            }
        }

        /// <summary>
        /// Typed view of the chosen salesperson's row. It has no rows when codven matches no
        /// salesperson.
        /// </summary>
        public class datosFiltrosVenDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public datosFiltrosVenDataSource()
                : base("CONEXIONPRINCIPAL", "datosFiltrosVen", "datosFiltrosVen", "", true, false, 30)
            {
            }

            /// <summary>
            /// Same column and int type as venVendodresDataSource.codven, so values from both
            /// sources compare directly.
            /// </summary>
            public virtual int codven
            {
                get
                {
                    return (int)ChangeType(this["codven"], typeof(int), true);
                }
            }

            public virtual string nomven
            {
                get
                {
                    return (string)ChangeType(this["nomven"], typeof(string), true);
                }
            }
        }
    }
}
