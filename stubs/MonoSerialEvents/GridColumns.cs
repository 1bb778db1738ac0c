// Stand-in for the case-insensitive column look-up by name of the Windows runtime's DataGridView:
// Mono's DataGridViewColumnCollection finds a column by name (indexer, Contains, Remove) only when the
// case matches, so Columns("estado") misses a column named ESTADO that Windows finds. Register(),
// called once at start-up, patches those three (Lib.Harmony) to look the name up as Windows does:
// the first column whose name matches ignoring case.
// It also gives every grid two more things the Windows grid does: a click on a check box marks the cell dirty and
// raises CurrentCellDirtyStateChanged (Mono's grid only ticks the box), and the horizontal scrolling counts only
// the shown columns, in display order (Mono's counts hidden columns' widths and maps the scroll bar by Index, so
// a grid with hidden columns scrolls sideways by itself and its view does not follow the scroll bar), and the
// frozen columns (those at or left of a Frozen one) stay in view at the left, their room not scrolled (Mono's
// grid scrolls them away with the rest). Its AllCells / DisplayedCells columns are sized again after the rows are
// bound from a data source and after a header text is set, each by its own mode (Mono's grid adds bound rows
// without its rows-added step and keeps the width when a header text changes, so such a column keeps the width it
// took from its first header when the columns were made). A grid bound from a data source before its window was made
// keeps its columns when it is made (Mono's grid binds again there, its generated columns made anew, so a grid bound and
// formatted on a tab not yet shown, Punto de Venta's quotes, showed every column by its field name, editable).
// Tab moves over the shown cells only, in display order: from a row's last shown cell to the next row's first, Shift+Tab
// back (Mono's grid steps to the next column by display index, hidden or not, so a Tab into a hidden column left no
// current cell, and a line grid that hides columns after its last shown one was left only by the mouse).
using System;
using System.Collections.Generic;
using System.Linq;
using System.Reflection;
using System.Reflection.Emit;
using System.Windows.Forms;
using HarmonyLib;

namespace MonoSerialEvents
{
    public static class GridColumns
    {
        private static bool registered;

        /// <summary>Patches DataGridViewColumnCollection, DataGridView and DataGridViewColumn.HeaderText once per process, on Mono only.</summary>
        public static void Register()
        {
            if (registered || Type.GetType("Mono.Runtime") == null)
                return;
            registered = true;
            var harmony = new Harmony(typeof(GridColumns).FullName);
            var named = new HarmonyMethod(typeof(GridColumns), nameof(Named));
            var type = typeof(DataGridViewColumnCollection);
            harmony.Patch(type.GetProperty("Item", new[] { typeof(string) }).GetGetMethod(), prefix: named);
            harmony.Patch(type.GetMethod(nameof(DataGridViewColumnCollection.Contains), new[] { typeof(string) }), prefix: named);
            harmony.Patch(type.GetMethod(nameof(DataGridViewColumnCollection.Remove), new[] { typeof(string) }), prefix: named);
            harmony.Patch(AccessTools.Method(typeof(DataGridView), "OnCellContentClick"), postfix: new HarmonyMethod(typeof(GridColumns), nameof(Ticked)));
            harmony.Patch(AccessTools.Method(typeof(DataGridView), nameof(DataGridView.DisplayedColumnCount)), prefix: new HarmonyMethod(typeof(GridColumns), nameof(Counted)));
            harmony.Patch(AccessTools.Method(typeof(DataGridView), "MoveCurrentCell"), transpiler: new HarmonyMethod(typeof(GridColumns), nameof(ShownWidths)));
            harmony.Patch(AccessTools.Method(typeof(DataGridView), "MoveCurrentCell"), transpiler: new HarmonyMethod(typeof(GridColumns), nameof(FrozenInView)));
            var frozen = new HarmonyMethod(typeof(GridColumns), nameof(FrozenFirst));
            foreach (var method in new[] { "OnPaint", "GetCellDisplayRectangle", "GetColumnDisplayRectangle", "HitTest" })
                harmony.Patch(AccessTools.Method(typeof(DataGridView), method), transpiler: frozen);
            harmony.Patch(AccessTools.Method(typeof(DataGridViewRow), "PaintCells"), transpiler: frozen);
            harmony.Patch(AccessTools.Method(typeof(DataGridView), "OnHScrollBarScroll"), prefix: new HarmonyMethod(typeof(GridColumns), nameof(Scrolled)));
            var sized = new HarmonyMethod(typeof(GridColumns), nameof(Sized));
            harmony.Patch(AccessTools.Method(typeof(DataGridView), "DoBinding"), postfix: sized);
            harmony.Patch(AccessTools.PropertySetter(typeof(DataGridViewColumn), nameof(DataGridViewColumn.HeaderText)), postfix: sized);
            harmony.Patch(AccessTools.Method(typeof(DataGridView), "OnHandleCreated"), transpiler: new HarmonyMethod(typeof(GridColumns), nameof(BoundOnce)));
            harmony.Patch(AccessTools.Method(typeof(DataGridView), "ProcessTabKey"), transpiler: new HarmonyMethod(typeof(GridColumns), nameof(ShownTabs)));
        }

