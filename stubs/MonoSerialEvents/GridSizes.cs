// Stand-in for the Windows runtime's DataGridView sizing its AllCells / DisplayedCells columns to the rows bound
// from a data source and to a header text set later: Mono's grid adds bound rows without its rows-added step and
// leaves the width when a header text changes, so such a column keeps the width it took from its first header
// when the columns were made. Register(), called once at start-up, patches the binding and the header text
// (Lib.Harmony) to size the grid's columns again, each by its own mode, as Windows does.
using System;
using System.Reflection;
using System.Windows.Forms;
using HarmonyLib;

namespace MonoSerialEvents
{
    public static class GridSizes
    {
        private static bool registered;

        /// <summary>Patches DataGridView's binding and DataGridViewColumn.HeaderText once per process, on Mono only.</summary>
        public static void Register()
        {
            if (registered || Type.GetType("Mono.Runtime") == null)
                return;
            registered = true;
            var harmony = new Harmony(typeof(GridSizes).FullName);
            var sized = new HarmonyMethod(typeof(GridSizes), nameof(Sized));
            harmony.Patch(AccessTools.Method(typeof(DataGridView), "DoBinding"), postfix: sized);
            harmony.Patch(AccessTools.PropertySetter(typeof(DataGridViewColumn), nameof(DataGridViewColumn.HeaderText)), postfix: sized);
        }

        private static readonly MethodInfo Resize = AccessTools.Method(typeof(DataGridView), "AutoResizeColumnsInternal");

        private static void Sized(object __instance)
        {
            var grid = __instance as DataGridView ?? ((DataGridViewColumn)__instance).DataGridView;
            if (grid != null)
                Resize.Invoke(grid, null);
        }
    }
}
