// Stand-in for Stimulsoft.Report.Dictionary: databases, data sources, variables, aggregate and helper
// functions. SQL sources fetch their rows through System.Data.SqlClient; table sources read the
// tables registered with StiReport.RegData.
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using System.Globalization;
using System.Linq;

namespace Stimulsoft.Report.Dictionary
{
    public enum StiSqlSourceType { Table, StoredProcedure }
    public enum StiVariableInitBy { Value, Expression }
    public enum StiDateTimeType { Date, DateAndTime, Time }

    public class StiDictionary
    {
        public StiDataSourcesCollection DataSources { get; } = new StiDataSourcesCollection();
        public StiDatabaseCollection Databases { get; } = new StiDatabaseCollection();
        public StiVariablesCollection Variables { get; } = new StiVariablesCollection();
        /// <summary>Brings the dictionary in line with the registered data: here nothing is cached, so nothing to do.</summary>
        public void Synchronize() { }
    }

    public class StiDataSourcesCollection : StiCollection<StiDataSource>
    {
        public StiDataSource this[string name] { get { return this.Cast<StiDataSource>().FirstOrDefault(s => string.Equals(s.Name, name, StringComparison.OrdinalIgnoreCase)); } }
    }

    public class StiDatabaseCollection : StiCollection<StiDatabase>
    {
        public StiDatabase this[string name] { get { return this.Cast<StiDatabase>().FirstOrDefault(d => d.Name == name); } }
    }

    public class StiVariablesCollection : StiCollection<StiVariable>
    {
        public StiVariable this[string name] { get { return this.Cast<StiVariable>().FirstOrDefault(v => v.Name == name); } }
        public bool Contains(string name) { return this[name] != null; }
        public void Add(string name, object value) { Add(new StiVariable("", name, value?.GetType() ?? typeof(object)) { ValueObject = value }); }
    }

    public class StiDataColumnsCollection : StiCollection<StiDataColumn> { }

    public class StiDataParametersCollection : StiCollection<StiDataParameter>
    {
        public StiDataParameter this[string name] { get { return this.Cast<StiDataParameter>().FirstOrDefault(p => p.Name == name); } }
    }

    public abstract class StiDatabase
    {
        public string Name { get; set; }
        public string Alias { get; set; }
    }

    public class StiSqlDatabase : StiDatabase
    {
        public StiSqlDatabase() { }
        public StiSqlDatabase(string name, string connectionString) : this(name, name, connectionString, false) { }
        /// <summary>
        /// The stub drops promptUserNameAndPassword, so it never asks for a user name or password.
        /// Stimulsoft keeps the value as the database's PromptUserNameAndPassword setting.
        /// </summary>
        public StiSqlDatabase(string name, string alias, string connectionString, bool promptUserNameAndPassword)
        {
            Name = name; Alias = alias; ConnectionString = connectionString;
        }
        public string ConnectionString { get; set; }
    }

    public class StiXmlDatabase : StiDatabase
    {
        public StiXmlDatabase(string name, string pathSchema, string pathData) { Name = name; Alias = name; PathSchema = pathSchema; PathData = pathData; }
        public string PathSchema { get; set; }
        public string PathData { get; set; }
    }

    public class StiDataColumn
    {
        public StiDataColumn(string nameInSource, string name, string alias, Type type) { NameInSource = nameInSource; Name = name; Alias = alias; Type = type; }
        public string NameInSource { get; set; }
        public string Name { get; set; }
        public string Alias { get; set; }
        public Type Type { get; set; }
    }

    public class StiDataParameter
    {
        public StiDataParameter(string name, int type, int size) { Name = name; Type = type; Size = size; }
        public string Name { get; set; }
        /// <summary>A SqlDbType value.</summary>
        public int Type { get; set; }
        public int Size { get; set; }
        public object ParameterValue { get; set; }
    }

    /// <summary>Rows of one source; the band that prints it moves Position over them.</summary>
    public abstract class StiDataSource
    {
        protected StiDataSource(string nameInSource, string name, string alias) { NameInSource = nameInSource; Name = name; Alias = alias; }
        public string NameInSource { get; set; }
        public string Name { get; set; }
        public string Alias { get; set; }
        public StiDataColumnsCollection Columns { get; } = new StiDataColumnsCollection();
        public StiDataParametersCollection Parameters { get; } = new StiDataParametersCollection();
        public event EventHandler Connecting;

        internal DataRow[] Rows = new DataRow[0];
        internal int Position;
        public int Count { get { return Rows.Length; } }

