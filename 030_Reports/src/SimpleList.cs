/*
 * Supplies the code behind a Stimulsoft report that reads three result sets from stored
 * procedures: company data, a document header and the header's detail rows. The three
 * Get...SqlCommand methods build each source's command text from the report values RutEmpresa,
 * Coddoc, Grudoc and Numdoc, so those values must hold their intended content before the handlers
 * run. Each nested data source class binds to the connection named "Conexión" and exposes one
 * read-only typed property per result column. Each property reads the current row through the base
 * indexer and converts the value with ChangeType. The header and detail commands receive the same
 * three values in the same order, so both procedures are queried with one key.
 */
using System;
namespace Reports
{
    public partial class SimpleList : Stimulsoft.Report.StiReport
    {
        /// <summary>
        /// Has the (sender, EventArgs) event-handler signature but uses neither argument, so the
        /// command it produces depends only on the current value of RutEmpresa.
        /// </summary>
        public void Getsp_Registro_Sel_SqlCommand(object sender, System.EventArgs e)
        {
            // The procedure name and its single argument are joined by spaces. RutEmpresa is
            // turned into text by the report's ToString helper and appended directly, so a value
            // of 12345 gives the text "execute sp_Registro_Sel  12345".
            sp_Registro_Sel.SqlCommand = "execute sp_Registro_Sel  " + ToString(RutEmpresa);
        }

        /// <summary>
        /// Fills the header source's command. The field is named sp_venImpresion_Doctos_1_6, but
        /// the text runs sp_venImpresionEncabezado, the same string given as the alias in that
        /// source's constructor.
        /// </summary>
        public void Getsp_venImpresion_Doctos_1_6_SqlCommand(object sender, System.EventArgs e)
        {
            // The arguments follow the order Coddoc, Grudoc, Numdoc and are separated by commas
            // without spaces. With values 1, 2 and 3 the text becomes "execute
            // sp_venImpresionEncabezado 1,2,3". Getsp_venDetalle_SqlCommand passes the same three
            // values in the same order.
            sp_venImpresion_Doctos_1_6.SqlCommand = "execute sp_venImpresionEncabezado " + ToString(Coddoc) + "," + ToString(Grudoc) + "," + ToString(Numdoc);
            // After the text is built, the named parameters @coddoc, @grudoc and @numdoc on this
            // source receive fixed literal values. These three assignments do not read Coddoc,
            // Grudoc or Numdoc, so the values used in the command text and the parameter values
            // are set independently.
            sp_venImpresion_Doctos_1_6.Parameters["@coddoc"].ParameterValue = 4;
            sp_venImpresion_Doctos_1_6.Parameters["@grudoc"].ParameterValue = 10;
            sp_venImpresion_Doctos_1_6.Parameters["@numdoc"].ParameterValue = 106;
        }

        /// <summary>
        /// Fills the detail source's command from the same three report values as the header
        /// handler. Like the other handlers, it ignores sender and e.
        /// </summary>
        public void Getsp_venDetalle_SqlCommand(object sender, System.EventArgs e)
        {
            // Uses the same comma-separated order as the header text, so 1, 2 and 3 give "execute
            // sp_venDetalle 1,2,3". Unlike the header handler, this one sets no named parameters.
            sp_venDetalle.SqlCommand = "execute sp_venDetalle " + ToString(Coddoc) + "," + ToString(Grudoc) + "," + ToString(Numdoc);
        }

        /// <summary>
        /// Typed view of the company result set. Each string in the indexer must match a column
        /// name returned by sp_Registro_Sel, because that string is the only link between a
        /// property and its column.
        /// </summary>
        public class sp_Registro_SelDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            /// <summary>
            /// All setup happens in the base call, and the body is empty. The connection name is
            /// "Conexión", and the name and alias are both sp_Registro_Sel. The command-text
            /// argument is left empty; Getsp_Registro_Sel_SqlCommand assigns the text later through
            /// the report's sp_Registro_Sel field.
            /// </summary>
            public sp_Registro_SelDataSource() : base("Conexión", "sp_Registro_Sel", "sp_Registro_Sel", "", true, false, 30)
            {
            }

