// Stand-in for three keyboard rules of Windows that Mono's differ from. A control disabled while it holds the focus
// passes it to the next control of its container (Windows' Enabled setter); Mono's asks the control itself for a
// next control, a text box has none, and the disabled box kept the focus and took the keys (Clientes' RUT, disabled
// after an F4 pick, was changed by the keys typed next and saved as a second client). And Enter in a box of a form
// with an AcceptButton clicks it, the box validated, with the focus left in the box (Windows' Form.ProcessDialogKey
// and Button.PerformClick); Mono's makes the button the active control first, so when Aceptar left the dialog open
// (an empty code in the list-number box) the focus stayed on Aceptar and the code typed next was lost. And a letter
// that names no button of a message box does nothing; Mono's MessageBoxForm.ProcessDialogChar reads "I" (Ignore) off
// its third button, which its four-button array holds empty on a box with fewer, and the NullReferenceException ended
// the program (an OK box of Alerta_Msgbox with "I" typed on it).
// Register(), called once at start-up, patches the Enabled setter, Form.ProcessDialogKey and MessageBoxForm's
// ProcessDialogChar (Lib.Harmony); Enter on a button of the form, and every other key, keep Mono's path.
using System;
using System.Reflection;
using System.Windows.Forms;
using HarmonyLib;

namespace MonoSerialEvents
{
    public static class FormKeys
    {
        private static bool registered;

        /// <summary>Patches Control.Enabled, Form.ProcessDialogKey and MessageBoxForm.ProcessDialogChar once per process, on Mono only.</summary>
        public static void Register()
        {
            if (registered || Type.GetType("Mono.Runtime") == null)
                return;
            registered = true;
            var harmony = new Harmony(typeof(FormKeys).FullName);
            harmony.Patch(AccessTools.PropertySetter(typeof(Control), nameof(Control.Enabled)),
                postfix: new HarmonyMethod(typeof(FormKeys), nameof(PassFocus)));
            harmony.Patch(AccessTools.Method(typeof(Form), "ProcessDialogKey"),
                prefix: new HarmonyMethod(typeof(FormKeys), nameof(Accept)));
            harmony.Patch(AccessTools.Method(AccessTools.Inner(typeof(MessageBox), "MessageBoxForm"), "ProcessDialogChar"),
                prefix: new HarmonyMethod(typeof(FormKeys), nameof(NoIgnore)));
        }

        private static bool NoIgnore(Button[] ___buttons, char charCode) => char.ToUpperInvariant(charCode) != 'I' || ___buttons[2] != null;

        private static void PassFocus(Control __instance, bool value)
        {
            if (!value && __instance.ContainsFocus)
                (__instance.Parent?.GetContainerControl() as Control)?.SelectNextControl(__instance, true, true, true, true);
        }

        private static readonly MethodInfo focus = AccessTools.Method(typeof(Form).Assembly.GetType("System.Windows.Forms.XplatUI"), "GetFocus");
        private static readonly MethodInfo validate = AccessTools.Method(typeof(ContainerControl), "ValidateControl");

        private static bool Accept(Form __instance, Keys keyData, ref bool __result)
        {
            var focused = Control.FromHandle((IntPtr)focus.Invoke(null, null));
            if (keyData != Keys.Enter || !(__instance.AcceptButton is Control accept) || focused is IButtonControl && focused.FindForm() == __instance)
                return true;
            if (focused == null || !focused.CausesValidation || !accept.CausesValidation || (bool)validate.Invoke(__instance, new object[] { focused }))
                __instance.AcceptButton.PerformClick();
            __result = true;
            return false;
        }
    }
}
