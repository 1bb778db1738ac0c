// Stand-in for DevComponents DotNetBar: ProgressBarX on a WinForms ProgressBar.
using System.Windows.Forms;

namespace DevComponents.DotNetBar.Controls
{
    public class ProgressBarX : ProgressBar
    {
        public ElementStyle BackgroundStyle { get; } = new ElementStyle();

        public new eDotNetBarStyle Style { get; set; }
        /// <summary>
        /// Only stored in this stub; DotNetBar's ProgressBarX draws this text over the bar.
        /// </summary>
        public bool TextVisible { get; set; }

        public eProgressItemType ProgressType
        {
            get { return base.Style == ProgressBarStyle.Marquee ? eProgressItemType.Marquee : eProgressItemType.Standard; }
            set { base.Style = value == eProgressItemType.Marquee ? ProgressBarStyle.Marquee : ProgressBarStyle.Blocks; }
        }
    }
}
