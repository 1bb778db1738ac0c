/*
 * Exposes each column of an SQL-backed report data source as a typed, read-only property, so
 * report expressions can read amounts, flags, user names and timestamps without casting. Every
 * getter looks its column up by name through the source's indexer, converts the raw value with
 * StiReport.ChangeType, then casts it to the declared type. Nothing is cached, so each read goes
 * back to the source.
 */
using Stimulsoft.Report;
using Stimulsoft.Report.Dictionary;

namespace Reports
{
    public partial class Report
      : StiReport
    {
        public partial class npDetalleDataSource : StiSqlSource
        {
            /// <summary>
            /// The indexer string must match the column name exactly; renaming the property does
            /// not change which column is read.
            /// </summary>
            public virtual decimal stockGral
            {
                get
                {
                    // ChangeType receives the raw value, the target type and true; the result is
                    // then unboxed, so it must be exactly a decimal for the cast to succeed.
                    return ((decimal)(StiReport.ChangeType(this["stockGral"], typeof(decimal), true)));
                }
            }

            public virtual string idlinea
            {
                get
                {
                    // For string columns the cast is a reference cast, so a null from ChangeType
                    // passes through as null instead of failing.
                    return ((string)(StiReport.ChangeType(this["idlinea"], typeof(string), true)));
                }
            }

            public virtual decimal imp_base
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this["imp_base"], typeof(decimal), true)));
                }
            }

            public virtual decimal imp_variable
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this["imp_variable"], typeof(decimal), true)));
                }
            }

            public virtual int listaprecio
            {
                get
                {
                    // The unboxing cast needs the converted value to be exactly an int, not
                    // another numeric type.
                    return ((int)(StiReport.ChangeType(this["listaprecio"], typeof(int), true)));
                }
            }

            public virtual int preciovar
            {
                get
                {
                    return ((int)(StiReport.ChangeType(this["preciovar"], typeof(int), true)));
                }
            }

            public virtual int tipoexento
            {
                get
                {
                    return ((int)(StiReport.ChangeType(this["tipoexento"], typeof(int), true)));
                }
            }

            public virtual decimal descuentoneto
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this["descuentoneto"], typeof(decimal), true)));
                }
            }

            public virtual decimal descuentoglobal
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this["descuentoglobal"], typeof(decimal), true)));
                }
            }

            public virtual int promocion
            {
                get
                {
                    return ((int)(StiReport.ChangeType(this["promocion"], typeof(int), true)));
                }
            }

            public virtual string pos_item
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["pos_item"], typeof(string), true)));
                }
            }

            public virtual string loging
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["loging"], typeof(string), true)));
                }
            }

            public virtual System.DateTime fecing
            {
                get
                {
                    // Date columns follow the same conversion with System.DateTime as the target.
                    return ((System.DateTime)(StiReport.ChangeType(this["fecing"], typeof(System.DateTime), true)));
                }
            }

            public virtual string logmod
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["logmod"], typeof(string), true)));
                }
            }

            public virtual System.DateTime fecmod
            {
                get
                {
                    // Like every member here it is virtual, so a derived source can override how
                    // this column is read.
                    return ((System.DateTime)(StiReport.ChangeType(this["fecmod"], typeof(System.DateTime), true)));
                }
            }
        }
    }
}
