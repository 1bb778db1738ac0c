using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using Stimulsoft.Report;
using Stimulsoft.Report.Components;
using Stimulsoft.Report.Dictionary;
using Tests.Shared;

namespace Reports.Tests
{
    /// <summary>The SQL Server stand-in, empty: a report's sources read rows given as SELECTs of constants.</summary>
    public sealed class SqlRows : StandIn
    {
        public SqlRows() : base("stubs/SqlServer/bin/Debug/SqlServer.dll",
            $"--port {{0}} --data \"{Path.Combine(Path.GetTempPath(), "reports-sql-" + Guid.NewGuid().ToString("N"))}\"") { }

        /// <summary>
        /// Loads a report assembly of the Informes folder, sets its fields by name, renders it with each SQL
        /// source reading the rows of the SELECT given for its name (no rows for the others, and none of the
        /// sources' parameters) and gives each rendered page's texts by component name.
        /// </summary>
        internal List<List<KeyValuePair<string, string>>> Render(string assembly, IDictionary<string, string> rows, params object[] fieldsAndValues)
        {
            var report = StiReport.GetReportFromAssembly(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, assembly), false);
            for (int i = 0; i + 1 < fieldsAndValues.Length; i += 2) report[(string)fieldsAndValues[i]] = fieldsAndValues[i + 1];
            report.Dictionary.Databases.Clear();
            report.Dictionary.Databases.Add(new StiSqlDatabase("stand-in", $"Data Source=127.0.0.1,{Port};Initial Catalog=master;User ID=sa;Password=x"));
            foreach (var source in report.Dictionary.DataSources.Cast<StiDataSource>().OfType<StiSqlSource>())
            {
                string select;
                if (!rows.TryGetValue(source.Name, out select)) select = "SELECT 0 AS ninguna WHERE 1 = 0";
                // runs after the report's own handler, which sets the command and its parameters
                source.Connecting += (sender, e) => { source.Parameters.Clear(); source.SqlCommand = select; };
            }
            report.Render(false);
            return report.RenderedPages.Cast<StiPage>()
                .Select(p => p.Components.OfType<StiText>().Select(t => new KeyValuePair<string, string>(t.Name, t.Text)).ToList()).ToList();
        }
    }
}
