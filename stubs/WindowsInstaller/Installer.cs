// Stand-in for the Windows Installer automation object (ProgID WindowsInstaller.Installer), the
// members 020's MdlVariables.ElraRaInstalled calls. It lists the products recorded in the
// registry (under Mono: the files of ~/.mono/registry) at
// HKEY_CURRENT_USER\Software\Microsoft\Installer\Products\<product code>, each key holding the
// values ProductName and VersionString. A program's installation or start records itself there.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using System.Reflection;
using System.Runtime.InteropServices;
using HarmonyLib;
using Microsoft.Win32;

namespace WindowsInstaller
{
    [ProgId("WindowsInstaller.Installer")]
    public class Installer
    {
        internal const string ProductsKey = @"Software\Microsoft\Installer\Products";

        private static bool registered;

        /// <summary>The product codes recorded here.</summary>
        public StringList Products
        {
            get
            {
                using (var key = Registry.CurrentUser.OpenSubKey(ProductsKey))
                    return new StringList(key?.GetSubKeyNames() ?? new string[0]);
            }
        }

        /// <summary>A property of a recorded product, such as ProductName or VersionString.</summary>
        public string ProductInfo(string Product, string Attribute)
        {
            using (var key = Registry.CurrentUser.OpenSubKey(ProductsKey + "\\" + Product))
            {
                if (key == null)
                    throw new ArgumentException("Unknown product " + Product, nameof(Product));
                return key.GetValue(Attribute) as string ?? "";
            }
        }

        /// <summary>
        /// Lets Type.GetTypeFromProgID find the classes of this assembly by their ProgId, as their
        /// registration does on Windows. Mono has no ProgID look-up of its own (it throws
        /// NotImplementedException), so the method is patched once per process.
        /// </summary>
        public static void Register()
        {
            if (registered || Type.GetType("Mono.Runtime") == null)
                return;
            registered = true;
            var prefix = new HarmonyMethod(typeof(Installer).GetMethod(nameof(FindProgId), BindingFlags.NonPublic | BindingFlags.Static));
            var harmony = new Harmony(typeof(Installer).FullName);
            foreach (var method in typeof(Type).GetMethods().Where(m => m.Name == nameof(Type.GetTypeFromProgID)))
                harmony.Patch(method, prefix);
        }

        private static bool FindProgId(string progID, ref Type __result)
        {
            __result = typeof(Installer).Assembly.GetTypes().FirstOrDefault(t =>
                string.Equals(t.GetCustomAttribute<ProgIdAttribute>()?.Value, progID, StringComparison.OrdinalIgnoreCase));
            return __result == null;
        }
    }

    public class StringList : IEnumerable
    {
        private readonly List<string> items;

        internal StringList(IEnumerable<string> items)
        {
            this.items = items.ToList();
        }

        public IEnumerator GetEnumerator() => items.GetEnumerator();
    }
}