        /// <summary>The value of a column in the current row, or null past the rows.</summary>
        public object this[string column]
        {
            get
            {
                if (Position < 0 || Position >= Rows.Length) return null;
                var row = Rows[Position];
                return row.Table.Columns.Contains(column) ? row[column] : null;
            }
        }

        internal void Connect(StiReport report)
        {
            Connecting?.Invoke(this, EventArgs.Empty);
            var table = Fetch(report);
            Rows = table == null ? new DataRow[0] : table.Select();
            Position = 0;
        }

        protected abstract DataTable Fetch(StiReport report);
    }

    public class StiDataTableSource : StiDataSource
    {
        /// <param name="nameInSource">"DataSet.Table" (or "Table") of the data registered with RegData.</param>
        public StiDataTableSource(string nameInSource, string name) : base(nameInSource, name, name) { }
        public StiDataTableSource(string nameInSource, string name, string alias) : base(nameInSource, name, alias) { }

        protected override DataTable Fetch(StiReport report)
        {
            return report.FindRegisteredTable(NameInSource) ?? report.FindRegisteredTable(Name);
        }
    }

    public class StiSqlSource : StiDataSource
    {
        /// <summary>
        /// The stub drops connectOnStart and reconnectOnEachRow. Stimulsoft keeps them as the
        /// source's ConnectOnStart and ReconnectOnEachRow settings.
        /// </summary>
        public StiSqlSource(string nameInSource, string name, string alias, string sqlCommand, bool connectOnStart, bool reconnectOnEachRow, int commandTimeout)
            : base(nameInSource, name, alias)
        {
            SqlCommand = sqlCommand; CommandTimeout = commandTimeout;
        }
        public string SqlCommand { get; set; }
        public StiSqlSourceType Type { get; set; }
        public int CommandTimeout { get; set; }

        /// <summary>Runs SqlCommand on the database named NameInSource (the first database when none has that name).</summary>
        protected override DataTable Fetch(StiReport report)
        {
            var databases = report.Dictionary.Databases.Cast<StiDatabase>().OfType<StiSqlDatabase>().ToList();
            var database = databases.FirstOrDefault(d => string.Equals(d.Name, NameInSource, StringComparison.OrdinalIgnoreCase)) ?? databases.FirstOrDefault();
            if (database == null || string.IsNullOrEmpty(SqlCommand)) return null;
            using (var connection = new SqlConnection(database.ConnectionString))
            using (var command = new SqlCommand(SqlCommand, connection))
            {
                if (CommandTimeout > 0) command.CommandTimeout = CommandTimeout;
                if (Type == StiSqlSourceType.StoredProcedure && SqlCommand.Trim().IndexOf(' ') < 0) command.CommandType = CommandType.StoredProcedure;
                foreach (StiDataParameter p in Parameters)
                {
                    var parameter = command.Parameters.Add(p.Name, (SqlDbType)p.Type);
                    if (p.Size > 0) parameter.Size = p.Size;
                    parameter.Value = p.ParameterValue ?? DBNull.Value;
                }
                var table = new DataTable(Name);
                new SqlDataAdapter(command).Fill(table);
                return table;
            }
        }
    }

    public class StiDialogInfo
    {
        /// <summary>
        /// The stub ignores every argument and stores nothing. Stimulsoft's dialog info keeps the
        /// date type, mask, keys and values it is given.
        /// </summary>
        public StiDialogInfo(StiDateTimeType dateTimeType, string mask, bool allowUserValues, string keys, string values) { }
    }

    public class StiVariable
    {
        public StiVariable(string category, string name, Type type) : this(category, name, name, "", type, "", false, StiVariableInitBy.Value, false) { }
        public StiVariable(string category, string name, Type type, string value, bool readOnly) : this(category, name, name, "", type, value, readOnly, StiVariableInitBy.Value, false) { }
        /// <summary>
        /// The stub drops dialogInfo here, while Stimulsoft keeps it as the variable's DialogInfo.
        /// </summary>
        public StiVariable(string category, string name, string alias, string description, Type type, string value, bool readOnly, StiVariableInitBy initBy, bool allowUseAsSqlParameter, StiDialogInfo dialogInfo)
            : this(category, name, alias, description, type, value, readOnly, initBy, allowUseAsSqlParameter) { }
        /// <summary>
        /// The stub does not keep description, readOnly or allowUseAsSqlParameter. Stimulsoft's
        /// variable holds them in its Description, ReadOnly and AllowUseAsSqlParameter properties.
        /// </summary>
        public StiVariable(string category, string name, string alias, string description, Type type, string value, bool readOnly, StiVariableInitBy initBy, bool allowUseAsSqlParameter)
        {
            Category = category; Name = name; Alias = alias; Type = type; Value = value; InitBy = initBy;
        }
        public string Category { get; set; }
        public string Name { get; set; }
        public string Alias { get; set; }
        public Type Type { get; set; }
        public StiVariableInitBy InitBy { get; set; }
        /// <summary>The value as the designer wrote it.</summary>
        public string Value { get; set; }
        private object valueObject;
        private bool hasValueObject;
        /// <summary>The value converted to Type, or the one the code set.</summary>
        public object ValueObject
        {
            get { return hasValueObject ? valueObject : StiReport.ChangeType(Value, Type ?? typeof(string), true); }
            set { valueObject = value; hasValueObject = true; }
        }
    }

