// Stand-in for DevComponents DotNetBar: ShellServices, the file type names and icons the Windows
// shell gives. Here a type is named after its extension and the icon is a blank placeholder.
using System.Drawing;
using System.IO;

namespace DevComponents.DotNetBar
{
    public static class ShellServices
    {
        /// <summary>"PDF File" for a.pdf, as Windows names types it has no program for; "File" without extension.</summary>
        public static string GetFileType(string fileName)
        {
            string extension = Path.GetExtension(fileName ?? "").TrimStart('.');
            return extension.Length == 0 ? "File" : extension.ToUpperInvariant() + " File";
        }

        public static Image GetFileImage(string fileName, bool largeIcon, bool linkOverlay)
        {
            int side = largeIcon ? 32 : 16;
            return new Bitmap(side, side);
        }
    }
}
