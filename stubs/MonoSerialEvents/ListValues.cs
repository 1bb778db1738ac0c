// Stand-in for the key look-up of the Windows runtime's ListControl.SelectedValue: on a combo or list bound to
// a searchable list (a DataTable's view), Windows finds the row through the view's Find, which converts the
// value to the column's type, so SelectedValue = "2" selects the row whose int key is 2. Mono's compares the
// value with each row's by Equals and selects nothing. Register(), called once at start-up, patches the
// setter (Lib.Harmony) to convert the value to the column's type first, as the view does.
using System;
using System.ComponentModel;
using System.Globalization;
using System.Windows.Forms;
using HarmonyLib;

namespace MonoSerialEvents
{
    public static class ListValues
    {
        private static bool registered;

        /// <summary>Patches ListControl.SelectedValue once per process, on Mono only.</summary>
        public static void Register()
        {
            if (registered || Type.GetType("Mono.Runtime") == null)
                return;
            registered = true;
            new Harmony(typeof(ListValues).FullName).Patch(
                typeof(ListControl).GetProperty(nameof(ListControl.SelectedValue)).GetSetMethod(),
                prefix: new HarmonyMethod(typeof(ListValues), nameof(Converted)));
        }

        private static void Converted(ListControl __instance, CurrencyManager ___data_manager, ref object value)
        {
            if (!(___data_manager?.List is IBindingList list) || !list.SupportsSearching || !(value is IConvertible))
                return;
            PropertyDescriptor property = ___data_manager.GetItemProperties().Find(__instance.ValueMember, true);
            if (property == null || property.PropertyType == value.GetType() || !typeof(IConvertible).IsAssignableFrom(property.PropertyType))
                return;
            try
            {
                value = Convert.ChangeType(value, property.PropertyType, CultureInfo.CurrentCulture);
            }
            catch (Exception e) when (e is FormatException || e is InvalidCastException || e is OverflowException)
            {
            }
        }
    }
}
