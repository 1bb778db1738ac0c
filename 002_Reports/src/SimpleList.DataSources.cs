#pragma warning disable 1591

namespace Reports {
    
    using System;
    
    
    /// <summary>
    /// Report11
    /// </summary>
    public partial class SimpleList : Stimulsoft.Report.StiReport {
	    
	    /// <summary>
	    /// Data source wiht name EmpresaDataSource
	    /// </summary>
	    public class EmpresaDataSource : Stimulsoft.Report.Dictionary.StiDataTableSource {
		    
		    /// <summary>
		    /// DataSource c-tor that provides builded configuration.
		    /// </summary>
		    public EmpresaDataSource() : 
				    base("Datos.Empresa", "Empresa") {
		    }
		    
		    /// <summary>
		    /// Column EMPRESA
		    /// </summary>
		    public virtual string EMPRESA {
			    // The getter has no backing field, so it runs again on every read. Because the
			    // property is virtual, a derived data source can override it to read or convert
			    // this column differently.
			    get {
				    // Reads the EMPRESA column through the inherited string indexer, then passes
				    // the raw object to StiReport.ChangeType with target typeof(string) and true
				    // as the third argument. The outer cast to string is a reference conversion,
				    // so a null returned by ChangeType passes through as null instead of throwing.
				    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["EMPRESA"], typeof(string), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column RUT EMPRESA
		    /// </summary>
		    public virtual string RUT_EMPRESA {
			    get {
				    // The key "RUT EMPRESA" contains a space while the property name uses an
				    // underscore. Renaming the property leaves the lookup unchanged. Editing the
				    // string changes which column is read, so the string has to match the table's
				    // column name exactly.
				    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["RUT EMPRESA"], typeof(string), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column DIRECCION_EMPRESA
		    /// </summary>
		    public virtual string DIRECCION_EMPRESA {
			    get {
				    // This accessor and the ones after it follow the same pattern and differ only
				    // in the key string and the target type. To add a column, copy an accessor and
				    // change both the key and the typeof argument together with the cast.
				    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["DIRECCION_EMPRESA"], typeof(string), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column COMUNA_EMPRESA
		    /// </summary>
		    public virtual string COMUNA_EMPRESA {
			    get {
				    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["COMUNA_EMPRESA"], typeof(string), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column REGION_EMPRESA
		    /// </summary>
		    public virtual string REGION_EMPRESA {
			    get {
				    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["REGION_EMPRESA"], typeof(string), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column CIUDAD_EMPRESA
		    /// </summary>
		    public virtual string CIUDAD_EMPRESA {
			    get {
				    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["CIUDAD_EMPRESA"], typeof(string), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column FONO_EMPRESA
		    /// </summary>
		    public virtual string FONO_EMPRESA {
			    get {
				    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["FONO_EMPRESA"], typeof(string), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column FAX_EMPRESA
		    /// </summary>
		    public virtual string FAX_EMPRESA {
			    get {
				    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["FAX_EMPRESA"], typeof(string), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column EMAIL_EMPRESA
		    /// </summary>
		    public virtual string EMAIL_EMPRESA {
			    get {
				    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["EMAIL_EMPRESA"], typeof(string), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column GRIO_EMPRESA
		    /// </summary>
		    public virtual string GRIO_EMPRESA {
			    get {
				    // GRIO_EMPRESA and GIRO_EMPRESA, further down, read two separate keys. Each
				    // returns only what its own column holds, so an expression bound to one never
				    // sees the other's value.
				    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["GRIO_EMPRESA"], typeof(string), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column CODIGO_POSTAL
		    /// </summary>
		    public virtual string CODIGO_POSTAL {
			    get {
				    // CODIGO_POSTAL is requested as string, so this accessor does no numeric
				    // parsing. Whatever text the column holds is returned as text.
				    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["CODIGO_POSTAL"], typeof(string), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column CODIGO_ACTIVIDAD
		    /// </summary>
		    public virtual int CODIGO_ACTIVIDAD {
			    get {
				    // Unlike the string columns, this line uses an unboxing cast to int. That cast
				    // succeeds only when ChangeType hands back a boxed int. A null or a boxed long
				    // would make it throw, so the conversion target typeof(int) and the cast must
				    // stay in step.
				    return ((int)(Stimulsoft.Report.StiReport.ChangeType(this["CODIGO_ACTIVIDAD"], typeof(int), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column REPRESENTANTE_LEGAL
		    /// </summary>
		    public virtual string REPRESENTANTE_LEGAL {
			    get {
				    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["REPRESENTANTE_LEGAL"], typeof(string), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column RUT_REPRESENTANTE
		    /// </summary>
		    public virtual string RUT_REPRESENTANTE {
			    get {
				    // This key uses an underscore, while "RUT EMPRESA" above uses a space. Each
				    // key has to be kept as the table spells it, not made uniform.
				    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["RUT_REPRESENTANTE"], typeof(string), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column GIRO_EMPRESA
		    /// </summary>
		    public virtual string GIRO_EMPRESA {
			    get {
				    // GIRO_EMPRESA is a separate property from GRIO_EMPRESA, with its own key.
				    // Changing one accessor's key string does not affect the other.
				    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["GIRO_EMPRESA"], typeof(string), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column OFICINA_SII
		    /// </summary>
		    public virtual string OFICINA_SII {
			    get {
				    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["OFICINA_SII"], typeof(string), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column fecha_resol
		    /// </summary>
		    public virtual System.DateTime fecha_resol {
			    get {
				    // DateTime is a value type, so, as with the int columns, the cast needs a
				    // boxed DateTime from ChangeType. The property cannot return null, and any
				    // missing date has to be turned into a DateTime by ChangeType or the cast
				    // fails.
				    return ((System.DateTime)(Stimulsoft.Report.StiReport.ChangeType(this["fecha_resol"], typeof(System.DateTime), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column numero_resol
		    /// </summary>
		    public virtual int numero_resol {
			    get {
				    // numero_resol is read as int with the same unboxing rule. It is independent
				    // of fecha_resol even though both come from the same row.
				    return ((int)(Stimulsoft.Report.StiReport.ChangeType(this["numero_resol"], typeof(int), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column observaciones
		    /// </summary>
		    public virtual string observaciones {
			    get {
				    // The key is lower-case "observaciones". ParametrosDataSource has its own
				    // "Observaciones" key, and the two read different tables.
				    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["observaciones"], typeof(string), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column LOGO_EMPRESA
		    /// </summary>
		    public virtual byte[] LOGO_EMPRESA {
			    get {
				    // The logo column is returned as a byte[] reference through a reference cast,
				    // so null passes through unchanged. The caller receives the array ChangeType
				    // produced, with no length or content check here.
				    return ((byte[])(Stimulsoft.Report.StiReport.ChangeType(this["LOGO_EMPRESA"], typeof(byte[]), true)));
			    }
		    }
	    }
	    
	    /// <summary>
	    /// Data source wiht name EncabezadoDataSource
	    /// </summary>
	    public class EncabezadoDataSource : Stimulsoft.Report.Dictionary.StiDataTableSource {
		    
		    /// <summary>
		    /// DataSource c-tor that provides builded configuration.
		    /// </summary>
		    public EncabezadoDataSource() : 
				    base("Datos.Encabezado", "Encabezado") {
		    }
		    
		    /// <summary>
		    /// Column FOLIO
		    /// </summary>
		    public virtual int FOLIO {
			    get {
				    // Each read repeats the indexer lookup and the ChangeType call, because
				    // nothing is cached. For example, reading FOLIO on row 1 and then on row 2
				    // gives each row's own value, and reading it ten times on one row converts it
				    // ten times.
				    return ((int)(Stimulsoft.Report.StiReport.ChangeType(this["FOLIO"], typeof(int), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column FECHA INGRESO
		    /// </summary>
		    public virtual System.DateTime FECHA_INGRESO {
			    get {
				    // The key "FECHA INGRESO" has a space, mapped to the underscore name
				    // FECHA_INGRESO. The value must unbox as DateTime.
				    return ((System.DateTime)(Stimulsoft.Report.StiReport.ChangeType(this["FECHA INGRESO"], typeof(System.DateTime), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column orden_compra
		    /// </summary>
		    public virtual int orden_compra {
			    get {
				    // orden_compra is int, so it follows the unboxing rule described for
				    // CODIGO_ACTIVIDAD.
				    return ((int)(Stimulsoft.Report.StiReport.ChangeType(this["orden_compra"], typeof(int), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column RUT CLIENTE
		    /// </summary>
		    public virtual string RUT_CLIENTE {
			    get {
				    // The key "RUT CLIENTE" has a space, and it is the third such key in this file
				    // alongside "RUT EMPRESA" and "FECHA INGRESO".
				    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["RUT CLIENTE"], typeof(string), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column NOMBRE_CLIENTE
		    /// </summary>
		    public virtual string NOMBRE_CLIENTE {
			    get {
				    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["NOMBRE_CLIENTE"], typeof(string), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column DIRECCION_CLIENTE
		    /// </summary>
		    public virtual string DIRECCION_CLIENTE {
			    get {
				    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["DIRECCION_CLIENTE"], typeof(string), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column FONO_CLIENTE
		    /// </summary>
		    public virtual string FONO_CLIENTE {
			    get {
				    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["FONO_CLIENTE"], typeof(string), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column foncte2
		    /// </summary>
		    public virtual string foncte2 {
			    get {
				    // foncte2 is declared here and foncte1 near the end of the class. Declaration
				    // order has no effect, because each accessor finds its column by name, not by
				    // position.
				    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["foncte2"], typeof(string), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column faxcte1
		    /// </summary>
		    public virtual string faxcte1 {
			    get {
				    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["faxcte1"], typeof(string), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column nomsuc
		    /// </summary>
		    public virtual string nomsuc {
			    get {
				    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["nomsuc"], typeof(string), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column COMUNA_CLIENTE
		    /// </summary>
		    public virtual string COMUNA_CLIENTE {
			    get {
				    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["COMUNA_CLIENTE"], typeof(string), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column descripcion
		    /// </summary>
		    public virtual string descripcion {
			    get {
				    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["descripcion"], typeof(string), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column ciudad
		    /// </summary>
		    public virtual string ciudad {
			    get {
				    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["ciudad"], typeof(string), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column nomcon
		    /// </summary>
		    public virtual string nomcon {
			    get {
				    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["nomcon"], typeof(string), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column carcon
		    /// </summary>
		    public virtual string carcon {
			    get {
				    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["carcon"], typeof(string), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column emacon
		    /// </summary>
		    public virtual string emacon {
			    get {
				    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["emacon"], typeof(string), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column email
		    /// </summary>
		    public virtual string email {
			    get {
				    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["email"], typeof(string), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column codven
		    /// </summary>
		    public virtual int codven {
			    get {
				    // codven is int and nomven is string, and both come straight from the same
				    // Encabezado row. Neither accessor derives one value from the other.
				    return ((int)(Stimulsoft.Report.StiReport.ChangeType(this["codven"], typeof(int), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column nomven
		    /// </summary>
		    public virtual string nomven {
			    get {
				    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["nomven"], typeof(string), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column cantidad_dias
		    /// </summary>
		    public virtual int cantidad_dias {
			    get {
				    return ((int)(Stimulsoft.Report.StiReport.ChangeType(this["cantidad_dias"], typeof(int), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column estado
		    /// </summary>
		    public virtual int estado {
			    get {
				    // estado is returned as the raw int from the column. Any meaning given to
				    // particular values is decided outside this accessor.
				    return ((int)(Stimulsoft.Report.StiReport.ChangeType(this["estado"], typeof(int), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column impreso
		    /// </summary>
		    public virtual string impreso {
			    get {
				    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["impreso"], typeof(string), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column comentarios
		    /// </summary>
		    public virtual string comentarios {
			    get {
				    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["comentarios"], typeof(string), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column sucursal
		    /// </summary>
		    public virtual int sucursal {
			    get {
				    return ((int)(Stimulsoft.Report.StiReport.ChangeType(this["sucursal"], typeof(int), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column contacto
		    /// </summary>
		    public virtual int contacto {
			    get {
				    return ((int)(Stimulsoft.Report.StiReport.ChangeType(this["contacto"], typeof(int), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column forma_pago
		    /// </summary>
		    public virtual int forma_pago {
			    get {
				    return ((int)(Stimulsoft.Report.StiReport.ChangeType(this["forma_pago"], typeof(int), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column listaprecio
		    /// </summary>
		    public virtual int listaprecio {
			    get {
				    return ((int)(Stimulsoft.Report.StiReport.ChangeType(this["listaprecio"], typeof(int), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column plazo_entrega
		    /// </summary>
		    public virtual string plazo_entrega {
			    get {
				    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["plazo_entrega"], typeof(string), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column fecha_validez
		    /// </summary>
		    public virtual System.DateTime fecha_validez {
			    get {
				    // fecha_validez is a second DateTime column in this source, alongside
				    // FECHA_INGRESO. Both use the same value-type cast and neither can return
				    // null.
				    return ((System.DateTime)(Stimulsoft.Report.StiReport.ChangeType(this["fecha_validez"], typeof(System.DateTime), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column nompag
		    /// </summary>
		    public virtual string nompag {
			    get {
				    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["nompag"], typeof(string), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column cargo_ven
		    /// </summary>
		    public virtual string cargo_ven {
			    get {
				    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["cargo_ven"], typeof(string), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column moneda
		    /// </summary>
		    public virtual int moneda {
			    get {
				    // moneda is an int column and nommon further down is a string column. They are
				    // read independently, with no lookup between them here.
				    return ((int)(Stimulsoft.Report.StiReport.ChangeType(this["moneda"], typeof(int), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column tasa
		    /// </summary>
		    public virtual decimal tasa {
			    get {
				    // decimal keeps base-10 digits, so a stored rate such as 0.19 comes back
				    // exactly rather than as a binary floating-point approximation. The unboxing
				    // cast needs ChangeType to return a boxed decimal, not a double.
				    return ((decimal)(Stimulsoft.Report.StiReport.ChangeType(this["tasa"], typeof(decimal), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column dir_des
		    /// </summary>
		    public virtual string dir_des {
			    get {
				    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["dir_des"], typeof(string), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column com_des
		    /// </summary>
		    public virtual string com_des {
			    get {
				    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["com_des"], typeof(string), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column ciu_des
		    /// </summary>
		    public virtual string ciu_des {
			    get {
				    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["ciu_des"], typeof(string), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column poriva
		    /// </summary>
		    public virtual decimal poriva {
			    get {
				    // poriva uses the same decimal conversion as tasa. Each has its own key and
				    // its own value.
				    return ((decimal)(Stimulsoft.Report.StiReport.ChangeType(this["poriva"], typeof(decimal), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column Subtotal_Documento
		    /// </summary>
		    public virtual int Subtotal_Documento {
			    get {
				    // Subtotal_Documento and Descuento_Documento are typed int, while
				    // Neto_Documento, Monto_Iva_Documento, Monto_Exento_Documento and
				    // Total_Documento are decimal. Under C# rules, Subtotal_Documento -
				    // Descuento_Documento with 1000 and 100 gives int 900. Adding a decimal 171
				    // then promotes the result to decimal 1071.
				    return ((int)(Stimulsoft.Report.StiReport.ChangeType(this["Subtotal_Documento"], typeof(int), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column Descuento_Documento
		    /// </summary>
		    public virtual int Descuento_Documento {
			    get {
				    return ((int)(Stimulsoft.Report.StiReport.ChangeType(this["Descuento_Documento"], typeof(int), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column Neto_Documento
		    /// </summary>
		    public virtual decimal Neto_Documento {
			    get {
				    // Neto_Documento is read as stored. This class computes no relationship
				    // between the subtotal, discount, net, tax, exempt and total columns.
				    return ((decimal)(Stimulsoft.Report.StiReport.ChangeType(this["Neto_Documento"], typeof(decimal), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column Monto_Iva_Documento
		    /// </summary>
		    public virtual decimal Monto_Iva_Documento {
			    get {
				    return ((decimal)(Stimulsoft.Report.StiReport.ChangeType(this["Monto_Iva_Documento"], typeof(decimal), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column Monto_Exento_Documento
		    /// </summary>
		    public virtual decimal Monto_Exento_Documento {
			    get {
				    return ((decimal)(Stimulsoft.Report.StiReport.ChangeType(this["Monto_Exento_Documento"], typeof(decimal), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column Total_Documento
		    /// </summary>
		    public virtual decimal Total_Documento {
			    get {
				    // Total_Documento is the stored column value, not a sum of the other amounts.
				    // Changing how any of them is converted leaves this one unaffected.
				    return ((decimal)(Stimulsoft.Report.StiReport.ChangeType(this["Total_Documento"], typeof(decimal), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column nommon
		    /// </summary>
		    public virtual string nommon {
			    get {
				    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["nommon"], typeof(string), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column nomcte
		    /// </summary>
		    public virtual string nomcte {
			    get {
				    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["nomcte"], typeof(string), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column dircte
		    /// </summary>
		    public virtual string dircte {
			    get {
				    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["dircte"], typeof(string), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column foncte1
		    /// </summary>
		    public virtual string foncte1 {
			    get {
				    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["foncte1"], typeof(string), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column Comuna
		    /// </summary>
		    public virtual string Comuna {
			    get {
				    // Comuna and COMUNA_CLIENTE are two different keys in the same source. They
				    // are read separately and may hold different values.
				    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["Comuna"], typeof(string), true)));
			    }
		    }
	    }
	    
	    /// <summary>
	    /// Data source wiht name DetalleDataSource
	    /// </summary>
	    public class DetalleDataSource : Stimulsoft.Report.Dictionary.StiDataTableSource {
		    
		    /// <summary>
		    /// DataSource c-tor that provides builded configuration.
		    /// </summary>
		    public DetalleDataSource() : 
				    base("Datos.Detalle", "Detalle") {
		    }
		    
		    /// <summary>
		    /// Column numlin
		    /// </summary>
		    public virtual int numlin {
			    get {
				    // numlin is read as int from each Detalle row. The order of rows comes from
				    // the data source, not from sorting on this value here.
				    return ((int)(Stimulsoft.Report.StiReport.ChangeType(this["numlin"], typeof(int), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column Codigo_Articulo
		    /// </summary>
		    public virtual string Codigo_Articulo {
			    get {
				    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["Codigo_Articulo"], typeof(string), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column Descripcion_Articulo
		    /// </summary>
		    public virtual string Descripcion_Articulo {
			    get {
				    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["Descripcion_Articulo"], typeof(string), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column Unidad
		    /// </summary>
		    public virtual string Unidad {
			    get {
				    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["Unidad"], typeof(string), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column Abv_Unidad
		    /// </summary>
		    public virtual string Abv_Unidad {
			    get {
				    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["Abv_Unidad"], typeof(string), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column Cantidad
		    /// </summary>
		    public virtual decimal Cantidad {
			    get {
				    // Cantidad, Precio_unitario, Porcentaje_Descuento, Descuento_Lineal and total
				    // are all decimal and each is read on its own. Nothing here computes total
				    // from quantity, price or discounts, so total is whatever the row stores.
				    return ((decimal)(Stimulsoft.Report.StiReport.ChangeType(this["Cantidad"], typeof(decimal), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column Precio_unitario
		    /// </summary>
		    public virtual decimal Precio_unitario {
			    get {
				    return ((decimal)(Stimulsoft.Report.StiReport.ChangeType(this["Precio_unitario"], typeof(decimal), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column Porcentaje_Descuento
		    /// </summary>
		    public virtual decimal Porcentaje_Descuento {
			    get {
				    return ((decimal)(Stimulsoft.Report.StiReport.ChangeType(this["Porcentaje_Descuento"], typeof(decimal), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column Descuento_Lineal
		    /// </summary>
		    public virtual decimal Descuento_Lineal {
			    get {
				    return ((decimal)(Stimulsoft.Report.StiReport.ChangeType(this["Descuento_Lineal"], typeof(decimal), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column total
		    /// </summary>
		    public virtual decimal total {
			    get {
				    return ((decimal)(Stimulsoft.Report.StiReport.ChangeType(this["total"], typeof(decimal), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column glosa
		    /// </summary>
		    public virtual string glosa {
			    get {
				    // glosa is the last Detalle column and is returned as string. A null from
				    // ChangeType reaches the caller as null.
				    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["glosa"], typeof(string), true)));
			    }
		    }
	    }
	    
	    /// <summary>
	    /// Data source wiht name ParametrosDataSource
	    /// </summary>
	    public class ParametrosDataSource : Stimulsoft.Report.Dictionary.StiDataTableSource {
		    
		    /// <summary>
		    /// DataSource c-tor that provides builded configuration.
		    /// </summary>
		    public ParametrosDataSource() : 
				    base("Datos.Parametros", "Parametros") {
		    }
		    
		    /// <summary>
		    /// Column Observaciones
		    /// </summary>
		    public virtual string Observaciones {
			    get {
				    // This key differs from Empresa's "observaciones" only in case, but it belongs
				    // to ParametrosDataSource and reads the Datos.Parametros table. The two
				    // properties never share a value.
				    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["Observaciones"], typeof(string), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column Nombre_ISO
		    /// </summary>
		    public virtual string Nombre_ISO {
			    get {
				    // Nombre_ISO and Version_ISO are both read as string from the same Parametros
				    // row, with no parsing in either accessor.
				    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["Nombre_ISO"], typeof(string), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column Version_ISO
		    /// </summary>
		    public virtual string Version_ISO {
			    get {
				    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["Version_ISO"], typeof(string), true)));
			    }
		    }
		    
		    /// <summary>
		    /// Column ULTIMA_ACTUALIZACION
		    /// </summary>
		    public virtual string ULTIMA_ACTUALIZACION {
			    get {
				    // ULTIMA_ACTUALIZACION is typed string, not DateTime, so the value reaches the
				    // report as text. Any formatting or comparison of it works on its characters
				    // rather than on a date.
				    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["ULTIMA_ACTUALIZACION"], typeof(string), true)));
			    }
		    }
	    }
    }
}

#pragma warning restore 1591
