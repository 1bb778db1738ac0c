/*
 * Holds process-wide settings in one lazily created instance, reached through Instance because the
 * constructor is private. BaseUrl returns an explicitly set address when it is not blank, and
 * otherwise picks one of two built-in endpoints based on Environment. IsValid and
 * GetValidationError check the same four conditions in the same order. A caller can therefore test
 * first and then fetch the message for the first failing check.
 */
using System;

namespace ZalvoFen.Configuracion
{
    public sealed class KlapConfig
    {
        private const string UrlQa = "https://verticalqa.mcdesaqa.cl/sal/pos/integrators";
        private const string UrlProduction = "https://api.vertical.multicaja.cl/sal/pos/integrators";
        
        /// <summary>
        /// Lazy&lt;T&gt; in its default mode builds the instance once, on the first read of
        /// Instance, even when several threads read it at the same time.
        /// </summary>
        private static readonly Lazy<KlapConfig> _instance = new Lazy<KlapConfig>(() => new KlapConfig());
        private string _customBaseUrl;
        public static KlapConfig Instance => _instance.Value;
        public string BaseUrl
        {
            get
            {
                // Setting BaseUrl to null, empty or whitespace falls back to the environment-based
                // choice below.
                if (!string.IsNullOrWhiteSpace(_customBaseUrl))
                    return _customBaseUrl;
                
                // Environment 0 selects the QA endpoint, and any other value, such as 1 or -1,
                // selects production.
                return Environment == 0 ? UrlQa : UrlProduction;
            }
            set => _customBaseUrl = value;
        }
        public string Token { get; set; }
        public string SupplierKey { get; set; }
        public string ConnectionString { get; set; }
        public string CallbackEndpoint { get; set; }
        public string CallbackSecret { get; set; }
        public int Environment { get; set; } = 0;
        public int DefaultOrigin { get; set; } = 1;
        public int CallbackTimeoutMs { get; set; } = 120000;
        public int TracePollingIntervalMs { get; set; } = 3000;
        public int TraceMaxRetries { get; set; } = 10;
        public bool VerifySSL { get; set; } = true;
        public bool EnableLogging { get; set; } = true;
        public string LogPath { get; set; } = "Logs/klap_log.txt";
        private KlapConfig() { }
        public bool IsValid()
        {
            return !string.IsNullOrWhiteSpace(Token) &&
                   !string.IsNullOrWhiteSpace(SupplierKey) &&
                   !string.IsNullOrWhiteSpace(ConnectionString) &&
                   DefaultOrigin > 0;
        }
        public string GetValidationError()
        {
            if (string.IsNullOrWhiteSpace(Token)) return "Token no configurado";
            if (string.IsNullOrWhiteSpace(SupplierKey)) return "SupplierKey no configurado";
            if (string.IsNullOrWhiteSpace(ConnectionString)) return "ConnectionString no configurado";
            if (DefaultOrigin <= 0) return "DefaultOrigin inválido (debe ser > 0)";
            // Returns null only when every check passes, which is exactly when IsValid returns
            // true.
            return null;
        }
    }
}
