/*
 * Maps parts of a document header to JSON fields of the same names: its identity (type, folio,
 * issue date kept as raw text), the receiver and the totals, with the tax rate as a decimal and
 * amounts as whole numbers. ParseStringConverter lets long fields accept numbers sent in quotes,
 * but only where settings or an attribute register it.
 */
using System;
using Newtonsoft.Json;

namespace ExternalClass.Haulmer
{
    public class IdDoc
    {
        [JsonProperty("TipoDTE")]
        public long TipoDte { get; set; }

        [JsonProperty("Folio")]
        public long Folio { get; set; }

        [JsonProperty("FchEmis")]
        public string FchEmis { get; set; }
    }

    public class Receptor
    {
        [JsonProperty("RUTRecep")]
        public string RutRecep { get; set; }

        [JsonProperty("RznSocRecep")]
        public string RznSocRecep { get; set; }

        [JsonProperty("GiroRecep")]
        public string GiroRecep { get; set; }

        [JsonProperty("DirRecep")]
        public string DirRecep { get; set; }

        [JsonProperty("CmnaRecep")]
        public string CmnaRecep { get; set; }
    }

    public class Totales
    {
        [JsonProperty("MntNeto")]
        public long MntNeto { get; set; }

        [JsonProperty("TasaIVA")]
        public decimal TasaIva { get; set; }

        [JsonProperty("IVA")]
        public long Iva { get; set; }

        [JsonProperty("MntTotal")]
        public long MntTotal { get; set; }
    }

    /// <summary>
    /// Reads a number that arrives as a JSON string ("4711") and writes it back as a string.
    /// </summary>
    public class ParseStringConverter : JsonConverter
    {
        /// <summary>
        /// Matches long and long? only, so decimal and string fields never pass through this
        /// converter.
        /// </summary>
        public override bool CanConvert(Type t) => t == typeof(long) || t == typeof(long?);

        public override object ReadJson(JsonReader reader, Type t, object existingValue, JsonSerializer serializer)
        {
            // A JSON null becomes null, which suits a long? field.
            if (reader.TokenType == JsonToken.Null) return null;
            var value = serializer.Deserialize<string>(reader);
            // "4711" gives 4711; text such as "12.5" or "" fails TryParse and ends in the
            // exception below.
            if (long.TryParse(value, out long l)) return l;
            throw new JsonSerializationException("Cannot unmarshal type long: " + value);
        }

        public override void WriteJson(JsonWriter writer, object untypedValue, JsonSerializer serializer)
        {
            // Writes 4711 as "4711", so the value keeps the quoted form it was read in.
            serializer.Serialize(writer, untypedValue.ToString());
        }
    }
}
