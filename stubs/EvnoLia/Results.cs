// Stand-in for the maker's EvnoLia.Results library: a success flag with a message and data.
using System;

namespace EvnoLia.Results
{
    public class Result
    {
        public bool IsSuccessful { get; protected set; }
        public string Message { get; protected set; }
        public string Source { get; protected set; }

        internal Result(bool isSuccessful, string message, string source)
        {
            IsSuccessful = isSuccessful;
            Message = message;
            Source = source;
        }

        public void ThrowIfUnsuccessful()
        {
            if (!IsSuccessful)
            {
                throw new InvalidOperationException(string.IsNullOrEmpty(Source) ? Message : $"{Source}: {Message}");
            }
        }
    }

    public class Result<T> : Result
    {
        public T Data { get; }

        internal Result(bool isSuccessful, T data, string message, string source) : base(isSuccessful, message, source)
        {
            Data = data;
        }
    }

    public class ValueResult<T> : Result<T> where T : struct
    {
        internal ValueResult(bool isSuccessful, T data, string message, string source) : base(isSuccessful, data, message, source)
        {
        }
    }

    public static class ResultFactory
    {
        public static Result Success() => new Result(true, null, null);
        public static Result Error(string message) => new Result(false, message, null);
        public static Result<T> Success<T>(T data) => new Result<T>(true, data, null, null);
        public static Result<T> Error<T>(string message, string source = null) => new Result<T>(false, default, message, source);
    }

    public static class ValueResultFactory
    {
        public static ValueResult<T> Success<T>(T data) where T : struct => new ValueResult<T>(true, data, null, null);
        public static ValueResult<T> Error<T>(string message, string source = null) where T : struct => new ValueResult<T>(false, default, message, source);
    }
}
