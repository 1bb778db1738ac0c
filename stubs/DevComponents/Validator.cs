// Stand-in for DevComponents DotNetBar: the focus Highlighter, which tints an input box while it
// has the focus.
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace DevComponents.DotNetBar.Validator
{
    /// <summary>
    /// Highlighter tints only a TextBoxBase or ComboBox on Enter, in the colour FocusHighlightColor
    /// picks, and restores the saved back colour on Leave. Calling SetHighlightOnFocus again keeps
    /// a single pair of handlers.
    /// </summary>
    public enum eHighlightColor { None, Red, Blue, Green, Orange, Custom, Default }

    public class Highlighter : Component
    {
        private readonly Dictionary<Control, eHighlightColor> colors = new Dictionary<Control, eHighlightColor>();
        private readonly Dictionary<Control, Color> saved = new Dictionary<Control, Color>();

        public Control ContainerControl { get; set; }
        public eHighlightColor FocusHighlightColor { get; set; } = eHighlightColor.Blue;
        public string LicenseKey { get; set; }

        public void SetHighlightOnFocus(Control control, bool highlight)
        {
            control.Enter -= OnEnter;
            control.Leave -= OnLeave;
            if (!highlight) return;
            control.Enter += OnEnter;
            control.Leave += OnLeave;
        }

        public void SetHighlightColor(Control control, eHighlightColor color) { colors[control] = color; }

        private void OnEnter(object sender, System.EventArgs e)
        {
            var control = (Control)sender;
            if (!(control is TextBoxBase || control is ComboBox) || FocusHighlightColor == eHighlightColor.None) return;
            saved[control] = control.BackColor;
            control.BackColor = Tint(FocusHighlightColor);
        }

        private void OnLeave(object sender, System.EventArgs e)
        {
            var control = (Control)sender;
            Color color;
            if (saved.TryGetValue(control, out color)) { control.BackColor = color; saved.Remove(control); }
        }

        private static Color Tint(eHighlightColor color)
        {
            switch (color)
            {
                case eHighlightColor.Red: return Color.MistyRose;
                case eHighlightColor.Green: return Color.Honeydew;
                case eHighlightColor.Orange: return Color.OldLace;
                default: return Color.AliceBlue;
            }
        }
    }
}