            public virtual int idcomuna
            {
                get
                {
                    // Every getter in this file uses the same steps: look up the column by name in
                    // the current row with this[...], pass the value to ChangeType with a target
                    // type, then cast the result. In each getter the cast type equals the typeof
                    // argument. If one is edited without the other, the unboxing cast fails at run
                    // time for value types.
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

            public virtual string rutemp
            {
                get
                {
                    // rutemp is read here as a string. The header source reads rutcte as an int,
                    // so the company and customer counterparts have different types.
                    return (string)ChangeType(this["rutemp"], typeof(string), true);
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
                    // Numeric like idcomuna. These are the only two int columns in this source;
                    // the other columns are strings apart from imagen1.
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

            public virtual string Comuna
            {
                get
                {
                    return (string)ChangeType(this["Comuna"], typeof(string), true);
                }
            }

            public virtual byte[] imagen1
            {
                get
                {
                    // The only binary column in the file. byte[] is a reference type, so this cast
                    // is a reference conversion rather than an unboxing, unlike the int, long,
                    // decimal and DateTime getters.
                    return (byte[])ChangeType(this["imagen1"], typeof(byte[]), true);
                }
            }
        }

        /// <summary>
        /// Typed view of the header result set and the widest of the three sources. Its columns
        /// include codes, dates, two sets of totals (plain names and names ending in adi), three
        /// numbered reference groups, and further columns whose names end in cte, suc or des.
        /// </summary>
        public class sp_venImpresion_Doctos_1_6DataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            /// <summary>
            /// The source name sp_venImpresion_Doctos_1_6 differs from the alias
            /// sp_venImpresionEncabezado, and the alias is also the procedure that the header
            /// handler runs. As in the other constructors, the command-text argument is empty.
            /// </summary>
            public sp_venImpresion_Doctos_1_6DataSource() : base("Conexión", "sp_venImpresion_Doctos_1_6", "sp_venImpresionEncabezado", "", true, false, 30)
            {
            }

            public virtual int coddoc
            {
                get
                {
                    return (int)ChangeType(this["coddoc"], typeof(int), true);
                }
            }

            /// <summary>
            /// Read as a 64-bit long, like subtotal, neto, iva, total and docref1 to docref3. Most
            /// code columns in this class, such as coddoc, codmon and codven, are int.
            /// </summary>
            public virtual long numinv
            {
                get
                {
                    return (long)ChangeType(this["numinv"], typeof(long), true);
                }
            }

            /// <summary>
            /// fecdoc, fecven, fecref1 to fecref3 and the detail's fecent are all unboxed to
            /// DateTime. DateTime is a value type, so these properties cannot return null.
            /// </summary>
            public virtual System.DateTime fecdoc
            {
                get
                {
                    return (System.DateTime)ChangeType(this["fecdoc"], typeof(System.DateTime), true);
                }
            }

            public virtual System.DateTime fecven
            {
                get
                {
                    return (System.DateTime)ChangeType(this["fecven"], typeof(System.DateTime), true);
                }
            }

            /// <summary>
            /// rutcte is int while digcte below is a string, so the two are kept as separate
            /// columns of different types.
            /// </summary>
            public virtual int rutcte
            {
                get
                {
                    return (int)ChangeType(this["rutcte"], typeof(int), true);
                }
            }

            public virtual string digcte
            {
                get
                {
                    return (string)ChangeType(this["digcte"], typeof(string), true);
                }
            }

            public virtual string nomcte
            {
                get
                {
                    return (string)ChangeType(this["nomcte"], typeof(string), true);
                }
            }

            public virtual int codcen
            {
                get
                {
                    return (int)ChangeType(this["codcen"], typeof(int), true);
                }
            }

            public virtual int codmon
            {
                get
                {
                    return (int)ChangeType(this["codmon"], typeof(int), true);
                }
            }

            public virtual string nommon
            {
                get
                {
                    return (string)ChangeType(this["nommon"], typeof(string), true);
                }
            }

            /// <summary>
            /// monpar is decimal, which sets it apart from the integral currency code codmon and
            /// the text column nommon beside it.
            /// </summary>
            public virtual decimal monpar
            {
                get
                {
                    return (decimal)ChangeType(this["monpar"], typeof(decimal), true);
                }
            }

            public virtual string glosa
            {
                get
                {
                    return (string)ChangeType(this["glosa"], typeof(string), true);
                }
            }

            public virtual string coment
            {
                get
                {
                    return (string)ChangeType(this["coment"], typeof(string), true);
                }
            }

            /// <summary>
            /// The plain totals mix integral types: subtotal, neto, iva and total are long, while
            /// descuentos and exento are int. poriva is decimal. In C#, arithmetic that combines
            /// these columns with the decimal adi columns is carried out in decimal.
            /// </summary>
            public virtual long subtotal
            {
                get
                {
                    return (long)ChangeType(this["subtotal"], typeof(long), true);
                }
            }

            public virtual int descuentos
            {
                get
                {
                    return (int)ChangeType(this["descuentos"], typeof(int), true);
                }
            }

            public virtual long neto
            {
                get
                {
                    return (long)ChangeType(this["neto"], typeof(long), true);
                }
            }

            public virtual long iva
            {
                get
                {
                    return (long)ChangeType(this["iva"], typeof(long), true);
                }
            }

            public virtual decimal poriva
            {
                get
                {
                    return (decimal)ChangeType(this["poriva"], typeof(decimal), true);
                }
            }

            public virtual long total
            {
                get
                {
                    return (long)ChangeType(this["total"], typeof(long), true);
                }
            }

            public virtual string dircte
            {
                get
                {
                    return (string)ChangeType(this["dircte"], typeof(string), true);
                }
            }

            public virtual string faxcte1
            {
                get
                {
                    return (string)ChangeType(this["faxcte1"], typeof(string), true);
                }
            }

            public virtual string foncte1
            {
                get
                {
                    return (string)ChangeType(this["foncte1"], typeof(string), true);
                }
            }

            public virtual string nomdoc1
            {
                get
                {
                    return (string)ChangeType(this["nomdoc1"], typeof(string), true);
                }
            }

            /// <summary>
            /// First of three parallel reference groups: nomdoc, docref and fecref with suffixes 1,
            /// 2 and 3. Each group holds a string, a long and a DateTime. The unsuffixed nomdoc
            /// column further down is a separate column from all three.
            /// </summary>
            public virtual long docref1
            {
                get
                {
                    return (long)ChangeType(this["docref1"], typeof(long), true);
                }
            }

            public virtual System.DateTime fecref1
            {
                get
                {
                    return (System.DateTime)ChangeType(this["fecref1"], typeof(System.DateTime), true);
                }
            }

            public virtual string nomdoc2
            {
                get
                {
                    return (string)ChangeType(this["nomdoc2"], typeof(string), true);
                }
            }

            public virtual long docref2
            {
                get
                {
                    return (long)ChangeType(this["docref2"], typeof(long), true);
                }
            }

            public virtual System.DateTime fecref2
            {
                get
                {
                    return (System.DateTime)ChangeType(this["fecref2"], typeof(System.DateTime), true);
                }
            }

            public virtual string nomdoc3
            {
                get
                {
                    return (string)ChangeType(this["nomdoc3"], typeof(string), true);
                }
            }

            public virtual long docref3
            {
                get
                {
                    return (long)ChangeType(this["docref3"], typeof(long), true);
                }
            }

            public virtual System.DateTime fecref3
            {
                get
                {
                    return (System.DateTime)ChangeType(this["fecref3"], typeof(System.DateTime), true);
                }
            }

            public virtual int exento
            {
                get
                {
                    return (int)ChangeType(this["exento"], typeof(int), true);
                }
            }

            /// <summary>
            /// Every column ending in adi in this class is decimal: subtotaladi, exentoadi,
            /// descuentosadi, recargosadi, netoadi, ivaadi and totaladi. recargosadi has no
            /// plain-named counterpart among the totals.
            /// </summary>
            public virtual decimal subtotaladi
            {
                get
                {
                    return (decimal)ChangeType(this["subtotaladi"], typeof(decimal), true);
                }
            }

            public virtual decimal exentoadi
            {
                get
                {
                    return (decimal)ChangeType(this["exentoadi"], typeof(decimal), true);
                }
            }

            public virtual decimal descuentosadi
            {
                get
                {
                    return (decimal)ChangeType(this["descuentosadi"], typeof(decimal), true);
                }
            }

            public virtual decimal recargosadi
            {
                get
                {
                    return (decimal)ChangeType(this["recargosadi"], typeof(decimal), true);
                }
            }

            public virtual decimal netoadi
            {
                get
                {
                    return (decimal)ChangeType(this["netoadi"], typeof(decimal), true);
                }
            }

            public virtual decimal ivaadi
            {
                get
                {
                    return (decimal)ChangeType(this["ivaadi"], typeof(decimal), true);
                }
            }

            public virtual decimal totaladi
            {
                get
                {
                    return (decimal)ChangeType(this["totaladi"], typeof(decimal), true);
                }
            }

            /// <summary>
            /// plapag, codlis, estado, codloc, codven and motivo are read as int, while the related
            /// names nompag, nomsuc and nomven are separate string columns.
            /// </summary>
            public virtual int plapag
            {
                get
                {
                    return (int)ChangeType(this["plapag"], typeof(int), true);
                }
            }

            public virtual int codlis
            {
                get
                {
                    return (int)ChangeType(this["codlis"], typeof(int), true);
                }
            }

            public virtual int estado
            {
                get
                {
                    return (int)ChangeType(this["estado"], typeof(int), true);
                }
            }

            public virtual string gloser
            {
                get
                {
                    return (string)ChangeType(this["gloser"], typeof(string), true);
                }
            }

            public virtual int codloc
            {
                get
                {
                    return (int)ChangeType(this["codloc"], typeof(int), true);
                }
            }

            public virtual int codven
            {
                get
                {
                    return (int)ChangeType(this["codven"], typeof(int), true);
                }
            }

            public virtual int motivo
            {
                get
                {
                    return (int)ChangeType(this["motivo"], typeof(int), true);
                }
            }

            public virtual string nomsuc
            {
                get
                {
                    return (string)ChangeType(this["nomsuc"], typeof(string), true);
                }
            }

            public virtual string nomven
            {
                get
                {
                    return (string)ChangeType(this["nomven"], typeof(string), true);
                }
            }

            public virtual string nomdoc
            {
                get
                {
                    return (string)ChangeType(this["nomdoc"], typeof(string), true);
                }
            }

            public virtual string gircte
            {
                get
                {
                    return (string)ChangeType(this["gircte"], typeof(string), true);
                }
            }

            public virtual string nompag
            {
                get
                {
                    return (string)ChangeType(this["nompag"], typeof(string), true);
                }
            }

            public virtual string pattra
            {
                get
                {
                    return (string)ChangeType(this["pattra"], typeof(string), true);
                }
            }

            /// <summary>
            /// ruttra is int while digtra is a string, the same pairing of types as rutcte and
            /// digcte.
            /// </summary>
            public virtual int ruttra
            {
                get
                {
                    return (int)ChangeType(this["ruttra"], typeof(int), true);
                }
            }

            public virtual string digtra
            {
                get
                {
                    return (string)ChangeType(this["digtra"], typeof(string), true);
                }
            }

            public virtual string dirdes
            {
                get
                {
                    return (string)ChangeType(this["dirdes"], typeof(string), true);
                }
            }

            public virtual string comdes
            {
                get
                {
                    return (string)ChangeType(this["comdes"], typeof(string), true);
                }
            }

            public virtual string ciudes
            {
                get
                {
                    return (string)ChangeType(this["ciudes"], typeof(string), true);
                }
            }

            public virtual string regdes
            {
                get
                {
                    return (string)ChangeType(this["regdes"], typeof(string), true);
                }
            }

            public virtual string ciudadcte
            {
                get
                {
                    return (string)ChangeType(this["ciudadcte"], typeof(string), true);
                }
            }

            public virtual string comunacte
            {
                get
                {
                    return (string)ChangeType(this["comunacte"], typeof(string), true);
                }
            }

            public virtual int codsuc
            {
                get
                {
                    return (int)ChangeType(this["codsuc"], typeof(int), true);
                }
            }

            public virtual string succte
            {
                get
                {
                    return (string)ChangeType(this["succte"], typeof(string), true);
                }
            }

            public virtual string dirsuccte
            {
                get
                {
                    return (string)ChangeType(this["dirsuccte"], typeof(string), true);
                }
            }

            /// <summary>
            /// comsuccte and regsuc are numeric, while comunasuccte and regionsuccte further down
            /// are text. Each form is a separate column with its own property.
            /// </summary>
            public virtual int comsuccte
            {
                get
                {
                    return (int)ChangeType(this["comsuccte"], typeof(int), true);
                }
            }

            public virtual int regsuc
            {
                get
                {
                    return (int)ChangeType(this["regsuc"], typeof(int), true);
                }
            }

            public virtual string ciudadsuccte
            {
                get
                {
                    return (string)ChangeType(this["ciudadsuccte"], typeof(string), true);
                }
            }

            public virtual string fonsuc
            {
                get
                {
                    return (string)ChangeType(this["fonsuc"], typeof(string), true);
                }
            }

            public virtual string faxsuc
            {
                get
                {
                    return (string)ChangeType(this["faxsuc"], typeof(string), true);
                }
            }

            public virtual string comunasuccte
            {
                get
                {
                    return (string)ChangeType(this["comunasuccte"], typeof(string), true);
                }
            }

            /// <summary>
            /// idRegion is the one camel-cased column name in this class. The indexer string keeps
            /// that exact spelling, as every getter keeps its column's spelling.
            /// </summary>
            public virtual int idRegion
            {
                get
                {
                    return (int)ChangeType(this["idRegion"], typeof(int), true);
                }
            }

            /// <summary>
            /// Last header column. A column added to the procedure's output can only be read
            /// through this typed class once a matching property is added here.
            /// </summary>
            public virtual string regionsuccte
            {
                get
                {
                    return (string)ChangeType(this["regionsuccte"], typeof(string), true);
                }
            }
        }

        /// <summary>
        /// Typed view of the detail result set. Its rows come from sp_venDetalle, which
        /// Getsp_venDetalle_SqlCommand calls with the same three arguments as the header procedure.
        /// </summary>
        public class sp_venDetalleDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            /// <summary>
            /// The name and alias are both sp_venDetalle. As with the other sources, the command
            /// text starts empty and Getsp_venDetalle_SqlCommand supplies it.
            /// </summary>
            public sp_venDetalleDataSource() : base("Conexión", "sp_venDetalle", "sp_venDetalle", "", true, false, 30)
            {
            }

            /// <summary>
            /// numlin is one of four int columns here, with codcen, codana and tip_impadi. All
            /// amounts in this class are decimal.
            /// </summary>
            public virtual int numlin
            {
                get
                {
                    return (int)ChangeType(this["numlin"], typeof(int), true);
                }
            }

            public virtual string codbus
            {
                get
                {
                    return (string)ChangeType(this["codbus"], typeof(string), true);
                }
            }

            public virtual string nomart
            {
                get
                {
                    return (string)ChangeType(this["nomart"], typeof(string), true);
                }
            }

            public virtual string abruni
            {
                get
                {
                    return (string)ChangeType(this["abruni"], typeof(string), true);
                }
            }

            /// <summary>
            /// Quantities, prices, percentages and amounts (cantidad, canalt, preuni, preuniadi,
            /// pretot, pretotadi, porcdescuento, descuento, porcadicional, adicional) are all
            /// decimal.
            /// </summary>
            public virtual decimal cantidad
            {
                get
                {
                    return (decimal)ChangeType(this["cantidad"], typeof(decimal), true);
                }
            }

            public virtual decimal canalt
            {
                get
                {
                    return (decimal)ChangeType(this["canalt"], typeof(decimal), true);
                }
            }

            public virtual decimal preuni
            {
                get
                {
                    return (decimal)ChangeType(this["preuni"], typeof(decimal), true);
                }
            }

            public virtual decimal preuniadi
            {
                get
                {
                    return (decimal)ChangeType(this["preuniadi"], typeof(decimal), true);
                }
            }

            public virtual decimal pretot
            {
                get
                {
                    return (decimal)ChangeType(this["pretot"], typeof(decimal), true);
                }
            }

            public virtual decimal pretotadi
            {
                get
                {
                    return (decimal)ChangeType(this["pretotadi"], typeof(decimal), true);
                }
            }

            /// <summary>
            /// The only date column among the detail rows, read through the same DateTime unboxing
            /// as the header dates.
            /// </summary>
            public virtual System.DateTime fecent
            {
                get
                {
                    return (System.DateTime)ChangeType(this["fecent"], typeof(System.DateTime), true);
                }
            }

            public virtual string glolin
            {
                get
                {
                    return (string)ChangeType(this["glolin"], typeof(string), true);
                }
            }

            public virtual string nomprod
            {
                get
                {
                    return (string)ChangeType(this["nomprod"], typeof(string), true);
                }
            }

            /// <summary>
            /// Read as a string, like glolin above, so any test on its content has to compare text
            /// rather than a flag value.
            /// </summary>
            public virtual string checkglolin
            {
                get
                {
                    return (string)ChangeType(this["checkglolin"], typeof(string), true);
                }
            }

            /// <summary>
            /// preunipar and pretotpar are strings, unlike the decimal preuni and pretot. Adding
            /// them to the decimal columns therefore requires parsing them first.
            /// </summary>
            public virtual string preunipar
            {
                get
                {
                    return (string)ChangeType(this["preunipar"], typeof(string), true);
                }
            }

            public virtual string pretotpar
            {
                get
                {
                    return (string)ChangeType(this["pretotpar"], typeof(string), true);
                }
            }

            /// <summary>
            /// Read as decimal, like descuento. The same pairing of a porc column with an amount
            /// column is repeated by porcadicional and adicional below.
            /// </summary>
            public virtual decimal porcdescuento
            {
                get
                {
                    return (decimal)ChangeType(this["porcdescuento"], typeof(decimal), true);
                }
            }

            public virtual decimal descuento
            {
                get
                {
                    return (decimal)ChangeType(this["descuento"], typeof(decimal), true);
                }
            }

            public virtual string nomart2
            {
                get
                {
                    return (string)ChangeType(this["nomart2"], typeof(string), true);
                }
            }

            public virtual decimal porcadicional
            {
                get
                {
                    return (decimal)ChangeType(this["porcadicional"], typeof(decimal), true);
                }
            }

            public virtual decimal adicional
            {
                get
                {
                    return (decimal)ChangeType(this["adicional"], typeof(decimal), true);
                }
            }

            /// <summary>
            /// codcen also appears as an int in the header source. The two are separate properties
            /// on different classes and read from different result sets.
            /// </summary>
            public virtual int codcen
            {
                get
                {
                    return (int)ChangeType(this["codcen"], typeof(int), true);
                }
            }

            public virtual int codana
            {
                get
                {
                    return (int)ChangeType(this["codana"], typeof(int), true);
                }
            }

            /// <summary>
            /// Last detail column, read as an int like numlin, codcen and codana.
            /// </summary>
            public virtual int tip_impadi
            {
                get
                {
                    return (int)ChangeType(this["tip_impadi"], typeof(int), true);
                }
            }
        }
    }
}
