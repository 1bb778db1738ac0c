/*
 * Nested in the partial Report class, these classes give report expressions typed access to the
 * columns of SQL data sources. Each class derives from the Stimulsoft SQL source, and every
 * property reads the same way: the string indexer fetches the named column at the source's current
 * position, ChangeType converts that object to the property's type, and the getter casts the boxed
 * result. Four of the classes also pass their connection name, name and alias to the base
 * constructor. The string literal chooses the column, not the property name, so renaming a
 * property leaves the lookup unchanged.
 */
using System;
using System.Windows.Forms;
using System.Drawing.Printing;
using System.Drawing.Imaging;
using Stimulsoft.Controls;
using Stimulsoft.Base.Drawing;
using Stimulsoft.Report;
using Stimulsoft.Report.Dialogs;
using Stimulsoft.Report.Components;
namespace Reports
{
    public partial class Report : Stimulsoft.Report.StiReport
    {
        public partial class sp_cotInformeporArticuloDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            /// <summary>
            /// The getter reads in three steps: the indexer looks up "vale" at the current row,
            /// ChangeType converts it to Int64, and the cast unboxes it. Unboxing needs the exact
            /// boxed type, so the conversion must return an Int64 and not an int or decimal;
            /// otherwise the cast throws InvalidCastException.
            /// </summary>
            public virtual Int64 vale
            {
                get
                {
                    return (Int64)ChangeType(this["vale"], typeof(Int64), true);
                }
            }
            /// <summary>
            /// DateTime is a value type, so this getter can never return null. ChangeType decides
            /// what an absent value becomes, and every getter in these classes passes true as its
            /// third argument.
            /// </summary>
            public virtual DateTime fechavale
            {
                get
                {
                    return (DateTime)ChangeType(this["fechavale"], typeof(DateTime), true);
                }
            }
            public virtual DateTime hora_ingreso
            {
                get
                {
                    return (DateTime)ChangeType(this["hora_ingreso"], typeof(DateTime), true);
                }
            }
            public virtual int balanza
            {
                get
                {
                    return (int)ChangeType(this["balanza"], typeof(int), true);
                }
            }
            /// <summary>
            /// For string columns the final cast is a reference conversion, so a null that
            /// ChangeType returns passes through as null. Expressions that format or concatenate
            /// this text should allow for that.
            /// </summary>
            public virtual string referencias
            {
                get
                {
                    return (string)ChangeType(this["referencias"], typeof(string), true);
                }
            }
            /// <summary>
            /// decimal keeps base-10 values exact, so report totals built from these columns avoid
            /// binary floating-point rounding. pordescuento and the other amount and quantity
            /// columns below use the same type.
            /// </summary>
            public virtual decimal utm
            {
                get
                {
                    return (decimal)ChangeType(this["utm"], typeof(decimal), true);
                }
            }
            public virtual decimal pordescuento
            {
                get
                {
                    return (decimal)ChangeType(this["pordescuento"], typeof(decimal), true);
                }
            }
            public virtual int idjumpseller
            {
                get
                {
                    return (int)ChangeType(this["idjumpseller"], typeof(int), true);
                }
            }
            public virtual int coditem
            {
                get
                {
                    return (int)ChangeType(this["coditem"], typeof(int), true);
                }
            }
            /// <summary>
            /// facturaAnticipada is typed int, not bool, so report conditions must test it against
            /// a number instead of using it directly as a condition.
            /// </summary>
            public virtual int facturaAnticipada
            {
                get
                {
                    return (int)ChangeType(this["facturaAnticipada"], typeof(int), true);
                }
            }
            public virtual int numdocAnticipado
            {
                get
                {
                    return (int)ChangeType(this["numdocAnticipado"], typeof(int), true);
                }
            }
            public virtual int tipdocAnticipado
            {
                get
                {
                    return (int)ChangeType(this["tipdocAnticipado"], typeof(int), true);
                }
            }
            public virtual int numTraspaso
            {
                get
                {
                    return (int)ChangeType(this["numTraspaso"], typeof(int), true);
                }
            }
            public virtual int idwoocommerce
            {
                get
                {
                    return (int)ChangeType(this["idwoocommerce"], typeof(int), true);
                }
            }
            public virtual int oportunidad
            {
                get
                {
                    return (int)ChangeType(this["oportunidad"], typeof(int), true);
                }
            }
            public virtual string url
            {
                get
                {
                    return (string)ChangeType(this["url"], typeof(string), true);
                }
            }
            /// <summary>
            /// Both cant_pro and preunibruto are decimal, so their product needs no conversion and
            /// stays exact. For example, 3 × 1250.50 gives 3751.50.
            /// </summary>
            public virtual decimal cant_pro
            {
                get
                {
                    return (decimal)ChangeType(this["cant_pro"], typeof(decimal), true);
                }
            }
            public virtual decimal preunibruto
            {
                get
                {
                    return (decimal)ChangeType(this["preunibruto"], typeof(decimal), true);
                }
            }
            public virtual decimal saldoGral
            {
                get
                {
                    return (decimal)ChangeType(this["saldoGral"], typeof(decimal), true);
                }
            }
            public virtual decimal stockGral
            {
                get
                {
                    return (decimal)ChangeType(this["stockGral"], typeof(decimal), true);
                }
            }
            /// <summary>
            /// idlinea is read as text, so sorting or comparing it works character by character:
            /// "10" sorts before "9".
            /// </summary>
            public virtual string idlinea
            {
                get
                {
                    return (string)ChangeType(this["idlinea"], typeof(string), true);
                }
            }
            public virtual decimal imp_base
            {
                get
                {
                    return (decimal)ChangeType(this["imp_base"], typeof(decimal), true);
                }
            }
            public virtual decimal imp_variable
            {
                get
                {
                    return (decimal)ChangeType(this["imp_variable"], typeof(decimal), true);
                }
            }
            /// <summary>
            /// listaprecio1, preciovar and tipoexento are ints mixed in among the decimal price
            /// columns. Arithmetic that combines them with decimals promotes the int to decimal, so
            /// the result stays decimal.
            /// </summary>
            public virtual int listaprecio1
            {
                get
                {
                    return (int)ChangeType(this["listaprecio1"], typeof(int), true);
                }
            }
            public virtual int preciovar
            {
                get
                {
                    return (int)ChangeType(this["preciovar"], typeof(int), true);
                }
            }
            public virtual int tipoexento
            {
                get
                {
                    return (int)ChangeType(this["tipoexento"], typeof(int), true);
                }
            }
            public virtual decimal descuentoneto
            {
                get
                {
                    return (decimal)ChangeType(this["descuentoneto"], typeof(decimal), true);
                }
            }
            public virtual decimal descuentoglobal
            {
                get
                {
                    return (decimal)ChangeType(this["descuentoglobal"], typeof(decimal), true);
                }
            }
            public virtual int promocion
            {
                get
                {
                    return (int)ChangeType(this["promocion"], typeof(int), true);
                }
            }
            public virtual string pos_item
            {
                get
                {
                    return (string)ChangeType(this["pos_item"], typeof(string), true);
                }
            }
            public virtual string loging1
            {
                get
                {
                    return (string)ChangeType(this["loging1"], typeof(string), true);
                }
            }
            /// <summary>
            /// fecing1 and fecmod1 follow the same DateTime pattern as fechavale, and the string
            /// columns loging1 and logmod1 sit between them.
            /// </summary>
            public virtual DateTime fecing1
            {
                get
                {
                    return (DateTime)ChangeType(this["fecing1"], typeof(DateTime), true);
                }
            }
            public virtual string logmod1
            {
                get
                {
                    return (string)ChangeType(this["logmod1"], typeof(string), true);
                }
            }
            public virtual DateTime fecmod1
            {
                get
                {
                    return (DateTime)ChangeType(this["fecmod1"], typeof(DateTime), true);
                }
            }
            public virtual int numproyecto
            {
                get
                {
                    return (int)ChangeType(this["numproyecto"], typeof(int), true);
                }
            }
            /// <summary>
            /// To add a column, add a property in this same pattern, with the literal spelled
            /// exactly like the column and the cast type matching the type passed to ChangeType.
            /// </summary>
            public virtual string nomart1
            {
                get
                {
                    return (string)ChangeType(this["nomart1"], typeof(string), true);
                }
            }
        }
        /// <summary>
        /// This source is complete as written and is registered under the single name
        /// "venVendedores". Its column names match those of DatosVendedorDataSource, but three of
        /// its property types differ.
        /// </summary>
        public class venVendedoresDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            /// <summary>
            /// The first argument names the connection, and it is the same for all four sources
            /// that have constructors. The name and alias are the same string, so expressions refer
            /// to the source by that one identifier.
            /// </summary>
            public venVendedoresDataSource()
                : base("CONECCIONAPRIXUS", "venVendedores", "venVendedores", "", true, false, 30)
            {
            }
            /// <summary>
            /// codven is Int64 here but int in DatosVendedorDataSource. Assigning this value to the
            /// other class's type needs an explicit narrowing cast from long to int.
            /// </summary>
            public virtual Int64 codven
            {
                get
                {
                    return (Int64)ChangeType(this["codven"], typeof(Int64), true);
                }
            }
            public virtual string nomven
            {
                get
                {
                    return (string)ChangeType(this["nomven"], typeof(string), true);
                }
            }
            /// <summary>
            /// Here comision is text, while DatosVendedorDataSource reads the same column name as
            /// decimal. Arithmetic on this property needs parsing first.
            /// </summary>
            public virtual string comision
            {
                get
                {
                    return (string)ChangeType(this["comision"], typeof(string), true);
                }
            }
            /// <summary>
            /// codloc has the same type mismatch as codven: Int64 here, int in
            /// DatosVendedorDataSource.
            /// </summary>
            public virtual Int64 codloc
            {
                get
                {
                    return (Int64)ChangeType(this["codloc"], typeof(Int64), true);
                }
            }
            public virtual string cargo
            {
                get
                {
                    return (string)ChangeType(this["cargo"], typeof(string), true);
                }
            }
            /// <summary>
            /// fono1, fono2, celu and fax are all strings, so leading zeros and separators in the
            /// stored values are kept as they are and not lost to a numeric conversion.
            /// </summary>
            public virtual string fono1
            {
                get
                {
                    return (string)ChangeType(this["fono1"], typeof(string), true);
                }
            }
            public virtual string fono2
            {
                get
                {
                    return (string)ChangeType(this["fono2"], typeof(string), true);
                }
            }
            public virtual string celu
            {
                get
                {
                    return (string)ChangeType(this["celu"], typeof(string), true);
                }
            }
            public virtual string fax
            {
                get
                {
                    return (string)ChangeType(this["fax"], typeof(string), true);
                }
            }
            public virtual string email
            {
                get
                {
                    return (string)ChangeType(this["email"], typeof(string), true);
                }
            }
        }
        /// <summary>
        /// This is the smallest source in the set, with just two columns. It uses the same
        /// constructor pattern and connection name as the others.
        /// </summary>
        public class priSucursalesDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            /// <summary>
            /// As in the other constructors, the name and alias are both "priSucursales", so that
            /// is the identifier report expressions use.
            /// </summary>
            public priSucursalesDataSource()
                : base("CONECCIONAPRIXUS", "priSucursales", "priSucursales", "", true, false, 30)
            {
            }
            /// <summary>
            /// codsuc is Int64 here and long in DatosSucursalDataSource. These are the same type in
            /// C#, so values from the two sources compare and assign directly.
            /// </summary>
            public virtual Int64 codsuc
            {
                get
                {
                    return (Int64)ChangeType(this["codsuc"], typeof(Int64), true);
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
        /// This class shares its column names with venVendedoresDataSource, but reads codven and
        /// codloc as int and comision as decimal. Code cannot swap a property of one class for the
        /// other without conversion.
        /// </summary>
        public class DatosVendedorDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            /// <summary>
            /// The connection name is the same as in the other sources, and name and alias are both
            /// "DatosVendedor".
            /// </summary>
            public DatosVendedorDataSource()
                : base("CONECCIONAPRIXUS", "DatosVendedor", "DatosVendedor", "", true, false, 30)
            {
            }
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
            /// <summary>
            /// Because comision is decimal here, it can be used in arithmetic directly. The same
            /// column read through venVendedoresDataSource would first have to be parsed from text.
            /// </summary>
            public virtual decimal comision
            {
                get
                {
                    return (decimal)ChangeType(this["comision"], typeof(decimal), true);
                }
            }
            public virtual int codloc
            {
                get
                {
                    return (int)ChangeType(this["codloc"], typeof(int), true);
                }
            }
            public virtual string cargo
            {
                get
                {
                    return (string)ChangeType(this["cargo"], typeof(string), true);
                }
            }
            public virtual string fono1
            {
                get
                {
                    return (string)ChangeType(this["fono1"], typeof(string), true);
                }
            }
            public virtual string fono2
            {
                get
                {
                    return (string)ChangeType(this["fono2"], typeof(string), true);
                }
            }
            public virtual string celu
            {
                get
                {
                    return (string)ChangeType(this["celu"], typeof(string), true);
                }
            }
            public virtual string fax
            {
                get
                {
                    return (string)ChangeType(this["fax"], typeof(string), true);
                }
            }
            public virtual string email
            {
                get
                {
                    return (string)ChangeType(this["email"], typeof(string), true);
                }
            }
        }
        /// <summary>
        /// This source has codsuc and nomsuc, as priSucursalesDataSource does, plus six more
        /// columns: three int columns and three text columns.
        /// </summary>
        public class DatosSucursalDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            /// <summary>
            /// The constructor follows the same pattern, with name and alias both "DatosSucursal"
            /// on the shared connection name.
            /// </summary>
            public DatosSucursalDataSource()
                : base("CONECCIONAPRIXUS", "DatosSucursal", "DatosSucursal", "", true, false, 30)
            {
            }
            /// <summary>
            /// long is the C# alias of Int64, so this unbox succeeds only if ChangeType returns an
            /// Int64.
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
            public virtual string dirsuc
            {
                get
                {
                    return (string)ChangeType(this["dirsuc"], typeof(string), true);
                }
            }
            /// <summary>
            /// comsuc, ciusuc and regsuc are read as int, while ciudad further down is text.
            /// Matching one of these numbers to that name requires a conversion in the expression.
            /// </summary>
            public virtual int comsuc
            {
                get
                {
                    return (int)ChangeType(this["comsuc"], typeof(int), true);
                }
            }
            public virtual int ciusuc
            {
                get
                {
                    return (int)ChangeType(this["ciusuc"], typeof(int), true);
                }
            }
            public virtual int regsuc
            {
                get
                {
                    return (int)ChangeType(this["regsuc"], typeof(int), true);
                }
            }
            /// <summary>
            /// codigosii is kept as a string, so any leading zeros or non-digit characters in the
            /// stored value come through unchanged.
            /// </summary>
            public virtual string codigosii
            {
                get
                {
                    return (string)ChangeType(this["codigosii"], typeof(string), true);
                }
            }
            /// <summary>
            /// ciudad is the last column accessor of the file and uses the same read-convert-cast
            /// steps as every property above.
            /// </summary>
            public virtual string ciudad
            {
                get
                {
                    return (string)ChangeType(this["ciudad"], typeof(string), true);
                }
            }
        }
    }
}
