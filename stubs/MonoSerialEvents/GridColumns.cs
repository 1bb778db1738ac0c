// Stand-in for the case-insensitive column look-up by name of the Windows runtime's DataGridView:
// Mono's DataGridViewColumnCollection finds a column by name (indexer, Contains, Remove) only when the
// case matches, so Columns("estado") misses a column named ESTADO that Windows finds. Register(),
// called once at start-up, patches those three (Lib.Harmony) to look the name up as Windows does:
// the first column whose name matches ignoring case.
// It also gives every grid two more things the Windows grid does: a click on a check box marks the cell dirty and
// raises CurrentCellDirtyStateChanged (Mono's grid only ticks the box), and the horizontal scrolling counts only
// the shown columns, in display order (Mono's counts hidden columns' widths and maps the scroll bar by Index, so
// a grid with hidden columns scrolls sideways by itself and its view does not follow the scroll bar).
using System;
using System.Collections.Generic;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using HarmonyLib;

namespace MonoSerialEvents
{
    public static class GridColumns
    {
        private static bool registered;

        /// <summary>Patches DataGridViewColumnCollection once per process, on Mono only.</summary>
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
            var shown = new HarmonyMethod(typeof(GridColumns), nameof(ShownWidths));
            harmony.Patch(AccessTools.Method(typeof(DataGridView), nameof(DataGridView.DisplayedColumnCount)), transpiler: shown);
            harmony.Patch(AccessTools.Method(typeof(DataGridView), "MoveCurrentCell"), transpiler: shown);
            harmony.Patch(AccessTools.Method(typeof(DataGridView), "OnHScrollBarScroll"), prefix: new HarmonyMethod(typeof(GridColumns), nameof(Scrolled)));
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

        /// <summary>A hidden column takes no room where the grid counts which columns are shown or how far to scroll.</summary>
        private static IEnumerable<CodeInstruction> ShownWidths(IEnumerable<CodeInstruction> code) =>
            code.MethodReplacer(AccessTools.PropertyGetter(typeof(DataGridViewColumn), nameof(DataGridViewColumn.Width)), AccessTools.Method(typeof(GridColumns), nameof(Width)));

        private static int Width(DataGridViewColumn column) => column.Visible ? column.Width : 0;

        /// <summary>
        /// The scroll bar's offset, in pixels of the shown columns in display order, gives the first column shown: the
        /// first whose left edge is at or past it, so that each step of the bar brings a column into view. The last
        /// columns that fit stay in view, and the bar's end shows them.
        /// </summary>
        private static bool Scrolled(DataGridView __instance, ScrollEventArgs e, ref int ___first_col_index, HScrollBar ___horizontalScrollBar, VScrollBar ___verticalScrollBar)
        {
            var columns = __instance.Columns.Cast<DataGridViewColumn>().OrderBy(column => column.DisplayIndex).ToList();
            int room = __instance.ClientSize.Width - (__instance.RowHeadersVisible ? __instance.RowHeadersWidth : 0) - (___verticalScrollBar.Visible ? ___verticalScrollBar.Width : 0);
            int rest = columns.Sum(Width), first = 0;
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
