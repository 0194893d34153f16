/*
 * Adds a payload and a Source string to a hub result.
 */
namespace EvnoLia.RealTimeSupport.Rest.ResultModels
{
    public class RestResult<T> : RestResult
    {
        public T Data { get; set; }
        public string Source { get; set; }
    }
}