        /// <summary>Tab counts and places the columns among the shown ones, in display order, as on Windows.</summary>
        private static IEnumerable<CodeInstruction> ShownTabs(IEnumerable<CodeInstruction> code) => code
            .MethodReplacer(AccessTools.Method(typeof(DataGridView), "ColumnIndexToDisplayIndex"), AccessTools.Method(typeof(GridColumns), nameof(ShownPlace)))
            .MethodReplacer(AccessTools.Method(typeof(DataGridView), "ColumnDisplayIndexToIndex"), AccessTools.Method(typeof(GridColumns), nameof(ShownAt)))
            .MethodReplacer(AccessTools.PropertyGetter(typeof(BaseCollection), nameof(BaseCollection.Count)), AccessTools.Method(typeof(GridColumns), nameof(ShownCount)));

        private static List<DataGridViewColumn> ShownColumns(DataGridView grid) =>
            grid.Columns.Cast<DataGridViewColumn>().Where(column => column.Visible).OrderBy(column => column.DisplayIndex).ToList();

        private static int ShownPlace(DataGridView grid, int index) => index < 0 ? index : ShownColumns(grid).IndexOf(grid.Columns[index]);

        private static int ShownAt(DataGridView grid, int place) => ShownColumns(grid)[place].Index;

        private static int ShownCount(BaseCollection columns) => columns.Cast<DataGridViewColumn>().Count(column => column.Visible);

        private static readonly MethodInfo ReBind = AccessTools.Method(typeof(DataGridView), "ReBind");

        /// <summary>When the grid's window is made, it binds only if no column is bound yet.</summary>
        private static IEnumerable<CodeInstruction> BoundOnce(IEnumerable<CodeInstruction> code) =>
            code.MethodReplacer(ReBind, AccessTools.Method(typeof(GridColumns), nameof(Bind)));

        private static void Bind(DataGridView grid)
        {
            if (!grid.Columns.Cast<DataGridViewColumn>().Any(column => column.IsDataBound))
                ReBind.Invoke(grid, null);
        }

        private static readonly MethodInfo Resize = AccessTools.Method(typeof(DataGridView), "AutoResizeColumnsInternal");

        private static void Sized(object __instance)
        {
            var grid = __instance as DataGridView ?? ((DataGridViewColumn)__instance).DataGridView;
            if (grid != null)
                Resize.Invoke(grid, null);
        }

        private static readonly MethodInfo DirtyStateChanged = AccessTools.Method(typeof(DataGridView), "OnCurrentCellDirtyStateChanged");
        private static readonly MethodInfo Scroll = AccessTools.Method(typeof(DataGridView), "OnScroll");

        private static void Named(DataGridViewColumnCollection __instance, ref string columnName)
        {
            foreach (DataGridViewColumn column in __instance)
            {
                if (string.Equals(column.Name, columnName, StringComparison.OrdinalIgnoreCase))
                {
                    columnName = column.Name;
                    return;
                }
            }
        }

        /// <summary>
        /// A click on a check box ticks it; the Windows grid then marks the cell dirty and raises
        /// CurrentCellDirtyStateChanged, which a handler uses to commit the tick and read the rows.
        /// </summary>
        private static void Ticked(DataGridView __instance, DataGridViewCellEventArgs e, ref bool ___isCurrentCellDirty)
        {
            if (__instance.CurrentCell is DataGridViewCheckBoxCell cell && !cell.ReadOnly && cell.ColumnIndex == e.ColumnIndex
                && cell.RowIndex == e.RowIndex && __instance.IsCurrentCellInEditMode)
            {
                ___isCurrentCellDirty = true;
                DirtyStateChanged.Invoke(__instance, new object[] { EventArgs.Empty });
                ___isCurrentCellDirty = false;
            }
        }

        /// <summary>A hidden column takes no room where the grid works out how far to scroll.</summary>
        private static IEnumerable<CodeInstruction> ShownWidths(IEnumerable<CodeInstruction> code) =>
            code.MethodReplacer(AccessTools.PropertyGetter(typeof(DataGridViewColumn), nameof(DataGridViewColumn.Width)), AccessTools.Method(typeof(GridColumns), nameof(Width)));

        private static int Width(DataGridViewColumn column) => column.Visible ? column.Width : 0;

