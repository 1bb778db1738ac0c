// Stand-in for Crystal Reports (a report engine that cannot be had): the types that 020's
// CrpListadoControl.vb and FrmListadoControl use. A report's sections and parameter fields come from its .rpt
// definition, which this stand-in does not read, so both lists start empty.
using System;
using System.Collections.Generic;
using System.ComponentModel;

namespace CrystalDecisions.Shared
{
    public interface IParameterField
    {
    }

    public class ExportOptions
    {
    }

    public class RequestContext
    {
    }
}

namespace CrystalDecisions.CrystalReports.Engine
{
    public class ReportDocument : Component
    {
        public ReportDefinition ReportDefinition { get; } = new ReportDefinition();

        public DataDefinition DataDefinition { get; } = new DataDefinition();

        public virtual string ResourceName { get; set; }

        public virtual bool NewGenerator { get; set; }

        public virtual string FullResourceName { get; set; }

        private readonly Dictionary<string, object> parameterValues = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);

        /// <summary>Keeps the value given to a parameter of the report; the engine that fills the report with it is not rebuilt.</summary>
        public void SetParameterValue(string name, object val) { parameterValues[name] = val; }
    }

    /// <summary>A report compiled into its assembly (a strongly typed report).</summary>
    public class ReportClass : ReportDocument
    {
    }

    public class ReportDefinition
    {
        public Sections Sections { get; } = new Sections();
    }

    public class Sections : List<Section>
    {
    }

    public class Section
    {
    }

    public class DataDefinition
    {
        public ParameterFieldDefinitions ParameterFields { get; } = new ParameterFieldDefinitions();
    }

    public class ParameterFieldDefinitions : List<ParameterFieldDefinition>
    {
    }

    public class ParameterFieldDefinition : CrystalDecisions.Shared.IParameterField
    {
    }
}

namespace CrystalDecisions.ReportSource
{
    using CrystalDecisions.CrystalReports.Engine;
    using CrystalDecisions.Shared;

    public interface ICachedReport
    {
        bool IsCacheable { get; set; }

        bool ShareDBLogonInfo { get; set; }

        TimeSpan CacheTimeOut { get; set; }

        ReportDocument CreateReport();

        string GetCustomizedCacheKey(RequestContext request);
    }

    public static class CachedReportConstants
    {
        public static readonly TimeSpan DEFAULT_TIMEOUT = TimeSpan.FromHours(6);
    }
}

namespace CrystalDecisions.Windows.Forms
{
    using System.Windows.Forms;

    /// <summary>
    /// Stand-in for the Crystal report viewer: it holds the report to show; the engine that would draw
    /// its pages is not rebuilt, so the viewer stays blank.
    /// </summary>
    public class CrystalReportViewer : UserControl
    {
        public object ReportSource { get; set; }
    }
}
