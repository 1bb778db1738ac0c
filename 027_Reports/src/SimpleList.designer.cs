namespace Reports {
    using System.Drawing.Printing;
    using System.Windows.Forms;
    using Stimulsoft.Report;
    using Stimulsoft.Report.Dialogs;
    using Stimulsoft.Report.Components;
    
    
    /// <summary>
    /// Summary description for SimpleList.
    /// </summary>
    public partial class SimpleList : Stimulsoft.Report.StiReport
    {
        public void Tablesp_venDetalle_Cell13__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.sp_venDetalle.descuento, true);
        }
        
        public void Tablesp_venDetalle_Cell14__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Tablesp_venDetalle_Cell14.TextFormat.Format(this.CheckExcelValue(sender, this.sp_venDetalle.pretot));
        }
    }
}
