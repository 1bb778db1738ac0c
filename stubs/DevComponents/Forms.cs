// Stand-in for DevComponents DotNetBar: the Office-look form family, plain WinForms forms here.
using System.Windows.Forms;

namespace DevComponents.DotNetBar
{
    public class OfficeForm : Form
    {
        public bool EnableGlass { get; set; }
        public bool FlattenMDIBorder { get; set; }
    }

    public class Office2007Form : OfficeForm { }

    public class RibbonForm : OfficeForm { }

    public class Office2007RibbonForm : RibbonForm { }
}
