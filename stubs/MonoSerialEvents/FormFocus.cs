// Stand-in for the activation Windows gives when a modal dialog closes: the window that was active when it opened
// (a message box's owner) is activated again, and its active control, or the form itself, takes the keys. Mono's
// X11 driver leaves that to a window manager: without one (the program's X display) no window had the keyboard
// focus after a dialog closed, and every key was dropped until a click gave a control the focus (the parking kiosk,
// which has no field to click, read no ticket after a payment's message box). Register(), called once at start-up,
// patches ShowDialog (Lib.Harmony): when no form shown holds the focus after the dialog, the form shown that held it
// before, else the last form opened that can take it, gets it.
using System;
using System.Linq;
using System.Windows.Forms;
using HarmonyLib;

namespace MonoSerialEvents
{
    public static class FormFocus
    {
        private static bool registered;

        /// <summary>Patches Form.ShowDialog once per process, on Mono only.</summary>
        public static void Register()
        {
            if (registered || Type.GetType("Mono.Runtime") == null)
                return;
            registered = true;
            new Harmony(typeof(FormFocus).FullName).Patch(typeof(Form).GetMethod(nameof(Form.ShowDialog), new[] { typeof(IWin32Window) }),
                prefix: new HarmonyMethod(typeof(FormFocus), nameof(Showing)), postfix: new HarmonyMethod(typeof(FormFocus), nameof(Closed)));
        }

        private static Form Focused() => Application.OpenForms.Cast<Form>().FirstOrDefault(f => f.Visible && f.ContainsFocus);

        private static void Showing(out Form __state) => __state = Focused();

        private static void Closed(Form __state)
        {
            if (Focused() == null)
                (__state != null && __state.CanFocus ? __state : Application.OpenForms.Cast<Form>().LastOrDefault(f => f.CanFocus))?.Focus();
        }
    }
}