        private static readonly AccessTools.FieldRef<DataGridView, int> FirstColumn = AccessTools.FieldRefAccess<DataGridView, int>("first_col_index");

        /// <summary>How many columns are frozen: those at or left of a Frozen one in display order, as on Windows.</summary>
        private static int FrozenCount(DataGridView grid) =>
            grid.Columns.Cast<DataGridViewColumn>().Where(column => column.Frozen).Select(column => column.DisplayIndex + 1).DefaultIfEmpty(0).Max();

        private static bool Frozen(DataGridViewColumn column) => column.DisplayIndex < FrozenCount(column.DataGridView);

        /// <summary>
        /// The grid paints and finds its columns from the first scrolled one; it goes from the left instead, passing
        /// over the scrolled ones that are not frozen, so the frozen columns stay in view at the left.
        /// </summary>
        private static IEnumerable<CodeInstruction> FrozenFirst(IEnumerable<CodeInstruction> code)
        {
            foreach (var instruction in code.MethodReplacer(AccessTools.PropertyGetter(typeof(DataGridViewBand), nameof(DataGridViewBand.Visible)), AccessTools.Method(typeof(GridColumns), nameof(Shown))))
            {
                if (instruction.LoadsField(AccessTools.Field(typeof(DataGridView), "first_col_index")))
                {
                    instruction.opcode = OpCodes.Call;
                    instruction.operand = AccessTools.Method(typeof(GridColumns), nameof(Leftmost));
                }
                yield return instruction;
            }
        }

        private static int Leftmost(DataGridView grid) => 0;

        private static bool Shown(DataGridViewBand band) =>
            band.Visible && !(band is DataGridViewColumn column && column.DisplayIndex < FirstColumn(column.DataGridView) && !Frozen(column));

        /// <summary>A frozen column is in view: moving to its cell scrolls nothing sideways.</summary>
        private static IEnumerable<CodeInstruction> FrozenInView(IEnumerable<CodeInstruction> code) =>
            code.MethodReplacer(AccessTools.Method(typeof(DataGridView), "ColumnIndexToDisplayIndex"), AccessTools.Method(typeof(GridColumns), nameof(Place)));

        private static int Place(DataGridView grid, int index) => Frozen(grid.Columns[index]) ? FirstColumn(grid) : grid.Columns[index].DisplayIndex;

        /// <summary>The grid's columns in display order, how many of them are frozen, and the room right of those.</summary>
        private static List<DataGridViewColumn> Ordered(DataGridView grid, VScrollBar bar, out int frozen, out int room)
        {
            var columns = grid.Columns.Cast<DataGridViewColumn>().OrderBy(column => column.DisplayIndex).ToList();
            frozen = FrozenCount(grid);
            room = grid.ClientSize.Width - (grid.RowHeadersVisible ? grid.RowHeadersWidth : 0) - (bar.Visible ? bar.Width : 0) - columns.Take(frozen).Sum(Width);
            return columns;
        }

        /// <summary>How many columns from the first scrolled one are in view (wholly, or also in part), the frozen ones keeping their room.</summary>
        private static bool Counted(DataGridView __instance, bool includePartialColumns, int ___first_col_index, VScrollBar ___verticalScrollBar, ref int __result)
        {
            var columns = Ordered(__instance, ___verticalScrollBar, out int frozen, out int room);
            int next = ___first_col_index;
            while (next < columns.Count && (next < frozen || (room -= Width(columns[next])) >= 0))
                next++;
            __result = next - ___first_col_index + (includePartialColumns && next < columns.Count ? 1 : 0);
            return false;
        }

        /// <summary>
        /// The scroll bar's offset, in pixels of the shown columns in display order after the frozen ones, gives the first
        /// column shown after them: the first whose left edge is at or past it, so that each step of the bar brings a
        /// column into view. The last columns that fit right of the frozen ones stay in view, and the bar's end shows them.
        /// </summary>
        private static bool Scrolled(DataGridView __instance, ScrollEventArgs e, ref int ___first_col_index, HScrollBar ___horizontalScrollBar, VScrollBar ___verticalScrollBar)
        {
            var columns = Ordered(__instance, ___verticalScrollBar, out int first, out int room);
            int rest = columns.Skip(first).Sum(Width);
            int offset = e.NewValue > ___horizontalScrollBar.Maximum - ___horizontalScrollBar.LargeChange ? int.MaxValue : e.NewValue;
            while (first < columns.Count - 1 && rest > room && offset > 0)
            {
                offset -= Width(columns[first]);
                rest -= Width(columns[first++]);
            }
            __instance.HorizontalScrollingOffset = e.NewValue;
            if (___first_col_index != first)
            {
                ___first_col_index = first;
                __instance.Invalidate();
                Scroll.Invoke(__instance, new object[] { e });
            }
            return false;
        }
    }
}
