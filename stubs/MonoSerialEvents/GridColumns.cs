// Stand-in for the case-insensitive column look-up by name of the Windows runtime's DataGridView:
// Mono's DataGridViewColumnCollection finds a column by name (indexer, Contains, Remove) only when the
// case matches, so Columns("estado") misses a column named ESTADO that Windows finds. Register(),
// called once at start-up, patches those three (Lib.Harmony) to look the name up as Windows does:
// the first column whose name matches ignoring case.
using System;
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
        }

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
    }
}
