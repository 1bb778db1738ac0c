// Stand-in for what Windows' Form.Dispose(false) does when a form is collected undisposed (its finalizer): nothing
// with its owner or the forms it owns. Mono's detaches them there too (Owner = null on each), and when the form was in
// its owner's list that lays the owner out (Form.RemoveOwnedForm -> PerformLayout) on the finalizer thread, with the
// controls' fonts already finalized: GDI+ InvalidParameter, unhandled there, and the program ended. The folio boxes
// and most dialogs are made with New, shown with ShowDialog() and never disposed, and a message box shown while one
// is open (Folio se encuentra en Uso) is owned by it (Mono's modal loop answers the dialog as the main form), so the
// collection of the two, at any time later, ended the program. Register(), called once at start-up, patches
// Form.Dispose(bool) (Lib.Harmony): with disposing false Mono's form teardown is skipped (it only detaches forms
// collected together, or an owner that never listed the form, and marks it disposed); Dispose(true) keeps Mono's.
using System;
using System.Windows.Forms;
using HarmonyLib;

namespace MonoSerialEvents
{
    public static class FormFinalizer
    {
        private static bool registered;

        /// <summary>Patches Form.Dispose(bool) once per process, on Mono only.</summary>
        public static void Register()
        {
            if (registered || Type.GetType("Mono.Runtime") == null)
                return;
            registered = true;
            new Harmony(typeof(FormFinalizer).FullName).Patch(AccessTools.Method(typeof(Form), "Dispose", new[] { typeof(bool) }),
                prefix: new HarmonyMethod(typeof(FormFinalizer), nameof(Disposing)));
        }

        private static bool Disposing(bool disposing) => disposing;
    }
}
