using System;
using Newtonsoft.Json;

namespace ExternalClass
{
    /// <summary>
    /// Reads the shops' enum texts ("Pending Payment", "on-hold", "En Tránsito") into the enum
    /// member of the same letters, and writes the member's name.
    /// </summary>
    public class EnumTextConverter : JsonConverter
    {
        public override bool CanConvert(Type objectType) => objectType.IsEnum;

        public override object ReadJson(JsonReader reader, Type objectType, object existingValue, JsonSerializer serializer)
        {
            string text = reader.Value.ToString().Replace(" ", "").Replace("-", "").Replace("_", "");
            return Enum.Parse(objectType, text, true);
        }

        public override void WriteJson(JsonWriter writer, object value, JsonSerializer serializer)
        {
            writer.WriteValue(value.ToString());
        }
    }
}
