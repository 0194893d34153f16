/*
 * Token returned by the issue and refresh calls, with its JSON names mapped by Newtonsoft
 * attributes. The null! initializers assume the deserializer fills both strings.
 */
using Newtonsoft.Json;
using System;

namespace EvnoLia.RealTimeSupport.Client.SignalR.Models
{
    public class GlobalTokenResponse
    {
        [JsonProperty("token_type")]
        public string TokenType { get; set; } = null!;
        [JsonProperty("access_token")]
        public string AccessToken { get; set; } = null!;
        [JsonProperty("validFrom")]
        public DateTime ValidFrom { get; set; }
        [JsonProperty("validTo")]
        public DateTime ValidTo { get; set; }
    }
}
