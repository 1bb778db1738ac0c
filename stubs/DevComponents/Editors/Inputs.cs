// Stand-in for DevComponents DotNetBar: text, combo and number inputs on WinForms TextBox and ComboBox.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;
using DevComponents.DotNetBar;

namespace DevComponents.Editors
{
    public enum eHorizontalAlignment { Left, Center, Right }

    /// <summary>An entry of a ComboBoxEx; the list shows its Text.</summary>
    public class ComboItem : Component
    {
        public string Text { get; set; } = "";

        public override string ToString() { return Text; }
    }

    /// <summary>
    /// A number typed into a text box: Value parses the text, setting it writes the text in
    /// DisplayFormat; only digits, sign and (for decimals) the separator can be typed.
    /// </summary>
    public abstract class NumberInput : TextBox, ISupportInitialize
    {
        private bool settingText;

        protected NumberInput() { TextAlign = HorizontalAlignment.Right; }

        public event EventHandler ValueChanged;

        public ElementStyle BackgroundStyle { get; } = new ElementStyle();
        public InputButtonSettings ButtonFreeText { get; } = new InputButtonSettings();
        public InputButtonSettings ButtonCustom { get; } = new InputButtonSettings();
        public InputButtonSettings ButtonCustom2 { get; } = new InputButtonSettings();
        public InputButtonSettings ButtonClear { get; } = new InputButtonSettings();
        public InputButtonSettings ButtonCalculator { get; } = new InputButtonSettings();
        public InputButtonSettings ButtonDropDown { get; } = new InputButtonSettings();
        public string DisplayFormat { get; set; } = "";
        public bool ShowUpDown { get; set; }
        public bool InputMouseWheelEnabled { get; set; }
        public bool MouseWheelValueChangeEnabled { get; set; }
        public string WatermarkText { get; set; }

        public void BeginInit() { }
        public void EndInit() { }

        public bool IsInputReadOnly { get { return ReadOnly; } set { ReadOnly = value; } }

        /// <summary>The number, or Nothing when the box is empty.</summary>
        public object ValueObject
        {
            get { return string.IsNullOrWhiteSpace(Text) ? null : (object)ParsedValue(); }
            set { if (value == null || value is DBNull) Text = ""; else ShowValue(Convert.ToDouble(value)); }
        }

        protected abstract bool AllowsDecimals { get; }

        /// <summary>The text as a number (0 when it is not one), kept within MinValue and MaxValue.</summary>
        protected double ParsedValue()
        {
            double number;
            if (!double.TryParse(Text, NumberStyles.Any, CultureInfo.CurrentCulture, out number)) number = 0;
            return Clamp(number);
        }

        protected abstract double Clamp(double number);

        protected void ShowValue(double number)
        {
            settingText = true;
            Text = string.IsNullOrEmpty(DisplayFormat) ? number.ToString(CultureInfo.CurrentCulture) : number.ToString(DisplayFormat, CultureInfo.CurrentCulture);
            settingText = false;
            ValueChanged?.Invoke(this, EventArgs.Empty);
        }

        protected override void OnTextChanged(EventArgs e)
        {
            base.OnTextChanged(e);
            if (!settingText) ValueChanged?.Invoke(this, EventArgs.Empty);
        }

        protected override void OnKeyPress(KeyPressEventArgs e)
        {
            base.OnKeyPress(e);
            if (e.Handled || char.IsControl(e.KeyChar) || char.IsDigit(e.KeyChar) || e.KeyChar == '-') return;
            var numbers = CultureInfo.CurrentCulture.NumberFormat;
            if (AllowsDecimals && (e.KeyChar.ToString() == numbers.NumberDecimalSeparator || e.KeyChar.ToString() == numbers.NumberGroupSeparator)) return;
            e.Handled = true;
        }

        /// <summary>
        /// Writes the typed number again, within MinValue and MaxValue, in DisplayFormat when the box is validated:
        /// when it is left, or when Enter clicks the form's AcceptButton with the focus left in it.
        /// </summary>
        protected override void OnValidating(CancelEventArgs e)
        {
            if (!string.IsNullOrWhiteSpace(Text)) ShowValue(ParsedValue());
            base.OnValidating(e);
        }
    }

    public class IntegerInput : NumberInput
    {
        public int MinValue { get; set; } = int.MinValue;
        public int MaxValue { get; set; } = int.MaxValue;

        public int Value
        {
            get { return (int)Math.Round(ParsedValue()); }
            set { ShowValue(Clamp(value)); }
        }

        protected override bool AllowsDecimals { get { return false; } }

        protected override double Clamp(double number) { return Math.Min(MaxValue, Math.Max(MinValue, number)); }
    }

    public class DoubleInput : NumberInput
    {
        public double MinValue { get; set; } = double.MinValue;
        public double MaxValue { get; set; } = double.MaxValue;
        public double Increment { get; set; } = 1;

        public double Value
        {
            get { return ParsedValue(); }
            set { ShowValue(Clamp(value)); }
        }

        protected override bool AllowsDecimals { get { return true; } }

        protected override double Clamp(double number) { return Math.Min(MaxValue, Math.Max(MinValue, number)); }
    }
}

namespace DevComponents.DotNetBar.Controls
{
    using DevComponents.Editors;

    /// <summary>A TextBox with an optional custom button at its right that raises ButtonCustomClick.</summary>
    public class TextBoxX : TextBox
    {
        private Button custom;

        public TextBoxX()
        {
            ButtonCustom = new InputButtonSettings(UpdateButton);
        }

        public event EventHandler ButtonCustomClick;

        public ElementStyle Border { get; } = new ElementStyle();
        public InputButtonSettings ButtonCustom { get; }
        public string WatermarkText { get; set; }
        public eWatermarkBehavior WatermarkBehavior { get; set; }

        /// <summary>Raises ButtonCustomClick as a click on the custom button does.</summary>
        public void PerformButtonCustomClick() { ButtonCustomClick?.Invoke(this, EventArgs.Empty); }

        private void UpdateButton()
        {
            if (!ButtonCustom.Visible) { if (custom != null) custom.Visible = false; return; }
            if (custom == null)
            {
                custom = new Button { Dock = DockStyle.Right, Width = 20, Cursor = Cursors.Default, TabStop = false };
                custom.Click += (s, e) => ButtonCustomClick?.Invoke(this, EventArgs.Empty);
                Controls.Add(custom);
            }
            custom.Visible = true;
            custom.Enabled = ButtonCustom.Enabled;
            custom.Image = ButtonCustom.Image;
            custom.Text = ButtonCustom.Image == null ? "..." : "";
        }
    }

    public class ComboBoxEx : ComboBox
    {
        public eDotNetBarStyle Style { get; set; }

        /// <summary>Owner-drawn as the designer sets it: the control draws its items' text itself, then the form's handlers.</summary>
        protected override void OnDrawItem(DrawItemEventArgs e)
        {
            e.DrawBackground();
            if (e.Index >= 0)
                TextRenderer.DrawText(e.Graphics, GetItemText(Items[e.Index]), e.Font, e.Bounds, e.ForeColor, TextFormatFlags.Left | TextFormatFlags.VerticalCenter);
            e.DrawFocusRectangle();
            base.OnDrawItem(e);
        }
    }
}
