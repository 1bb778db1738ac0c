// Stand-in for the icon Windows shows for a file (Icon.ExtractAssociatedIcon): Mono's version throws for
// every file it is given (a program, a script). Register(), called once at start-up, patches it
// (Lib.Harmony) so that, when Mono fails on a file that exists, the call gives the generic application
// icon, which is what Windows shows for a program without an icon of its own. A missing file still
// throws, as on Windows.
using System;
using System.Drawing;
using System.IO;
using HarmonyLib;

namespace MonoIcons
{
    public static class AssociatedIcons
    {
        private static bool registered;

        /// <summary>Patches Icon.ExtractAssociatedIcon once per process, on Mono only.</summary>
        public static void Register()
        {
            if (registered || Type.GetType("Mono.Runtime") == null)
                return;
            registered = true;
            new Harmony(typeof(AssociatedIcons).FullName).Patch(
                typeof(Icon).GetMethod(nameof(Icon.ExtractAssociatedIcon), new[] { typeof(string) }),
                finalizer: new HarmonyMethod(typeof(AssociatedIcons), nameof(Failed)));
        }

        private static Exception Failed(Exception __exception, string filePath, ref Icon __result)
        {
            if (__exception == null || !File.Exists(filePath))
                return __exception;
            __result = (Icon)SystemIcons.Application.Clone();
            return null;
        }
    }
}
