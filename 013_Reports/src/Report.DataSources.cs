using Stimulsoft.Base;
using Stimulsoft.Base.Drawing;
using Stimulsoft.Report;
using Stimulsoft.Report.Dialogs;
using Stimulsoft.Report.Components;
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using System.Drawing.Printing;
using System.Globalization;

namespace Reports
{
    /// <summary>
    /// Класс, описывающий отчет
    /// </summary>
    public partial class Report : StiReport
    {
        /// <summary>
        /// Получение значения поля DataTable
        /// </summary>
        public void Getsp_Registro_Sel_SqlCommand(object sender, EventArgs e)
        {
            sp_Registro_Sel.SqlCommand = "execute sp_Registro_Sel  " + RutEmpresa.ToString();
        }

        /// <summary>
        /// Получение значения поля DataTable
        /// </summary>
        public void GetpvtDetalleEfectivo_SqlCommand(object sender, EventArgs e)
        {
            // Lists the cash count rows of this one closing. With a non-numeric correlativo the
            // filter becomes "= NULL" and the count section is empty.
            pvtDetalleEfectivo.SqlCommand = "select * from pvtDetalleEfectivo WHERE correlativo=" + SqlNumero(correlativo);
        }

        /// <summary>
        /// Получение значения поля DataTable
        /// </summary>
        public void GetPagos_SqlCommand(object sender, EventArgs e)
        {
            // The first three positional arguments are fixed placeholders (0, a 1900-01-01 date,
            // 0), and only the fourth, the closing number, selects the data. PagosDetalle calls
            // the same procedure with these same four values, so both sources describe the same
            // closing.
            Pagos.SqlCommand = "exec [sp_pvtpagos] 0,'1900-01-01',0," + SqlNumero(correlativo);
        }

        /// <summary>
        /// Получение значения поля DataTable
        /// </summary>
        public void GetMovimientos_SqlCommand(object sender, EventArgs e)
        {
            // tipo is selected twice, once under its own name and once as tipodetalle, so the
            // report can group on one copy and print or test the other independently.
            Movimientos.SqlCommand = "SELECT tipo,tipo as tipodetalle " +
            ",       COALESCE\r\n" +
            "\t((SELECT    TOP (1) descripcion\r\n" +
            "                                 FROM            pvtMovimientosCajas\r\n" +
            "                                 WHERE        (pvtMovimientosCajas.tipo = pvtMovCajaEnc.tipo\r\n" +
            " AND codigo= pvtMovCajaEnc.tipomovimiento)),\r\n" +
            " CASE tipo WHEN 2 THEN 'ENTRADA' ELSE 'SALIDA' END)\r\n" +
            "\r\n" +
            "\t\t\t\t\t\t\t\t AS descripcion\r\n" +
            ",monto\r\n" +
            "FROM            pvtMovCajaEnc\r\n" +
            "WHERE        correlativocierre = " + SqlNumero(correlativo);
        }

        /// <summary>
        /// Получение значения поля DataTable
        /// </summary>
        public void GetpvtMovCajaEnc_SqlCommand(object sender, EventArgs e)
        {
            // Only rows with TIPO = 1 are read here. Movimientos reads all tipos for the same
            // closing, so a header field shown from this source comes only from the tipo 1 row.
            pvtMovCajaEnc.SqlCommand = "select * from pvtMovCajaEnc\r\n" +
            "WHERE pvtMovCajaEnc.TIPO=1 AND  pvtMovCajaEnc.correlativocierre= " + SqlNumero(correlativo);
        }

        /// <summary>
        /// Получение значения поля DataTable
        /// </summary>
        public void GetvenVendedores_SqlCommand(object sender, EventArgs e)
        {
            // The cashier is found in two steps: first the cajerocierre of one pvtMovCajaEnc row
            // of this closing, then the vendor whose codven equals it. If the closing has no rows,
            // the subquery yields NULL and no vendor is printed.
            venVendedores.SqlCommand = "select * from venVendedores\r\n" +
            "\tWHERE codven = (select TOP(1) cajerocierre from pvtMovCajaEnc\r\n" +
            "WHERE   pvtMovCajaEnc.correlativocierre= " + SqlNumero(correlativo) + ")";
        }

