/*
 * Turns JSON text into typed objects with Json.NET, using one shared settings instance that
 * resolves property names as camelCase.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Serialization;

namespace Galnelia.WSBackup.Cliente
{
    internal static class JsonHelper
    {
        /// <summary>
        /// Created once and reused by every call to FromJson.
        /// </summary>
        private static JsonSerializerSettings jsonSettings = new JsonSerializerSettings()
        {
            ContractResolver = new CamelCasePropertyNamesContractResolver()
        };

        public static T FromJson<T>(string json)
        {
            return JsonConvert.DeserializeObject<T>(json, jsonSettings);
        }
    }
}
