// Stand-in for the activation Windows gives when a modal dialog closes: the window that was active when it opened
// (a message box's owner) is activated again, and its active control, or the form itself, takes the keys. Mono's
// X11 driver leaves that to a window manager: without one (the program's X display) no window had the keyboard
// focus after a dialog closed, and every key was dropped until a click gave a control the focus (the parking kiosk,
// which has no field to click, read no ticket after a payment's message box). Register(), called once at start-up,
// patches ShowDialog (Lib.Harmony): when no form shown holds the focus after the dialog, the form shown that held it
// before, else the last form opened that can take it, gets it.
// It also stands in for Windows' CanFocus, which asks whether the native window and its parents are shown: false
// during a form's Load (a Focus() there does nothing; the first control in tab order takes the keys once the form
// shows) and for a control on no shown window. Mono's asks only the managed Visible flags, true in both cases: the
// folio boxes' Focus() on Cancelar in their Load made Enter cancel, and the kiosk voucher view's loop, focusing its
// text box after the view left the kiosk, took the keys from every other window. Patched getter: the control must
// also be on a top-level window, each form on the way up past its Load.
// It stands in, too, for the foreground window that Windows' SendKeys types into (its focused control takes the keys):
// Mono's sends them to the window XplatUI.GetActive() answers, the window manager's active one or the X input
// focus's, none here, and its X11 driver drops keys sent to no window (Enter sent as {TAB} did not move Clientes'
// fields on; "." sent as "," left a line discount without its comma). Patched X11 SendInput: keys sent to no window
// go to the shown form that holds the focus, whose queue hands them to its focused control, as on Windows.
using System;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using HarmonyLib;

namespace MonoSerialEvents
{
    public static class FormFocus
    {
        private static bool registered;

        /// <summary>Patches Form.ShowDialog, Control.CanFocus and the X11 driver's SendInput once per process, on Mono only.</summary>
        public static void Register()
        {
            if (registered || Type.GetType("Mono.Runtime") == null)
                return;
            registered = true;
            var harmony = new Harmony(typeof(FormFocus).FullName);
            harmony.Patch(typeof(Form).GetMethod(nameof(Form.ShowDialog), new[] { typeof(IWin32Window) }),
                prefix: new HarmonyMethod(typeof(FormFocus), nameof(Showing)), postfix: new HarmonyMethod(typeof(FormFocus), nameof(Closed)));
            harmony.Patch(AccessTools.PropertyGetter(typeof(Control), nameof(Control.CanFocus)),
                postfix: new HarmonyMethod(typeof(FormFocus), nameof(OnShownWindow)));
            harmony.Patch(AccessTools.Method(AccessTools.TypeByName("System.Windows.Forms.XplatUIX11"), "SendInput"),
                prefix: new HarmonyMethod(typeof(FormFocus), nameof(ToFocusedForm)));
        }

        private static readonly PropertyInfo loaded = typeof(Form).GetProperty("IsLoaded", BindingFlags.Instance | BindingFlags.NonPublic);

        private static void OnShownWindow(Control __instance, ref bool __result)
        {
            for (var c = __instance; __result && c != null; c = c.Parent)
                __result = !(c is Form f) || (bool)loaded.GetValue(f);
            __result = __result && __instance.TopLevelControl != null;
        }

        private static Form Focused() => Application.OpenForms.Cast<Form>().FirstOrDefault(f => f.Visible && f.ContainsFocus);

        private static void ToFocusedForm(ref IntPtr handle) => handle = handle != IntPtr.Zero ? handle : Focused()?.Handle ?? IntPtr.Zero;

        private static void Showing(out Form __state) => __state = Focused();

        private static void Closed(Form __state)
        {
            if (Focused() == null)
                (__state != null && __state.CanFocus ? __state : Application.OpenForms.Cast<Form>().LastOrDefault(f => f.CanFocus))?.Focus();
        }
    }
}
