// Stand-in for DevComponents DotNetBar SuperGrid: SuperGridControl shows its PrimaryGrid's columns
// and rows in an inner WinForms DataGridView, keeps the cells' values in the GridRows and raises
// CellDoubleClick and EndEdit from the inner grid.
using System;
using System.Collections.ObjectModel;
using System.Drawing;
using System.Windows.Forms;

namespace DevComponents.DotNetBar.SuperGrid.Style
{
    /// <summary>
    /// A GridPanel keeps the cell values in its GridRows and rebuilds its inner DataGridView from
    /// them. Adding, removing or clearing a column reloads every column and then every row, and a
    /// change to the rows reloads every row, so each such change costs a full rebuild. Setting
    /// GridCell.Value stores the value in the row and copies it into the shown cell. An edit made
    /// in the inner grid comes back through Store only, so it is not written into the view a second
    /// time. Until a View is set, the Show methods return at once.
    /// </summary>
    public enum Alignment { NotSet, TopLeft, TopCenter, TopRight, MiddleLeft, MiddleCenter, MiddleRight, BottomLeft, BottomCenter, BottomRight }

    public class Background
    {
        public Color Color1 { get; set; }
        public Color Color2 { get; set; }
    }

    public class Padding
    {
        public int Left { get; set; }
        public int Right { get; set; }
    }

    /// <summary>Look of a cell, header or panel: kept values.</summary>
    public class CellVisualStyle
    {
        public Background Background { get; set; }
        public Font Font { get; set; }
        public Color TextColor { get; set; }
        public Alignment Alignment { get; set; }
        public Padding Margin { get; set; }
        public Image Image { get; set; }
    }

    public class VisualStyles
    {
        public CellVisualStyle Default { get; } = new CellVisualStyle();
        public CellVisualStyle MouseOver { get; } = new CellVisualStyle();
    }

    public class DefaultVisualStyles
    {
        public CellVisualStyle GridPanelStyle { get; } = new CellVisualStyle();
        public VisualStyles CellStyles { get; } = new VisualStyles();
        public VisualStyles FooterStyles { get; } = new VisualStyles();
        public VisualStyles GroupHeaderStyles { get; } = new VisualStyles();
    }
}

namespace DevComponents.DotNetBar.SuperGrid
{
    using DevComponents.DotNetBar.SuperGrid.Style;

    public enum ColumnSortMode { None, Single, Multiple }
    public enum ColumnAutoSizeMode { NotSet, None, AllCells, DisplayedCells, Fill }
    public enum SortLevel { None = 0, Root = 1, Expanded = 2, All = 3 }
    public enum RelativeRow { None, FirstRow, LastRow }
    public enum RelativeSelection { None, Row, Cell }
    public enum GridLines { None, Horizontal, Vertical, Both }
    public enum RowHeaderVisibility { Always, Never, PanelControlled }

    /// <summary>The editor type a column names for check boxes.</summary>
    public class GridCheckBoxXEditControl : CheckBox { }

    public class GridColumn
    {
        public string Name { get; set; } = "";
        public string HeaderText { get; set; }
        public int Width { get; set; } = 100;
        public bool Visible { get; set; } = true;
        public bool ReadOnly { get; set; }
        public int FillWeight { get; set; } = 100;
        public int DisplayIndex { get; set; } = -1;
        public ColumnSortMode ColumnSortMode { get; set; }
        public ColumnAutoSizeMode AutoSizeMode { get; set; }
        public Type EditorType { get; set; }
        public VisualStyles CellStyles { get; } = new VisualStyles();
    }

    public class GridCell
    {
        private readonly GridRow row;

        internal GridCell(GridRow row, int columnIndex) { this.row = row; ColumnIndex = columnIndex; }

        public int ColumnIndex { get; }
        public VisualStyles CellStyles { get; } = new VisualStyles();

        public object Value
        {
            get { return row.GetValue(ColumnIndex); }
            set { row.SetValue(ColumnIndex, value); }
        }
    }

    public class GridRow
    {
        private object[] values;
        private GridCell[] cells = new GridCell[0];

        public GridRow(params object[] values) { this.values = values ?? new object[0]; }

        public object Tag { get; set; }
        public GridCellCollection Cells { get { return new GridCellCollection(this); } }

        internal GridPanel Panel { get; set; }

