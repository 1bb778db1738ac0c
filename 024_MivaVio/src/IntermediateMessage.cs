/*
 * Wraps a JSON payload and its signature, and reads the payload as a numeric code and text.
 */
using System;
using Newtonsoft.Json;

namespace MivaVio
{
    public class IntermediateMessage
    {
        public string JsonSerialized { get; set; }

        public string Sign { get; set; }

        public JsonData GetJsonData()
        {
            // Backslashes become double quotes and the property keeps the rewritten text, so
            // {\MessageCode\:1} parses as code 1.
            if(JsonSerialized.Contains("\\"))
            {
                JsonSerialized = JsonSerialized.Replace("\\", "\"");
            }
            return JsonConvert.DeserializeObject<JsonData>(JsonSerialized);
        }
    }

    public class JsonData
    {
        public int MessageCode { get; set; }

        public string MessageText { get; set; }
    }
}
