// Stand-in for DevComponents DotNetBar: texts may carry the library's markup (<b>, <font ...>,
// <br/>); the stand-in's plain WinForms controls show them without the tags.
using System.Net;
using System.Text.RegularExpressions;

namespace DevComponents.DotNetBar
{
    internal static class Markup
    {
        private static readonly Regex LineBreak = new Regex(@"<br\s*/?>", RegexOptions.IgnoreCase);
        private static readonly Regex Tag = new Regex(@"</?(b|i|u|font|div|span|a|p|expand|strike|symbol|h[1-6])\b[^>]*>", RegexOptions.IgnoreCase);

        /// <summary>The text with line breaks kept and all other tags left out.</summary>
        internal static string Plain(string text)
        {
            if (string.IsNullOrEmpty(text) || text.IndexOf('<') < 0) return text ?? "";
            return WebUtility.HtmlDecode(Tag.Replace(LineBreak.Replace(text, "\n"), ""));
        }
    }
}
