// Stand-in for the key look-up of the Windows runtime's ListControl.SelectedValue: on a combo or list bound to
// a searchable list (a DataTable's view), Windows finds the row through the view's Find, which converts the
// value to the column's type, so SelectedValue = "2" selects the row whose int key is 2. Mono's compares the
// value with each row's by Equals and selects nothing. Register(), called once at start-up, patches the
// setter (Lib.Harmony) to convert the value to the column's type first, as the view does.
// It also shows an up-down box's value beside its arrows, as Windows does: Mono's box docks its text to fill the
// box, under the arrows, so a value aligned right (Clientes' Plazo Pago) was drawn under them and not seen (typing
// 30 after its unseen 0 saved 180). The patched constructor docks the arrows first, the text filling the rest.
// And the up-down's text box selects its text when it first takes the focus with no mouse button down, as Windows'
// text box does: Mono's up-down text box overrides OnGotFocus without TextBox's, which selects the text on the
// first focus since the text was set, so the caret stayed before the text (Clientes' Plazo Pago, focused by Enter
// on Forma de Pago, became 150 when 15 was typed before its 0). The patched OnGotFocus selects it there.
// And a date box that takes the focus with no part selected selects its first part, as Windows' does: Mono's
// selects one only on a click or an arrow key and drops the digits typed with none selected, so a date typed
// after Tab was lost (Cotizaciones Emitidas' Por Rango). The patched GotFocusHandler selects it; Right goes on.
using System;
using System.ComponentModel;
using System.Globalization;
using System.Reflection;
using System.Windows.Forms;
using HarmonyLib;

namespace MonoSerialEvents
{
    public static class ListValues
    {
        private static bool registered;

        /// <summary>Patches ListControl.SelectedValue, the UpDownBase constructor, its text box's OnGotFocus and DateTimePicker's GotFocusHandler once per process, on Mono only.</summary>
        public static void Register()
        {
            if (registered || Type.GetType("Mono.Runtime") == null)
                return;
            registered = true;
            var harmony = new Harmony(typeof(ListValues).FullName);
            harmony.Patch(typeof(ListControl).GetProperty(nameof(ListControl.SelectedValue)).GetSetMethod(),
                prefix: new HarmonyMethod(typeof(ListValues), nameof(Converted)));
            harmony.Patch(AccessTools.Constructor(typeof(UpDownBase)),
                postfix: new HarmonyMethod(typeof(ListValues), nameof(BesideArrows)));
            harmony.Patch(AccessTools.Method(AccessTools.Inner(typeof(UpDownBase), "UpDownTextBox"), "OnGotFocus"),
                postfix: new HarmonyMethod(typeof(ListValues), nameof(SelectedOnFocus)));
            harmony.Patch(AccessTools.Method(typeof(DateTimePicker), "GotFocusHandler"),
                postfix: new HarmonyMethod(typeof(ListValues), nameof(PartOnFocus)));
        }

        private static readonly MethodInfo selectedPart = AccessTools.Method(typeof(DateTimePicker), "GetSelectedPartIndex");
        private static readonly MethodInfo nextPart = AccessTools.Method(typeof(DateTimePicker), "SelectNextPart");

        private static void PartOnFocus(DateTimePicker __instance)
        {
            if (!__instance.ShowCheckBox && (int)selectedPart.Invoke(__instance, null) < 0)
                nextPart.Invoke(__instance, null);
        }

        private static void BesideArrows(Control ___spnSpinner) => ___spnSpinner.SendToBack();

        private static void SelectedOnFocus(TextBox __instance, ref bool ___has_been_focused)
        {
            if (!___has_been_focused && Control.MouseButtons == MouseButtons.None)
                __instance.SelectAll();
            ___has_been_focused = true;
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
