/*
 * Orders log severities from Debug (0) up to Error (3) by their default enum values.
 */
using System.Runtime.CompilerServices;

namespace ZalvoFen.Utilidades
{
    public enum LogLevel
    {
        Debug,
        Info,
        Warning,
        Error
    }
}
