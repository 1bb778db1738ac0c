/*
 * Reads a JSON electronic document into a Dte graph: a header with identification, issuer,
 * receiver and totals, plus an array of Detalle item lines. FromJson is the only entry point and
 * always uses Converter.Settings. Two issuer fields are decoded through ParseStringConverter
 * instead of the default number handling.
 */
using Newtonsoft.Json;

namespace ExternalClass.Haulmer
{

    public class Dte
    {
        [JsonProperty("Encabezado")]
        public Encabezado Encabezado { get; set; }

        [JsonProperty("Detalle")]
        public Detalle[] Detalle { get; set; }

        /// <summary>
        /// If "Detalle" or "Encabezado" is absent from the input, the matching property stays null,
        /// so callers must check before indexing.
        /// </summary>
        public static Dte FromJson(string json) => JsonConvert.DeserializeObject<Dte>(json, ExternalClass.Haulmer.Converter.Settings);
    }

    public class Detalle
    {
        [JsonProperty("NroLinDet")]
        public long NroLinDet { get; set; }

        [JsonProperty("NmbItem")]
        public string NmbItem { get; set; }

        /// <summary>
        /// Quantity, unit price and line amount are whole numbers (long); a JSON value with a
        /// fractional part will not fit these fields as they stand.
        /// </summary>
        [JsonProperty("QtyItem")]
        public long QtyItem { get; set; }

        [JsonProperty("PrcItem")]
        public long PrcItem { get; set; }

        [JsonProperty("MontoItem")]
        public long MontoItem { get; set; }
    }

    public class Encabezado
    {
        [JsonProperty("IdDoc")]
        public IdDoc IdDoc { get; set; }

        [JsonProperty("Emisor")]
        public Emisor Emisor { get; set; }

        [JsonProperty("Receptor")]
        public Receptor Receptor { get; set; }

        [JsonProperty("Totales")]
        public Totales Totales { get; set; }
    }

    public class Emisor
    {
        [JsonProperty("RUTEmisor")]
        public string RutEmisor { get; set; }

        [JsonProperty("RznSoc")]
        public string RznSoc { get; set; }

        [JsonProperty("GiroEmis")]
        public string GiroEmis { get; set; }

        /// <summary>
        /// Acteco and CdgSiiSucur are long properties read through ParseStringConverter rather than
        /// read directly as JSON integers.
        /// </summary>
        [JsonConverter(typeof(ParseStringConverter))]
        [JsonProperty("Acteco")]
        public long Acteco { get; set; }

        [JsonProperty("DirOrigen")]
        public string DirOrigen { get; set; }

        [JsonProperty("CmnaOrigen")]
        public string CmnaOrigen { get; set; }

        [JsonProperty("Telefono")]
        public string Telefono { get; set; }

        [JsonConverter(typeof(ParseStringConverter))]
        [JsonProperty("CdgSIISucur")]
        public long CdgSiiSucur { get; set; }
    }


    public static class Converter
    {
        /// <summary>
        /// Ignore makes keys such as "$type" or "$id" ordinary properties, and None keeps date-like
        /// strings as strings unless the target member is a DateTime, where the ISO converter reads
        /// them as UTC when they carry no offset.
        /// </summary>
        public static readonly JsonSerializerSettings Settings = new JsonSerializerSettings
        {
            MetadataPropertyHandling = MetadataPropertyHandling.Ignore,
            DateParseHandling = DateParseHandling.None,
            Converters =
            {
                new Newtonsoft.Json.Converters.IsoDateTimeConverter { DateTimeStyles = System.Globalization.DateTimeStyles.AssumeUniversal }
            },
        };
    }


}
