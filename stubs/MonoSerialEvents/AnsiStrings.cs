// Stand-in for Windows' Marshal.StringToCoTaskMemAnsi: the string in the system's ANSI code page (1252 on a Chilean
// system), one byte a character, NUL-terminated. Mono's gives UTF-8, two bytes for "°", so ClsUtilpvt.PrintRaw, which
// writes as many bytes as the string has characters, sent the receipt printer "Â°" and left the last bytes of each
// job out (the paper cut without its parameter). Register(), called once at start-up, patches it (Lib.Harmony).
using System;
using System.Globalization;
using System.Runtime.InteropServices;
using System.Text;
using HarmonyLib;

namespace MonoSerialEvents
{
    public static class AnsiStrings
    {
        private static bool registered;

        /// <summary>Patches Marshal.StringToCoTaskMemAnsi once per process, on Mono only.</summary>
        public static void Register()
        {
            if (registered || Type.GetType("Mono.Runtime") == null)
                return;
            registered = true;
            new Harmony(typeof(AnsiStrings).FullName).Patch(AccessTools.Method(typeof(Marshal), nameof(Marshal.StringToCoTaskMemAnsi)),
                prefix: new HarmonyMethod(typeof(AnsiStrings), nameof(Ansi)));
        }

        private static bool Ansi(string s, ref IntPtr __result)
        {
            if (s == null)
                return true;
            byte[] bytes = Encoding.GetEncoding(CultureInfo.InstalledUICulture.TextInfo.ANSICodePage).GetBytes(s + "\0");
            __result = Marshal.AllocCoTaskMem(bytes.Length);
            Marshal.Copy(bytes, 0, __result, bytes.Length);
            return false;
        }
    }
}
