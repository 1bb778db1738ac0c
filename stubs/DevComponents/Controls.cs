// Stand-in for DevComponents DotNetBar: the plain controls (labels, check boxes, panels, message
// box, balloon), each a WinForms control with the style values kept as properties.
using System;
using System.Drawing;
using System.Windows.Forms;

namespace DevComponents.DotNetBar
{
    public class LabelX : Label
    {
        /// <summary>Text sits in the middle of the label's height unless set otherwise.</summary>
        public LabelX() { TextAlign = ContentAlignment.MiddleLeft; }

        /// <summary>Shows a text given in the library's markup without its tags.</summary>
        public override string Text { get { return base.Text; } set { base.Text = Markup.Plain(value); } }

        public ElementStyle BackgroundStyle { get; } = new ElementStyle();
        public Color SingleLineColor { get; set; }
        public bool WordWrap { get; set; }

        public StringAlignment TextAlignment
        {
            get { return Align(TextAlign, true); }
            set { TextAlign = Compose(value, TextLineAlignment); }
        }

        public StringAlignment TextLineAlignment
        {
            get { return Align(TextAlign, false); }
            set { TextAlign = Compose(TextAlignment, value); }
        }

        private static StringAlignment Align(ContentAlignment a, bool horizontal)
        {
            int bits = (int)a;
            if (horizontal)
                return (bits & 0x111) != 0 ? StringAlignment.Near : (bits & 0x222) != 0 ? StringAlignment.Center : StringAlignment.Far;
            return bits < 0x010 ? StringAlignment.Near : bits < 0x100 ? StringAlignment.Center : StringAlignment.Far;
        }

        private static ContentAlignment Compose(StringAlignment horizontal, StringAlignment vertical)
        {
            int column = horizontal == StringAlignment.Near ? 1 : horizontal == StringAlignment.Center ? 2 : 4;
            int row = vertical == StringAlignment.Near ? 1 : vertical == StringAlignment.Center ? 16 : 256;
            return (ContentAlignment)(column * row);
        }
    }

    public class PanelEx : Panel
    {
        public ItemStyleFrame Style { get; } = new ItemStyleFrame();
        public Color CanvasColor { get; set; }
        public eDotNetBarStyle ColorSchemeStyle { get; set; }
    }

    /// <summary>Colours of a PanelEx: kept values.</summary>
    public class ItemStyleFrame
    {
        public ItemStyleColor BackColor1 { get; } = new ItemStyleColor();
        public ItemStyleColor BackColor2 { get; } = new ItemStyleColor();
        public ItemStyleColor BorderColor { get; } = new ItemStyleColor();
        public ItemStyleColor ForeColor { get; } = new ItemStyleColor();
        public eBorderType Border { get; set; }
        public int GradientAngle { get; set; }
        public StringAlignment Alignment { get; set; }
        public eBorderSide BorderSide { get; set; }
    }

    public class ItemStyleColor
    {
        public Color Color { get; set; }
        public eColorSchemePart ColorSchemePart { get; set; }
    }

    public static class MessageBoxEx
    {
        /// <summary>Where the box opens; the WinForms message box always opens centred.</summary>
        public static FormStartPosition OwnerStartPosition { get; set; }

        public static DialogResult Show(string text) { return MessageBox.Show(text); }
        public static DialogResult Show(string text, string caption) { return MessageBox.Show(text, caption); }
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons) { return MessageBox.Show(text, caption, buttons); }
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon) { return MessageBox.Show(text, caption, buttons, icon); }
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon, MessageBoxDefaultButton defaultButton) { return MessageBox.Show(text, caption, buttons, icon, defaultButton); }
    }

    /// <summary>A small tool window that closes itself after AutoCloseTimeOut seconds.</summary>
    public class Balloon : Form
    {
        private readonly Timer closeTimer = new Timer();

        public Balloon()
        {
            FormBorderStyle = FormBorderStyle.FixedToolWindow;
            ShowInTaskbar = false;
            TopMost = true;
            StartPosition = FormStartPosition.Manual;
            closeTimer.Tick += (s, e) => { closeTimer.Stop(); Close(); };
        }

        public bool AutoClose { get; set; }
        public int AutoCloseTimeOut { get; set; }
        /// <summary>
        /// AlertAnimation and AlertAnimationDuration are only kept. The balloon appears at once
        /// here, while DotNetBar animates it in as set.
        /// </summary>
        public eAlertAnimation AlertAnimation { get; set; }
        public int AlertAnimationDuration { get; set; }

        public void Show(bool focus)
        {
            Show();
            if (focus) Activate();
            if (AutoClose && AutoCloseTimeOut > 0)
            {
                closeTimer.Interval = AutoCloseTimeOut * 1000;
                closeTimer.Start();
            }
        }
    }

    /// <summary>Shape of a button's outline: kept values.</summary>
    public class RoundRectangleShapeDescriptor { }

    /// <summary>One colour stop of a tab gradient, which the stand-in does not draw.</summary>
    public class BackgroundColorBlend
    {
        /// <summary>
        /// Both arguments are dropped here, unlike DotNetBar, where a blend keeps its Color and
        /// Position.
        /// </summary>
        public BackgroundColorBlend(Color color, float position) { }
    }
}

namespace DevComponents.DotNetBar.Controls
{
    public class CheckBoxX : CheckBox
    {
        /// <summary>Shows a text given in the library's markup without its tags.</summary>
        public override string Text { get { return base.Text; } set { base.Text = Markup.Plain(value); } }

        public ElementStyle BackgroundStyle { get; } = new ElementStyle();
        public eDotNetBarStyle Style { get; set; }
        public object CheckValue { get; set; }

        /// <summary>As RadioButton, checking the box unchecks its radio-style siblings.</summary>
        public eCheckBoxStyle CheckBoxStyle { get; set; }

        protected override void OnCheckedChanged(EventArgs e)
        {
            if (Checked && CheckBoxStyle == eCheckBoxStyle.RadioButton && Parent != null)
                foreach (Control sibling in Parent.Controls)
                {
                    var box = sibling as CheckBoxX;
                    if (box != null && box != this && box.CheckBoxStyle == eCheckBoxStyle.RadioButton) box.Checked = false;
                }
            base.OnCheckedChanged(e);
        }
    }

    public class GroupPanel : Panel
    {
        public GroupPanel() { ResizeRedraw = true; }

        /// <summary>
        /// These styles are only kept. OnPaint always draws a ControlDark border, while DotNetBar
        /// paints the panel's colours and border from Style and its mouse styles.
        /// </summary>
        public ElementStyle Style { get; } = new ElementStyle();
        public ElementStyle StyleMouseDown { get; } = new ElementStyle();
        public ElementStyle StyleMouseOver { get; } = new ElementStyle();
        public Color CanvasColor { get; set; }
        public eDotNetBarStyle ColorSchemeStyle { get; set; }
        public bool IsShadowEnabled { get; set; }
        public bool DrawTitleBox { get; set; } = true;

        public override string Text { get { return base.Text; } set { base.Text = value; Invalidate(); } }

        /// <summary>Draws a frame with the Text as its title.</summary>
        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            ControlPaint.DrawBorder(e.Graphics, ClientRectangle, SystemColors.ControlDark, ButtonBorderStyle.Solid);
            if (!string.IsNullOrEmpty(Text))
                TextRenderer.DrawText(e.Graphics, Markup.Plain(Text), Font, new Point(4, 2), ForeColor);
        }
    }

    public class RichTextBoxEx : RichTextBox
    {
        public ElementStyle BackgroundStyle { get; } = new ElementStyle();
    }
}