        /// <summary>
        /// Получение значения поля DataTable
        /// </summary>
        public void GetPagosDetalle_SqlCommand(object sender, EventArgs e)
        {
            // This is the same call as Pagos plus a fifth argument of 1. That trailing flag is the
            // only difference between the per-type summary and this detail list, so the two must
            // stay in step if the procedure's parameters change.
            PagosDetalle.SqlCommand = "exec [sp_pvtpagos] 0,'1900-01-01',0," + SqlNumero(correlativo) + ",1";
        }

        /// <summary>
        /// Получение значения поля DataTable
        /// </summary>
        public void GetDetalleCierreNC_SqlCommand(object sender, EventArgs e)
        {
            // Uses the same positional pattern as sp_pvtpagos: three fixed leading arguments, then
            // the closing number as the fourth.
            DetalleCierreNC.SqlCommand = "execute sp_pvtDetalleCierreNC 0,'1900-01-01',0," + SqlNumero(correlativo);
        }

        /// <summary>
        /// Turns the closing number into a SQL integer literal so it can be appended to the query
        /// text. Parsing uses the invariant culture with NumberStyles.Integer, so surrounding
        /// whitespace and a leading sign are accepted, but group separators, decimals and currency
        /// symbols are not. The output is the re-printed long, never the caller's text: " 0042"
        /// becomes "42" and "-7" stays "-7".
        /// </summary>
        private static string SqlNumero(string valor)
        {
            long numero;
            // TryParse fails on null, empty, non-numeric text and values outside the long range
            // ("12.5" or "9223372036854775808"), and every one of these falls through to "NULL".
            if (long.TryParse(valor, NumberStyles.Integer, CultureInfo.InvariantCulture, out numero))
                return numero.ToString(CultureInfo.InvariantCulture);
            // "NULL" keeps the statement valid SQL. In a "column = NULL" filter it matches no
            // rows, so the band prints empty rather than throwing. When passed to a stored
            // procedure, it arrives there as a NULL argument.
            return "NULL";
        }

        /// <summary>
        /// Класс, описывающий источник данных sp_Registro_Sel
        /// </summary>
        public class sp_Registro_SelDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            /// <summary>
            /// Создает новый объект источника данных sp_Registro_Sel
            /// </summary>
            public sp_Registro_SelDataSource() : 
                    base("Conexión", "sp_Registro_Sel", "sp_Registro_Sel", "", true, false, 30)
            {
            }

