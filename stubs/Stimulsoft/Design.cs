// Stand-in for Stimulsoft's designer controls and global options: the designer only opens and saves the
// report file (through the global Loading/Saving events first, as the callers expect); it edits nothing.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using Stimulsoft.Report.Design;

namespace Stimulsoft.Report.Design
{
    public delegate void StiSavingObjectEventHandler(object sender, StiSavingObjectEventArgs e);
    public delegate void StiLoadingObjectEventHandler(object sender, StiLoadingObjectEventArgs e);

    public class StiSavingObjectEventArgs : EventArgs
    {
        /// <summary>Set by a handler that saved the report itself.</summary>
        public bool Processed { get; set; }
    }

    public class StiLoadingObjectEventArgs : EventArgs
    {
        /// <summary>Set by a handler that loaded the report itself.</summary>
        public bool Processed { get; set; }
    }

    public class StiDesignerControl : UserControl
    {
        private readonly Label caption = new Label { Dock = DockStyle.Fill, TextAlign = ContentAlignment.MiddleCenter };
        private StiReport report;
        private Form owner;

        public StiDesignerControl()
        {
            var tools = new ToolStrip { Dock = DockStyle.Top };
            tools.Items.Add("Open", null, (sender, e) => Open());
            tools.Items.Add("Save", null, (sender, e) => Save());
            Controls.Add(caption);
            Controls.Add(tools);
        }

        public StiReport Report
        {
            get { return report; }
            set { report = value; caption.Text = value == null ? "" : (value.ReportName ?? value.ReportFile ?? ""); }
        }

        /// <summary>
        /// Both flags are only stored in this stub, whose toolbar always holds Open and Save.
        /// Stimulsoft's designer shows or hides its toolbars by them.
        /// </summary>
        public bool ShowToolbarDockStyle { get; set; }
        public bool ShowToolbarTools { get; set; }

        private void Open()
        {
            var e = new StiLoadingObjectEventArgs();
            StiOptions.Engine.GlobalEvents.InvokeLoadingReportInDesigner(this, e);
            if (e.Processed) { Report = report; return; }
            using (var dialog = new OpenFileDialog { Filter = "Report (*.mrt)|*.mrt" })
                if (dialog.ShowDialog(this) == DialogResult.OK)
                {
                    if (report == null) report = new StiReport();
                    report.Load(dialog.FileName);
                    Report = report;
                }
        }

        private void Save()
        {
            if (report == null) return;
            var e = new StiSavingObjectEventArgs();
            StiOptions.Engine.GlobalEvents.InvokeSavingReportInDesigner(this, e);
            if (e.Processed) return;
            using (var dialog = new SaveFileDialog { Filter = "Report (*.mrt)|*.mrt", FileName = report.ReportFile ?? "" })
                if (dialog.ShowDialog(this) == DialogResult.OK) report.Save(dialog.FileName);
        }

        /// <summary>Closing the form that holds the designer asks ClosingDesigner first; its handlers may cancel.</summary>
        protected override void OnParentChanged(EventArgs e)
        {
            base.OnParentChanged(e);
            if (owner != null) owner.FormClosing -= OwnerClosing;
            owner = FindForm();
            if (owner != null) owner.FormClosing += OwnerClosing;
        }

        private void OwnerClosing(object sender, FormClosingEventArgs e)
        {
            var args = new CancelEventArgs();
            StiOptions.Engine.GlobalEvents.InvokeClosingDesigner(this, args);
            e.Cancel = args.Cancel;
        }
    }

    public class StiRibbonDesignerControl : StiDesignerControl
    {
        /// <summary>
        /// Both flags are only stored here, since the stub has no main menu. Stimulsoft's ribbon
        /// designer uses them to show or hide its Google Docs open and save items.
        /// </summary>
        public bool ShowMainMenuReportOpenFromGoogleDocs { get; set; }
        public bool ShowMainMenuReportSaveAsToGoogleDocs { get; set; }
    }
}

namespace Stimulsoft.Report.Events
{
    public class StiSendEMailEventArgs : EventArgs
    {
        public bool CallStandardHandler { get; set; } = true;
    }
}

namespace Stimulsoft.Report
{
    public static class StiOptions
    {
        public static class Engine
        {
            public static class GlobalEvents
            {
                public static event StiSavingObjectEventHandler SavingReportInDesigner;
                public static event StiLoadingObjectEventHandler LoadingReportInDesigner;
                public static event CancelEventHandler ClosingDesigner;
                internal static void InvokeSavingReportInDesigner(object sender, StiSavingObjectEventArgs e) { SavingReportInDesigner?.Invoke(sender, e); }
                internal static void InvokeLoadingReportInDesigner(object sender, StiLoadingObjectEventArgs e) { LoadingReportInDesigner?.Invoke(sender, e); }
                internal static void InvokeClosingDesigner(object sender, CancelEventArgs e) { ClosingDesigner?.Invoke(sender, e); }
            }
        }

        public static class Viewer
        {
            /// <summary>The viewer's buttons; the stand-in viewer has none of these, so they change nothing.</summary>
            public static class Windows
            {
                public static bool ShowPageNewButton { get; set; }
                public static bool ShowPageDeleteButton { get; set; }
                public static bool ShowOpenButton { get; set; }
                public static bool ShowEditorTool { get; set; }
                public static bool ShowPageDesignButton { get; set; }
            }
        }
    }
}
