// Stand-in for Stimulsoft.Report.Events: the arguments the report handlers fill in.
using System;

namespace Stimulsoft.Report.Events
{
    public delegate void StiGetValueEventHandler(object sender, StiGetValueEventArgs e);
    public delegate void StiValueEventHandler(object sender, StiValueEventArgs e);
    public delegate void StiGetTitleEventHandler(object sender, StiGetTitleEventArgs e);
    public delegate void StiFilterEventHandler(object sender, StiFilterEventArgs e);
    public delegate void StiGetExcelSheetEventHandler(object sender, StiGetExcelSheetEventArgs e);

    public class StiGetValueEventArgs : EventArgs
    {
        public object Value { get; set; }
        /// <summary>The value is known only later: the handler's SetText gives it.</summary>
        public bool StoreToPrinted { get; set; }
    }

    public class StiValueEventArgs : EventArgs
    {
        public object Value { get; set; }
    }

    public class StiGetTitleEventArgs : EventArgs
    {
        public string Value { get; set; }
    }

    public class StiGetExcelSheetEventArgs : EventArgs
    {
        public string Value { get; set; }
    }

    public class StiFilterEventArgs : EventArgs
    {
        public bool Value { get; set; }
    }
}