            /// <summary>
            /// Получает Значение столбца idcomuna из источника данных sp_Registro_Sel
            /// </summary>
            public virtual Int32 idcomuna
            {
                get
                {
                    // Each getter in these data-source classes reads the current row's column by
                    // name through StiReport.ChangeType and casts the result to the declared type.
                    // A column renamed or dropped in the query therefore fails at this point, not
                    // when the report is compiled.
                    return ((Int32)(Stimulsoft.Report.StiReport.ChangeType(this["idcomuna"], typeof(Int32), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца empresa из источника данных sp_Registro_Sel
            /// </summary>
            public virtual String empresa
            {
                get
                {
                    return ((String)(Stimulsoft.Report.StiReport.ChangeType(this["empresa"], typeof(String), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца rutemp из источника данных sp_Registro_Sel
            /// </summary>
            public virtual String rutemp
            {
                get
                {
                    return ((String)(Stimulsoft.Report.StiReport.ChangeType(this["rutemp"], typeof(String), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца digemp из источника данных sp_Registro_Sel
            /// </summary>
            public virtual String digemp
            {
                get
                {
                    return ((String)(Stimulsoft.Report.StiReport.ChangeType(this["digemp"], typeof(String), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца diremp из источника данных sp_Registro_Sel
            /// </summary>
            public virtual String diremp
            {
                get
                {
                    return ((String)(Stimulsoft.Report.StiReport.ChangeType(this["diremp"], typeof(String), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца regemp из источника данных sp_Registro_Sel
            /// </summary>
            public virtual Int32 regemp
            {
                get
                {
                    return ((Int32)(Stimulsoft.Report.StiReport.ChangeType(this["regemp"], typeof(Int32), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца ciudad из источника данных sp_Registro_Sel
            /// </summary>
            public virtual String ciudad
            {
                get
                {
                    return ((String)(Stimulsoft.Report.StiReport.ChangeType(this["ciudad"], typeof(String), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца fonemp1 из источника данных sp_Registro_Sel
            /// </summary>
            public virtual String fonemp1
            {
                get
                {
                    return ((String)(Stimulsoft.Report.StiReport.ChangeType(this["fonemp1"], typeof(String), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца faxemp1 из источника данных sp_Registro_Sel
            /// </summary>
            public virtual String faxemp1
            {
                get
                {
                    return ((String)(Stimulsoft.Report.StiReport.ChangeType(this["faxemp1"], typeof(String), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца emaemp из источника данных sp_Registro_Sel
            /// </summary>
            public virtual String emaemp
            {
                get
                {
                    return ((String)(Stimulsoft.Report.StiReport.ChangeType(this["emaemp"], typeof(String), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца giremp из источника данных sp_Registro_Sel
            /// </summary>
            public virtual String giremp
            {
                get
                {
                    return ((String)(Stimulsoft.Report.StiReport.ChangeType(this["giremp"], typeof(String), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца Comuna из источника данных sp_Registro_Sel
            /// </summary>
            public virtual String Comuna
            {
                get
                {
                    return ((String)(Stimulsoft.Report.StiReport.ChangeType(this["Comuna"], typeof(String), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца imagen1 из источника данных sp_Registro_Sel
            /// </summary>
            public virtual Byte[] imagen1
            {
                get
                {
                    // The header image arrives as raw bytes, typed Byte[] so the report can render
                    // it directly.
                    return ((Byte[])(Stimulsoft.Report.StiReport.ChangeType(this["imagen1"], typeof(Byte[]), true)));
                }
            }
        }

        /// <summary>
        /// Класс, описывающий источник данных pvtDetalleEfectivo
        /// </summary>
        public class pvtDetalleEfectivoDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            /// <summary>
            /// Создает новый объект источника данных pvtDetalleEfectivo
            /// </summary>
            public pvtDetalleEfectivoDataSource() : 
                    base("Conexión", "pvtDetalleEfectivo", "pvtDetalleEfectivo", "", true, false, 30)
            {
            }

            /// <summary>
            /// Получает Значение столбца correlativo из источника данных pvtDetalleEfectivo
            /// </summary>
            public virtual Int64 correlativo
            {
                get
                {
                    // In this source the numeric columns are typed Int64, while total is Decimal.
                    // A template expression that mixes them needs an explicit conversion.
                    return ((Int64)(Stimulsoft.Report.StiReport.ChangeType(this["correlativo"], typeof(Int64), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца tipo из источника данных pvtDetalleEfectivo
            /// </summary>
            public virtual Int64 tipo
            {
                get
                {
                    return ((Int64)(Stimulsoft.Report.StiReport.ChangeType(this["tipo"], typeof(Int64), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца valor из источника данных pvtDetalleEfectivo
            /// </summary>
            public virtual Int64 valor
            {
                get
                {
                    return ((Int64)(Stimulsoft.Report.StiReport.ChangeType(this["valor"], typeof(Int64), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца cantidad из источника данных pvtDetalleEfectivo
            /// </summary>
            public virtual Int64 cantidad
            {
                get
                {
                    return ((Int64)(Stimulsoft.Report.StiReport.ChangeType(this["cantidad"], typeof(Int64), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца total из источника данных pvtDetalleEfectivo
            /// </summary>
            public virtual Decimal total
            {
                get
                {
                    // Amounts are read as Decimal so that sums of money in the report footers
                    // avoid floating-point rounding.
                    return ((Decimal)(Stimulsoft.Report.StiReport.ChangeType(this["total"], typeof(Decimal), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца glosa из источника данных pvtDetalleEfectivo
            /// </summary>
            public virtual String glosa
            {
                get
                {
                    return ((String)(Stimulsoft.Report.StiReport.ChangeType(this["glosa"], typeof(String), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца loging из источника данных pvtDetalleEfectivo
            /// </summary>
            public virtual String loging
            {
                get
                {
                    return ((String)(Stimulsoft.Report.StiReport.ChangeType(this["loging"], typeof(String), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца fecing из источника данных pvtDetalleEfectivo
            /// </summary>
            public virtual DateTime fecing
            {
                get
                {
                    return ((DateTime)(Stimulsoft.Report.StiReport.ChangeType(this["fecing"], typeof(DateTime), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца logmod из источника данных pvtDetalleEfectivo
            /// </summary>
            public virtual String logmod
            {
                get
                {
                    return ((String)(Stimulsoft.Report.StiReport.ChangeType(this["logmod"], typeof(String), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца fecmod из источника данных pvtDetalleEfectivo
            /// </summary>
            public virtual DateTime fecmod
            {
                get
                {
                    return ((DateTime)(Stimulsoft.Report.StiReport.ChangeType(this["fecmod"], typeof(DateTime), true)));
                }
            }
        }

        /// <summary>
        /// Класс, описывающий источник данных Pagos
        /// </summary>
        public class PagosDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            /// <summary>
            /// Создает новый объект источника данных Pagos
            /// </summary>
            public PagosDataSource() : 
                    base("Conexión", "Pagos", "Pagos", "", true, false, 30)
            {
            }

            /// <summary>
            /// Получает Значение столбца codpag из источника данных Pagos
            /// </summary>
            public virtual Int32 codpag
            {
                get
                {
                    // codpag and tipo identify the payment type, monto is its total amount and
                    // cantidad its number of payments. These are the fields the payments band
                    // groups and totals on.
                    return ((Int32)(Stimulsoft.Report.StiReport.ChangeType(this["codpag"], typeof(Int32), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца tipo из источника данных Pagos
            /// </summary>
            public virtual Int32 tipo
            {
                get
                {
                    return ((Int32)(Stimulsoft.Report.StiReport.ChangeType(this["tipo"], typeof(Int32), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца nompag из источника данных Pagos
            /// </summary>
            public virtual String nompag
            {
                get
                {
                    return ((String)(Stimulsoft.Report.StiReport.ChangeType(this["nompag"], typeof(String), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца monto из источника данных Pagos
            /// </summary>
            public virtual Decimal monto
            {
                get
                {
                    return ((Decimal)(Stimulsoft.Report.StiReport.ChangeType(this["monto"], typeof(Decimal), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца cantidad из источника данных Pagos
            /// </summary>
            public virtual Int32 cantidad
            {
                get
                {
                    return ((Int32)(Stimulsoft.Report.StiReport.ChangeType(this["cantidad"], typeof(Int32), true)));
                }
            }
        }

        /// <summary>
        /// Класс, описывающий источник данных Movimientos
        /// </summary>
        public class MovimientosDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            /// <summary>
            /// Создает новый объект источника данных Movimientos
            /// </summary>
            public MovimientosDataSource() : 
                    base("Conexión", "Movimientos", "Movimientos", "", true, false, 30)
            {
            }

            /// <summary>
            /// Получает Значение столбца tipodetalle из источника данных Movimientos
            /// </summary>
            public virtual Int32 tipodetalle
            {
                get
                {
                    // tipodetalle holds the same value as tipo, because the query aliases one
                    // column under both names.
                    return ((Int32)(Stimulsoft.Report.StiReport.ChangeType(this["tipodetalle"], typeof(Int32), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца tipo из источника данных Movimientos
            /// </summary>
            public virtual Int32 tipo
            {
                get
                {
                    return ((Int32)(Stimulsoft.Report.StiReport.ChangeType(this["tipo"], typeof(Int32), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца codigo из источника данных Movimientos
            /// </summary>
            public virtual Int32 codigo
            {
                get
                {
                    return ((Int32)(Stimulsoft.Report.StiReport.ChangeType(this["codigo"], typeof(Int32), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца descripcion из источника данных Movimientos
            /// </summary>
            public virtual String descripcion
            {
                get
                {
                    return ((String)(Stimulsoft.Report.StiReport.ChangeType(this["descripcion"], typeof(String), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца correlativo из источника данных Movimientos
            /// </summary>
            public virtual Int32 correlativo
            {
                get
                {
                    return ((Int32)(Stimulsoft.Report.StiReport.ChangeType(this["correlativo"], typeof(Int32), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца monto из источника данных Movimientos
            /// </summary>
            public virtual Decimal monto
            {
                get
                {
                    return ((Decimal)(Stimulsoft.Report.StiReport.ChangeType(this["monto"], typeof(Decimal), true)));
                }
            }
        }

        /// <summary>
        /// Класс, описывающий источник данных pvtMovCajaEnc
        /// </summary>
        public class pvtMovCajaEncDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            /// <summary>
            /// Создает новый объект источника данных pvtMovCajaEnc
            /// </summary>
            public pvtMovCajaEncDataSource() : 
                    base("Conexión", "pvtMovCajaEnc", "pvtMovCajaEnc", "", true, false, 30)
            {
            }

            /// <summary>
            /// Получает Значение столбца tipo из источника данных pvtMovCajaEnc
            /// </summary>
            public virtual Int64 tipo
            {
                get
                {
                    // The Int64 accessors here and the Int32 ones (sucursal, supervisor,
                    // tipocomprobante and others) follow the declared column types. Changing a
                    // declared type changes which cast ChangeType has to satisfy.
                    return ((Int64)(Stimulsoft.Report.StiReport.ChangeType(this["tipo"], typeof(Int64), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца correlativo из источника данных pvtMovCajaEnc
            /// </summary>
            public virtual Int64 correlativo
            {
                get
                {
                    return ((Int64)(Stimulsoft.Report.StiReport.ChangeType(this["correlativo"], typeof(Int64), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца tipomovimiento из источника данных pvtMovCajaEnc
            /// </summary>
            public virtual Int64 tipomovimiento
            {
                get
                {
                    return ((Int64)(Stimulsoft.Report.StiReport.ChangeType(this["tipomovimiento"], typeof(Int64), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца caja из источника данных pvtMovCajaEnc
            /// </summary>
            public virtual Int64 caja
            {
                get
                {
                    return ((Int64)(Stimulsoft.Report.StiReport.ChangeType(this["caja"], typeof(Int64), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца cajero из источника данных pvtMovCajaEnc
            /// </summary>
            public virtual Int64 cajero
            {
                get
                {
                    return ((Int64)(Stimulsoft.Report.StiReport.ChangeType(this["cajero"], typeof(Int64), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца fechainicio из источника данных pvtMovCajaEnc
            /// </summary>
            public virtual DateTime fechainicio
            {
                get
                {
                    return ((DateTime)(Stimulsoft.Report.StiReport.ChangeType(this["fechainicio"], typeof(DateTime), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца montocaja из источника данных pvtMovCajaEnc
            /// </summary>
            public virtual Decimal montocaja
            {
                get
                {
                    return ((Decimal)(Stimulsoft.Report.StiReport.ChangeType(this["montocaja"], typeof(Decimal), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца monto из источника данных pvtMovCajaEnc
            /// </summary>
            public virtual Decimal monto
            {
                get
                {
                    return ((Decimal)(Stimulsoft.Report.StiReport.ChangeType(this["monto"], typeof(Decimal), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца cajerocierre из источника данных pvtMovCajaEnc
            /// </summary>
            public virtual Int64 cajerocierre
            {
                get
                {
                    return ((Int64)(Stimulsoft.Report.StiReport.ChangeType(this["cajerocierre"], typeof(Int64), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца fechacierre из источника данных pvtMovCajaEnc
            /// </summary>
            public virtual DateTime fechacierre
            {
                get
                {
                    return ((DateTime)(Stimulsoft.Report.StiReport.ChangeType(this["fechacierre"], typeof(DateTime), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца totalventas из источника данных pvtMovCajaEnc
            /// </summary>
            public virtual Decimal totalventas
            {
                get
                {
                    return ((Decimal)(Stimulsoft.Report.StiReport.ChangeType(this["totalventas"], typeof(Decimal), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца totalentradas из источника данных pvtMovCajaEnc
            /// </summary>
            public virtual Decimal totalentradas
            {
                get
                {
                    return ((Decimal)(Stimulsoft.Report.StiReport.ChangeType(this["totalentradas"], typeof(Decimal), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца totalsalidas из источника данных pvtMovCajaEnc
            /// </summary>
            public virtual Decimal totalsalidas
            {
                get
                {
                    return ((Decimal)(Stimulsoft.Report.StiReport.ChangeType(this["totalsalidas"], typeof(Decimal), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца totalefectivo из источника данных pvtMovCajaEnc
            /// </summary>
            public virtual Decimal totalefectivo
            {
                get
                {
                    return ((Decimal)(Stimulsoft.Report.StiReport.ChangeType(this["totalefectivo"], typeof(Decimal), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца efectivocaja из источника данных pvtMovCajaEnc
            /// </summary>
            public virtual Decimal efectivocaja
            {
                get
                {
                    return ((Decimal)(Stimulsoft.Report.StiReport.ChangeType(this["efectivocaja"], typeof(Decimal), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца diferencia из источника данных pvtMovCajaEnc
            /// </summary>
            public virtual Decimal diferencia
            {
                get
                {
                    return ((Decimal)(Stimulsoft.Report.StiReport.ChangeType(this["diferencia"], typeof(Decimal), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца efectivo из источника данных pvtMovCajaEnc
            /// </summary>
            public virtual Decimal efectivo
            {
                get
                {
                    return ((Decimal)(Stimulsoft.Report.StiReport.ChangeType(this["efectivo"], typeof(Decimal), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца comentario из источника данных pvtMovCajaEnc
            /// </summary>
            public virtual String comentario
            {
                get
                {
                    return ((String)(Stimulsoft.Report.StiReport.ChangeType(this["comentario"], typeof(String), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца estado из источника данных pvtMovCajaEnc
            /// </summary>
            public virtual Int64 estado
            {
                get
                {
                    return ((Int64)(Stimulsoft.Report.StiReport.ChangeType(this["estado"], typeof(Int64), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца logincierre из источника данных pvtMovCajaEnc
            /// </summary>
            public virtual String logincierre
            {
                get
                {
                    return ((String)(Stimulsoft.Report.StiReport.ChangeType(this["logincierre"], typeof(String), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца loging из источника данных pvtMovCajaEnc
            /// </summary>
            public virtual String loging
            {
                get
                {
                    return ((String)(Stimulsoft.Report.StiReport.ChangeType(this["loging"], typeof(String), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца fecing из источника данных pvtMovCajaEnc
            /// </summary>
            public virtual DateTime fecing
            {
                get
                {
                    return ((DateTime)(Stimulsoft.Report.StiReport.ChangeType(this["fecing"], typeof(DateTime), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца logmod из источника данных pvtMovCajaEnc
            /// </summary>
            public virtual String logmod
            {
                get
                {
                    return ((String)(Stimulsoft.Report.StiReport.ChangeType(this["logmod"], typeof(String), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца fecmod из источника данных pvtMovCajaEnc
            /// </summary>
            public virtual DateTime fecmod
            {
                get
                {
                    return ((DateTime)(Stimulsoft.Report.StiReport.ChangeType(this["fecmod"], typeof(DateTime), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца sucursal из источника данных pvtMovCajaEnc
            /// </summary>
            public virtual Int32 sucursal
            {
                get
                {
                    return ((Int32)(Stimulsoft.Report.StiReport.ChangeType(this["sucursal"], typeof(Int32), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца correlativocierre из источника данных pvtMovCajaEnc
            /// </summary>
            public virtual Int64 correlativocierre
            {
                get
                {
                    // correlativocierre is the column that both the pvtMovCajaEnc and
                    // venVendedores queries filter on to tie rows to one closing.
                    return ((Int64)(Stimulsoft.Report.StiReport.ChangeType(this["correlativocierre"], typeof(Int64), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца supervisor из источника данных pvtMovCajaEnc
            /// </summary>
            public virtual Int32 supervisor
            {
                get
                {
                    return ((Int32)(Stimulsoft.Report.StiReport.ChangeType(this["supervisor"], typeof(Int32), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца hostid из источника данных pvtMovCajaEnc
            /// </summary>
            public virtual String hostid
            {
                get
                {
                    return ((String)(Stimulsoft.Report.StiReport.ChangeType(this["hostid"], typeof(String), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца fechacomprobante из источника данных pvtMovCajaEnc
            /// </summary>
            public virtual DateTime fechacomprobante
            {
                get
                {
                    return ((DateTime)(Stimulsoft.Report.StiReport.ChangeType(this["fechacomprobante"], typeof(DateTime), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца tipocomprobante из источника данных pvtMovCajaEnc
            /// </summary>
            public virtual Int32 tipocomprobante
            {
                get
                {
                    return ((Int32)(Stimulsoft.Report.StiReport.ChangeType(this["tipocomprobante"], typeof(Int32), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца numerocomprobante из источника данных pvtMovCajaEnc
            /// </summary>
            public virtual Int32 numerocomprobante
            {
                get
                {
                    return ((Int32)(Stimulsoft.Report.StiReport.ChangeType(this["numerocomprobante"], typeof(Int32), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца unineg из источника данных pvtMovCajaEnc
            /// </summary>
            public virtual Int32 unineg
            {
                get
                {
                    return ((Int32)(Stimulsoft.Report.StiReport.ChangeType(this["unineg"], typeof(Int32), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца tipdoc из источника данных pvtMovCajaEnc
            /// </summary>
            public virtual Int32 tipdoc
            {
                get
                {
                    return ((Int32)(Stimulsoft.Report.StiReport.ChangeType(this["tipdoc"], typeof(Int32), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца numdoc из источника данных pvtMovCajaEnc
            /// </summary>
            public virtual Int32 numdoc
            {
                get
                {
                    return ((Int32)(Stimulsoft.Report.StiReport.ChangeType(this["numdoc"], typeof(Int32), true)));
                }
            }
        }

        /// <summary>
        /// Класс, описывающий источник данных venVendedores
        /// </summary>
        public class venVendedoresDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            /// <summary>
            /// Создает новый объект источника данных venVendedores
            /// </summary>
            public venVendedoresDataSource() : 
                    base("Conexión", "venVendedores", "venVendedores", "", true, false, 30)
            {
            }

            /// <summary>
            /// Получает Значение столбца codven из источника данных venVendedores
            /// </summary>
            public virtual Int64 codven
            {
                get
                {
                    // codven is the key that the venVendedores query compares against
                    // cajerocierre.
                    return ((Int64)(Stimulsoft.Report.StiReport.ChangeType(this["codven"], typeof(Int64), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца nomven из источника данных venVendedores
            /// </summary>
            public virtual String nomven
            {
                get
                {
                    return ((String)(Stimulsoft.Report.StiReport.ChangeType(this["nomven"], typeof(String), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца comision из источника данных venVendedores
            /// </summary>
            public virtual String comision
            {
                get
                {
                    return ((String)(Stimulsoft.Report.StiReport.ChangeType(this["comision"], typeof(String), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца codloc из источника данных venVendedores
            /// </summary>
            public virtual Int64 codloc
            {
                get
                {
                    return ((Int64)(Stimulsoft.Report.StiReport.ChangeType(this["codloc"], typeof(Int64), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца cargo из источника данных venVendedores
            /// </summary>
            public virtual String cargo
            {
                get
                {
                    return ((String)(Stimulsoft.Report.StiReport.ChangeType(this["cargo"], typeof(String), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца fono1 из источника данных venVendedores
            /// </summary>
            public virtual String fono1
            {
                get
                {
                    return ((String)(Stimulsoft.Report.StiReport.ChangeType(this["fono1"], typeof(String), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца fono2 из источника данных venVendedores
            /// </summary>
            public virtual String fono2
            {
                get
                {
                    return ((String)(Stimulsoft.Report.StiReport.ChangeType(this["fono2"], typeof(String), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца celu из источника данных venVendedores
            /// </summary>
            public virtual String celu
            {
                get
                {
                    return ((String)(Stimulsoft.Report.StiReport.ChangeType(this["celu"], typeof(String), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца fax из источника данных venVendedores
            /// </summary>
            public virtual String fax
            {
                get
                {
                    return ((String)(Stimulsoft.Report.StiReport.ChangeType(this["fax"], typeof(String), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца email из источника данных venVendedores
            /// </summary>
            public virtual String email
            {
                get
                {
                    return ((String)(Stimulsoft.Report.StiReport.ChangeType(this["email"], typeof(String), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца cajero из источника данных venVendedores
            /// </summary>
            public virtual Int64 cajero
            {
                get
                {
                    return ((Int64)(Stimulsoft.Report.StiReport.ChangeType(this["cajero"], typeof(Int64), true)));
                }
            }
        }

        /// <summary>
        /// Класс, описывающий источник данных PagosDetalle
        /// </summary>
        public class PagosDetalleDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            /// <summary>
            /// Создает новый объект источника данных PagosDetalle
            /// </summary>
            public PagosDetalleDataSource() : 
                    base("Conexión", "PagosDetalle", "PagosDetalle", "", true, false, 30)
            {
            }

            /// <summary>
            /// Получает Значение столбца nomdoc из источника данных PagosDetalle
            /// </summary>
            public virtual String nomdoc
            {
                get
                {
                    // PagosDetalle exposes only nomdoc, monto and cantidad. Any further columns
                    // the procedure returns when called with the trailing 1 are ignored by this
                    // class.
                    return ((String)(Stimulsoft.Report.StiReport.ChangeType(this["nomdoc"], typeof(String), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца monto из источника данных PagosDetalle
            /// </summary>
            public virtual Decimal monto
            {
                get
                {
                    return ((Decimal)(Stimulsoft.Report.StiReport.ChangeType(this["monto"], typeof(Decimal), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца cantidad из источника данных PagosDetalle
            /// </summary>
            public virtual Int32 cantidad
            {
                get
                {
                    return ((Int32)(Stimulsoft.Report.StiReport.ChangeType(this["cantidad"], typeof(Int32), true)));
                }
            }
        }

        /// <summary>
        /// Класс, описывающий источник данных DetalleCierreNC
        /// </summary>
        public class DetalleCierreNCDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            /// <summary>
            /// Создает новый объект источника данных DetalleCierreNC
            /// </summary>
            public DetalleCierreNCDataSource() : 
                    base("Conexión", "DetalleCierreNC", "DetalleCierreNC", "", true, false, 30)
            {
            }

            /// <summary>
            /// Получает Значение столбца codsii из источника данных DetalleCierreNC
            /// </summary>
            public virtual Int32 codsii
            {
                get
                {
                    return ((Int32)(Stimulsoft.Report.StiReport.ChangeType(this["codsii"], typeof(Int32), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца numinv из источника данных DetalleCierreNC
            /// </summary>
            public virtual Int64 numinv
            {
                get
                {
                    // numinv and numDocUsadoPago are Int64, while codsii and tipDocUsadoPago are
                    // Int32. The pairs tipo/number describe the credit note and the document it
                    // was applied to as payment.
                    return ((Int64)(Stimulsoft.Report.StiReport.ChangeType(this["numinv"], typeof(Int64), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца nomdoc из источника данных DetalleCierreNC
            /// </summary>
            public virtual String nomdoc
            {
                get
                {
                    return ((String)(Stimulsoft.Report.StiReport.ChangeType(this["nomdoc"], typeof(String), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца monto из источника данных DetalleCierreNC
            /// </summary>
            public virtual Decimal monto
            {
                get
                {
                    return ((Decimal)(Stimulsoft.Report.StiReport.ChangeType(this["monto"], typeof(Decimal), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца tipDocUsadoPago из источника данных DetalleCierreNC
            /// </summary>
            public virtual Int32 tipDocUsadoPago
            {
                get
                {
                    return ((Int32)(Stimulsoft.Report.StiReport.ChangeType(this["tipDocUsadoPago"], typeof(Int32), true)));
                }
            }

            /// <summary>
            /// Получает Значение столбца numDocUsadoPago из источника данных DetalleCierreNC
            /// </summary>
            public virtual Int64 numDocUsadoPago
            {
                get
                {
                    return ((Int64)(Stimulsoft.Report.StiReport.ChangeType(this["numDocUsadoPago"], typeof(Int64), true)));
                }
            }
        }
    }
}
