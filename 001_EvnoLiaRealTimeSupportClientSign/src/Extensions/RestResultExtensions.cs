/*
 * Converts REST result models into EvnoLia.Results results: success carries the data, failure
 * carries the message and, in the generic forms, the source. The class and struct constraints
 * split reference types into Result<T> and value types into ValueResult<T>.
 */
using Models = EvnoLia.RealTimeSupport.Client.SignalR.Models;
using Rest = EvnoLia.RealTimeSupport.Rest;

using Results = EvnoLia.Results;

namespace EvnoLia.RealTimeSupport.Client.SignalR.Extensions;

public static class RestResultExtensions
{
    /// <summary>
    /// The non-generic error keeps only the message; no source is passed on.
    /// </summary>
    public static Results.Result ToResult(this Rest.ResultModels.RestResult result)
    {
        return result.IsSuccessful
            ? Results.ResultFactory.Success()
            : Results.ResultFactory.Error(result.Message);
    }

    public static Results.Result<T> ToResult<T>(this Rest.ResultModels.RestResult<T> result) where T : class
    {
        return result.IsSuccessful
            ? Results.ResultFactory.Success(result.Data)
            : Results.ResultFactory.Error<T>(result.Message, result.Source);
    }

    public static Results.ValueResult<T> ToValueResult<T>(this Rest.ResultModels.RestResult<T> result) where T : struct
    {
        return result.IsSuccessful
            ? Results.ValueResultFactory.Success(result.Data)
            : Results.ValueResultFactory.Error<T>(result.Message, result.Source);
    }
}
