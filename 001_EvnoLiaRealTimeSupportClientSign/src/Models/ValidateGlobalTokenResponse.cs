/*
 * Holds the validity flag and expiry read from the JSON properties isValid and validTo, mapped
 * through Newtonsoft attributes.
 */
using Newtonsoft.Json;
using System;

namespace EvnoLia.RealTimeSupport.Client.SignalR.Models
{
    /// <summary>
    /// Answer of /token/validate.
    /// </summary>
    public class ValidateGlobalTokenResponse
    {
        [JsonProperty("isValid")]
        public bool IsValid { get; set; }
        [JsonProperty("validTo")]
        public DateTime ValidTo { get; set; }
    }
}