        internal object GetValue(int column) { return column < values.Length ? values[column] : null; }

        internal void SetValue(int column, object value)
        {
            Store(column, value);
            Panel?.ShowValue(this, column);
        }

        /// <summary>Keeps a value the inner grid already shows.</summary>
        internal void Store(int column, object value)
        {
            if (column >= values.Length) Array.Resize(ref values, column + 1);
            values[column] = value;
        }

        internal GridCell Cell(int column)
        {
            if (column >= cells.Length)
            {
                int old = cells.Length;
                Array.Resize(ref cells, column + 1);
                for (int i = old; i < cells.Length; i++) cells[i] = new GridCell(this, i);
            }
            return cells[column];
        }
    }

    public class GridCellCollection
    {
        private readonly GridRow row;

        internal GridCellCollection(GridRow row) { this.row = row; }

        public GridCell this[int index] { get { return row.Cell(index); } }

        public GridCell this[string columnName]
        {
            get
            {
                // A row that is in no panel throws here for any name, because its columns are
                // unknown.
                int index = row.Panel == null ? -1 : row.Panel.Columns.IndexOf(columnName);
                if (index < 0) throw new ArgumentException("No column named " + columnName);
                return row.Cell(index);
            }
        }
    }

    public class GridColumnCollection : Collection<GridColumn>
    {
        private readonly GridPanel panel;

        internal GridColumnCollection(GridPanel panel) { this.panel = panel; }

        internal int IndexOf(string name)
        {
            for (int i = 0; i < Count; i++) if (this[i].Name == name) return i;
            return -1;
        }

