namespace EvnoLia.RealTimeSupport.Rest.ResultModels
{
    /// <summary>
    /// The answer of every hub method: a success flag and, on failure, a message.
    /// </summary>
    public class RestResult
    {
        public bool IsSuccessful { get; set; }
        public string Message { get; set; }
    }
}
