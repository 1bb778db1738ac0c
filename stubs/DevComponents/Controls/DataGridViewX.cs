// Stand-in for DevComponents DotNetBar: DataGridViewX and its button and number columns, on the
// WinForms DataGridView.
using System;
using System.Drawing;
using System.Windows.Forms;
using DevComponents.Editors;

namespace DevComponents.DotNetBar.Controls
{
    public class DataGridViewX : DataGridView
    {
        public bool HighlightSelectedColumnHeaders { get; set; }
    }

    public class BeforeCellPaintEventArgs : EventArgs
    {
        public BeforeCellPaintEventArgs(int rowIndex, int columnIndex) { RowIndex = rowIndex; ColumnIndex = columnIndex; }

        public int RowIndex { get; }
        public int ColumnIndex { get; }
    }

    /// <summary>
    /// A button column whose buttons show the column's Image; BeforeCellPaint is raised (with the
    /// column as sender) before each cell paints, so a handler can set Image for that row.
    /// </summary>
    public class DataGridViewButtonXColumn : DataGridViewButtonColumn
    {
        public DataGridViewButtonXColumn() { CellTemplate = new DataGridViewButtonXCell(); }

        public event EventHandler<BeforeCellPaintEventArgs> BeforeCellPaint;

        public Image Image { get; set; }
        public Size ImageFixedSize { get; set; }
        public eButtonColor ColorTable { get; set; }
        public eImagePosition ImagePosition { get; set; }
        public Image PressedImage { get; set; }
        public bool Enabled { get; set; } = true;
        public eButtonTextAlignment TextAlignment { get; set; }
        public int ImageTextSpacing { get; set; }

        internal void RaiseBeforeCellPaint(int rowIndex, int columnIndex)
        {
            BeforeCellPaint?.Invoke(this, new BeforeCellPaintEventArgs(rowIndex, columnIndex));
        }
    }

    public class DataGridViewButtonXCell : DataGridViewButtonCell
    {
        protected override void Paint(Graphics graphics, Rectangle clipBounds, Rectangle cellBounds, int rowIndex,
            DataGridViewElementStates elementState, object value, object formattedValue, string errorText,
            DataGridViewCellStyle cellStyle, DataGridViewAdvancedBorderStyle advancedBorderStyle, DataGridViewPaintParts paintParts)
        {
            var column = OwningColumn as DataGridViewButtonXColumn;
            column?.RaiseBeforeCellPaint(rowIndex, ColumnIndex);
            base.Paint(graphics, clipBounds, cellBounds, rowIndex, elementState, value, formattedValue, errorText, cellStyle, advancedBorderStyle, paintParts);
            if (column?.Image == null) return;
            Size size = column.ImageFixedSize.IsEmpty ? column.Image.Size : column.ImageFixedSize;
            size = new Size(Math.Min(size.Width, cellBounds.Width - 4), Math.Min(size.Height, cellBounds.Height - 4));
            graphics.DrawImage(column.Image, cellBounds.X + (cellBounds.Width - size.Width) / 2, cellBounds.Y + (cellBounds.Height - size.Height) / 2, size.Width, size.Height);
        }
    }

    /// <summary>A text column for numbers; DisplayFormat formats its cells.</summary>
    public class DataGridViewNumberInputColumn : DataGridViewTextBoxColumn
    {
        public ElementStyle BackgroundStyle { get; } = new ElementStyle();
        public eHorizontalAlignment InputHorizontalAlignment { get; set; }

        public string DisplayFormat
        {
            get { return DefaultCellStyle.Format; }
            set { DefaultCellStyle.Format = value; }
        }
    }

    public class DataGridViewIntegerInputColumn : DataGridViewNumberInputColumn
    {
        public DataGridViewIntegerInputColumn() { ValueType = typeof(int); }

        /// <summary>
        /// Increment is only kept. Cells here edit in a plain text box, while DotNetBar's number
        /// columns edit through a number input whose spin buttons step by Increment.
        /// </summary>
        public int Increment { get; set; } = 1;
    }

    public class DataGridViewDoubleInputColumn : DataGridViewNumberInputColumn
    {
        public DataGridViewDoubleInputColumn() { ValueType = typeof(double); }

        public double Increment { get; set; } = 1;
    }

    /// <summary>A round progress indicator drawn as an arc of Value over Maximum.</summary>
    public class CircularProgress : Control
    {
        private int value;
        private int maximum = 100;

        public CircularProgress() { DoubleBuffered = true; ResizeRedraw = true; }

        public event EventHandler ValueChanged;

        public ElementStyle BackgroundStyle { get; } = new ElementStyle();
        public Color ProgressColor { get; set; } = Color.SteelBlue;
        public eCircularProgressType ProgressBarType { get; set; }
        public bool ProgressTextVisible { get; set; }
        public string ProgressText { get; set; }
        public bool FocusCuesEnabled { get; set; }
        /// <summary>
        /// IsRunning and ProgressBarType are only kept. OnPaint always draws a still arc, while
        /// DotNetBar draws the chosen type and animates it while IsRunning is set.
        /// </summary>
        public bool IsRunning { get; set; }
        public eDotNetBarStyle Style { get; set; }

        public int Maximum { get { return maximum; } set { maximum = value; Invalidate(); } }

        public int Value
        {
            get { return value; }
            set { this.value = value; Invalidate(); ValueChanged?.Invoke(this, EventArgs.Empty); }
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            int side = Math.Min(Width, Height) - 6;
            if (side <= 0) return;
            var box = new Rectangle((Width - side) / 2, (Height - side) / 2, side, side);
            float sweep = maximum > 0 ? 360f * value / maximum : 0;
            using (var pen = new Pen(ProgressColor, 4)) e.Graphics.DrawArc(pen, box, -90, Math.Max(0, Math.Min(360, sweep)));
            if (ProgressTextVisible) TextRenderer.DrawText(e.Graphics, ProgressText ?? value.ToString(), Font, box, ForeColor, TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter);
        }
    }
}