    /// <summary>A running total the report code resets (Init), feeds (CalcItem) and reads (GetValue).</summary>
    public abstract class StiAggregateFunctionService
    {
        public abstract void Init();
        public abstract void CalcItem(object value);
        public abstract object GetValue();
    }

    public class StiSumDecimalFunctionService : StiAggregateFunctionService
    {
        private decimal sum;
        public override void Init() { sum = 0; }
        public override void CalcItem(object value) { if (value != null && !(value is DBNull)) sum += Convert.ToDecimal(value, CultureInfo.CurrentCulture); }
        public override object GetValue() { return sum; }
    }

    public class StiSumDoubleFunctionService : StiAggregateFunctionService
    {
        private double sum;
        public override void Init() { sum = 0; }
        public override void CalcItem(object value) { if (value != null && !(value is DBNull)) sum += Convert.ToDouble(value, CultureInfo.CurrentCulture); }
        public override object GetValue() { return sum; }
    }

    public class StiCountFunctionService : StiAggregateFunctionService
    {
        private long count;
        public override void Init() { count = 0; }
        public override void CalcItem(object value) { count++; }
        public override object GetValue() { return count; }
    }

    public class StiCountDistinctFunctionService : StiAggregateFunctionService
    {
        private readonly HashSet<object> seen = new HashSet<object>();
        public override void Init() { seen.Clear(); }
        public override void CalcItem(object value) { seen.Add(value ?? DBNull.Value); }
        public override object GetValue() { return (long)seen.Count; }
    }

    public class StiMaxDecimalFunctionService : StiAggregateFunctionService
    {
        private decimal? max;
        public override void Init() { max = null; }
        public override void CalcItem(object value)
        {
            if (value == null || value is DBNull || "".Equals(value)) return;
            var d = Convert.ToDecimal(value, CultureInfo.CurrentCulture);
            if (max == null || d > max) max = d;
        }
        public override object GetValue() { return max ?? 0m; }
    }

    public class StiMinDecimalFunctionService : StiAggregateFunctionService
    {
        private decimal? min;
        public override void Init() { min = null; }
        public override void CalcItem(object value)
        {
            if (value == null || value is DBNull || "".Equals(value)) return;
            var d = Convert.ToDecimal(value, CultureInfo.CurrentCulture);
            if (min == null || d < min) min = d;
        }
        public override object GetValue() { return min ?? 0m; }
    }

    public class StiMaxStrFunctionService : StiAggregateFunctionService
    {
        private string max;
        public override void Init() { max = null; }
        public override void CalcItem(object value)
        {
            var s = value as string;
            if (s != null && (max == null || string.CompareOrdinal(s, max) > 0)) max = s;
        }
        public override object GetValue() { return max ?? ""; }
    }

    public static class StiFunctionsDate
    {
        public static DateTime DateSerial(long year, long month, long day) { return new DateTime((int)year, (int)month, (int)day); }
        public static long Month(DateTime date) { return date.Month; }
        public static long Year(DateTime date) { return date.Year; }
    }

    public static class StiFunctionsMath
    {
        /// <summary>value / divisor, or zeroResult when the divisor is 0.</summary>
        public static decimal Div(decimal value, decimal divisor, decimal zeroResult) { return divisor == 0 ? zeroResult : value / divisor; }
    }

    public static class StiFunctionsProgrammingShortcut
    {
        /// <summary>Pairs of condition and value: the value of the first true condition, else null.</summary>
        public static object Switch(params object[] pairs)
        {
            for (int i = 0; i + 1 < pairs.Length; i += 2)
                if (pairs[i] is bool b && b) return pairs[i + 1];
            return null;
        }
    }

    public static class StiFunctionsStrings
    {
        public static string ToProperCase(object value) { return value == null ? null : CultureInfo.CurrentCulture.TextInfo.ToTitleCase(Convert.ToString(value).ToLower()); }
        public static string ToUpperCase(string value) { return value?.ToUpper(); }
    }
}
