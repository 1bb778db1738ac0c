// Stand-in for Stimulsoft: the engine's configuration. The localization file translates the engine's own
// viewer and designer texts; the stand-in shows its plain texts as they are, so the file is not read.
namespace Stimulsoft.Report
{
    public static class StiConfig
    {
        public static void LoadLocalization(string path) { }
    }
}
