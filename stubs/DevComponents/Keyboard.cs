// Stand-in for DevComponents DotNetBar: the on-screen keyboard. KeyboardControl shows the keys of
// its Keyboard's first layout as buttons that never take the focus; a key types its caption (or
// its Info, such as {BACKSPACE}) into the focused text box, or sends it with SendKeys elsewhere.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;

namespace DevComponents.DotNetBar.Keyboard
{
    public enum KeyStyle { Normal, Light, Dark, Pressed, Toggled, FunctionKey }

    internal class Key
    {
        internal Key(string caption, string info, int width, KeyStyle style)
        {
            Caption = caption; Info = info; Width = width; Style = style;
        }

        internal string Caption { get; }
        internal string Info { get; }
        internal int Width { get; }
        internal KeyStyle Style { get; }
        internal int Line { get; set; }
        internal int Left { get; set; }

        /// <summary>What SendKeys types for this key.</summary>
        internal string Keys
        {
            get
            {
                if (Info != null) return Info;
                var text = new System.Text.StringBuilder();
                foreach (char c in Caption) text.Append("+^%~(){}[]".IndexOf(c) >= 0 ? "{" + c + "}" : c.ToString());
                return text.ToString();
            }
        }
    }

    /// <summary>Keys laid out left to right in lines; widths are in the layout's own units.</summary>
    public class LinearKeyboardLayout
    {
        private readonly List<Key> keys = new List<Key>();
        private int line;
        private int left;

        internal IList<Key> Keys { get { return keys; } }
        internal int Lines { get { return line + 1; } }

        /// <summary>
        /// Hint, height, x and y are ignored: each key follows the previous one on the current
        /// line, and every line gets the same height.
        /// </summary>
        public void AddKey(string caption, string info = null, string hint = "", int width = 10, int height = 10, KeyStyle style = KeyStyle.Normal, int x = -1, int y = -1)
        {
            var key = new Key(caption, info, width, style) { Line = line, Left = left };
            keys.Add(key);
            left += width;
        }

        public void AddSpace(int width) { left += width; }

        public void AddLine() { line++; left = 0; }
    }

    public class Keyboard
    {
        public List<LinearKeyboardLayout> Layouts { get; } = new List<LinearKeyboardLayout>();
    }

    public class VirtualKeyboardColorTable
    {
        public Color BackgroundColor { get; set; }
        public Color DarkKeysColor { get; set; }
        public Color DownKeysColor { get; set; }
        public Color DownTextColor { get; set; }
        public Color KeysColor { get; set; }
        public Color LightKeysColor { get; set; }
        public Color PressedKeysColor { get; set; }
        public Color TextColor { get; set; }
        public Color ToggleTextColor { get; set; }
        public Color TopBarTextColor { get; set; }
    }

    public class FlatStyleRenderer
    {
        public VirtualKeyboardColorTable ColorTable { get; set; }
        public bool ForceAntiAlias { get; set; }
    }

    public class KeyboardControl : Control
    {
        private Keyboard keyboard;

        public VirtualKeyboardColorTable ColorTable { get; set; }
        public FlatStyleRenderer Renderer { get; set; }
        /// <summary>
        /// Only stored: no top bar is drawn here.
        /// </summary>
        public bool IsTopBarVisible { get; set; }

        public Keyboard Keyboard
        {
            get { return keyboard; }
            set { keyboard = value; ShowKeys(); }
        }

        protected override void OnResize(EventArgs e) { base.OnResize(e); ShowKeys(); }

        /// <summary>One button a key, sized so the widest line fills the control.</summary>
        private void ShowKeys()
        {
            SuspendLayout();
            Controls.Clear();
            // Only the first layout is ever shown; this stub has no keys that switch to another
            // layout.
            var layout = keyboard != null && keyboard.Layouts.Count > 0 ? keyboard.Layouts[0] : null;
            if (layout != null && layout.Keys.Count > 0)
            {
                int units = 1;
                foreach (Key key in layout.Keys) units = Math.Max(units, key.Left + key.Width);
                float unit = (float)Width / units;
                int lineHeight = Height / layout.Lines;
                foreach (Key key in layout.Keys)
                {
                    var button = new KeyButton
                    {
                        Text = key.Caption,
                        Bounds = new Rectangle((int)(key.Left * unit), key.Line * lineHeight, (int)(key.Width * unit), lineHeight),
                    };
                    if (ColorTable != null)
                    {
                        // Every style but Normal takes DarkKeysColor; LightKeysColor,
                        // PressedKeysColor and the toggle colors are never used here, and neither
                        // is Renderer.
                        button.BackColor = key.Style == KeyStyle.Normal ? ColorTable.KeysColor : ColorTable.DarkKeysColor;
                        button.ForeColor = ColorTable.TextColor;
                    }
                    Key pressed = key;
                    button.Click += (s, e) => Type(pressed);
                    Controls.Add(button);
                }
            }
            ResumeLayout();
        }

        private static readonly System.Reflection.MethodInfo OnKeyPressMethod =
            typeof(Control).GetMethod("OnKeyPress", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic);

        /// <summary>Types the key into the focused control, as a key press there would: the box's
        /// KeyPress handlers see the character first and may refuse it.</summary>
        private void Type(Key key)
        {
            Control focused = FindForm();
            while (focused is ContainerControl && ((ContainerControl)focused).ActiveControl != null)
                focused = ((ContainerControl)focused).ActiveControl;
            var box = focused as TextBoxBase;
            if (box == null || box.ReadOnly) { SendKeys.Send(key.Keys); return; }
            if (key.Info == "{BACKSPACE}")
            {
                if (box.SelectionLength == 0 && box.SelectionStart > 0) box.Select(box.SelectionStart - 1, 1);
                box.SelectedText = "";
                return;
            }
            if (key.Info != null) { SendKeys.Send(key.Info); return; }
            foreach (char c in key.Caption)
            {
                var press = new KeyPressEventArgs(c);
                OnKeyPressMethod.Invoke(box, new object[] { press });
                if (!press.Handled) box.SelectedText = c.ToString();
            }
        }

        private class KeyButton : Button
        {
            public KeyButton() { SetStyle(ControlStyles.Selectable, false); TabStop = false; }
        }
    }
}