        protected override void InsertItem(int index, GridColumn item) { base.InsertItem(index, item); panel.ShowColumns(); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); panel.ShowColumns(); }
        protected override void ClearItems() { base.ClearItems(); panel.ShowColumns(); }
    }

    public class GridRowCollection : Collection<GridRow>
    {
        private readonly GridPanel panel;

        internal GridRowCollection(GridPanel panel) { this.panel = panel; }

        protected override void InsertItem(int index, GridRow item)
        {
            item.Panel = panel;
            base.InsertItem(index, item);
            panel.ShowRows();
        }

        protected override void RemoveItem(int index) { this[index].Panel = null; base.RemoveItem(index); panel.ShowRows(); }
        protected override void ClearItems() { foreach (GridRow row in this) row.Panel = null; base.ClearItems(); panel.ShowRows(); }
    }

    public class GridColumnHeader
    {
        public Alignment SortImageAlignment { get; set; }
    }

    public class GridTitle
    {
        public RowHeaderVisibility RowHeaderVisibility { get; set; }
    }

    /// <summary>The columns and rows a SuperGridControl shows.</summary>
    public class GridPanel
    {
        public GridPanel()
        {
            Columns = new GridColumnCollection(this);
            Rows = new GridRowCollection(this);
        }

        public GridColumnCollection Columns { get; }
        public GridRowCollection Rows { get; }
        public GridColumnHeader ColumnHeader { get; } = new GridColumnHeader();
        public GridTitle Title { get; } = new GridTitle();
        public DefaultVisualStyles DefaultVisualStyles { get; } = new DefaultVisualStyles();
        public GridLines GridLines { get; set; }
        public bool ImmediateResize { get; set; }
        public RelativeRow InitialActiveRow { get; set; }
        public RelativeSelection InitialSelection { get; set; }
        public int PrimaryColumnIndex { get; set; }
        public bool ShowGroupExpand { get; set; }
        public bool ShowRowHeaders { get; set; }
        public SortLevel SortLevel { get; set; }
        public bool UseAlternateColumnStyle { get; set; }
        public bool UseAlternateRowStyle { get; set; }

        public bool MultiSelect
        {
            get { return View == null || View.MultiSelect; }
            set { if (View != null) View.MultiSelect = value; }
        }

        /// <summary>The row of the current cell, or Nothing.</summary>
        public GridRow ActiveRow
        {
            get
            {
                if (View == null || View.CurrentRow == null) return null;
                int index = View.CurrentRow.Index;
                return index >= 0 && index < Rows.Count ? Rows[index] : null;
            }
        }

        /// <summary>The last row of the panel.</summary>
        public GridRow LastOnScreenRow { get { return Rows.Count == 0 ? null : Rows[Rows.Count - 1]; } }

        internal DataGridView View { get; set; }

        internal void ShowColumns()
        {
            if (View == null) return;
            View.Columns.Clear();
            for (int i = 0; i < Columns.Count; i++)
            {
                GridColumn column = Columns[i];
                var shown = column.EditorType == typeof(GridCheckBoxXEditControl) ? (DataGridViewColumn)new DataGridViewCheckBoxColumn() : new DataGridViewTextBoxColumn();
                shown.Name = column.Name;
                shown.HeaderText = column.HeaderText ?? column.Name;
                shown.Width = Math.Max(column.Width, 5);
                shown.Visible = column.Visible;
                shown.ReadOnly = column.ReadOnly;
                shown.SortMode = column.ColumnSortMode == ColumnSortMode.None ? DataGridViewColumnSortMode.NotSortable : DataGridViewColumnSortMode.Automatic;
                View.Columns.Add(shown);
            }
            ShowRows();
        }

        internal void ShowRows()
        {
            if (View == null) return;
            View.Rows.Clear();
            if (View.Columns.Count == 0) return;
            foreach (GridRow row in Rows)
            {
                var values = new object[View.Columns.Count];
                for (int i = 0; i < values.Length; i++) values[i] = row.GetValue(i);
                View.Rows.Add(values);
            }
        }

        internal void ShowValue(GridRow row, int column)
        {
            int index = Rows.IndexOf(row);
            if (View == null || index < 0 || index >= View.Rows.Count || column >= View.Columns.Count) return;
            View.Rows[index].Cells[column].Value = row.GetValue(column);
        }
    }

    public class GridCellDoubleClickEventArgs : EventArgs
    {
        public GridCellDoubleClickEventArgs(GridCell gridCell) { GridCell = gridCell; }

        public GridCell GridCell { get; }
    }

    public class GridEditEventArgs : EventArgs { }

    public class FilterExprColors
    {
        public Color SysFunction { get; set; }
    }

    public class SuperGridControl : Control
    {
        private readonly DataGridView view = new DataGridView
        {
            Dock = DockStyle.Fill,
            AllowUserToAddRows = false,
            AllowUserToDeleteRows = false,
            RowHeadersVisible = false,
            SelectionMode = DataGridViewSelectionMode.FullRowSelect,
        };

        public event EventHandler<GridCellDoubleClickEventArgs> CellDoubleClick;
        public event EventHandler<GridEditEventArgs> EndEdit;

        public SuperGridControl()
        {
            PrimaryGrid = new GridPanel { View = view };
            Controls.Add(view);
            view.CellValueChanged += (s, e) =>
            {
                // Store rather than SetValue, so the value is not pushed back into the cell that
                // just raised this event.
                if (e.RowIndex >= 0 && e.RowIndex < PrimaryGrid.Rows.Count && e.ColumnIndex >= 0)
                    PrimaryGrid.Rows[e.RowIndex].Store(e.ColumnIndex, view.Rows[e.RowIndex].Cells[e.ColumnIndex].Value);
            };
            view.CellEndEdit += (s, e) =>
            {
                if (e.RowIndex >= 0 && e.RowIndex < PrimaryGrid.Rows.Count)
                    EndEdit?.Invoke(this, new GridEditEventArgs());
            };
            view.CellMouseDoubleClick += (s, e) =>
            {
                if (e.RowIndex >= 0 && e.RowIndex < PrimaryGrid.Rows.Count && e.ColumnIndex >= 0)
                    CellDoubleClick?.Invoke(this, new GridCellDoubleClickEventArgs(PrimaryGrid.Rows[e.RowIndex].Cell(e.ColumnIndex)));
            };
            view.KeyDown += (s, e) => OnKeyDown(e);
            view.KeyPress += (s, e) => OnKeyPress(e);
        }

        public GridPanel PrimaryGrid { get; }
        public DefaultVisualStyles DefaultVisualStyles { get; } = new DefaultVisualStyles();
        public FilterExprColors FilterExprColors { get; } = new FilterExprColors();
        public string LicenseKey { get; set; }

        public override ContextMenuStrip ContextMenuStrip
        {
            get { return base.ContextMenuStrip; }
            set { base.ContextMenuStrip = value; view.ContextMenuStrip = value; }
        }
    }
}
