/*
 * Runs an async operation under a SignalR IRetryPolicy outside a hub connection. Each failure is
 * retried after the delay the policy returns, until the operation succeeds or the policy returns
 * null, at which point the last exception is rethrown.
 */
using Microsoft.AspNetCore.SignalR.Client;
using System;
using System.Threading.Tasks;

namespace EvnoLia.RealTimeSupport.Client.SignalR.Extensions
{
    public static class IRetryPolicyExtensions
    {

        public static async Task UsePolicy(this IRetryPolicy retryPolicy, Func<Task> taskFactory, Func<Exception, TimeSpan?, Task>? reportError = null)
        {
            var retries = 0;
            DateTime? firstRetryTimestamp = null;

            while (true)
            {
                try
                {
                    await taskFactory();
                    break;
                }
                catch (Exception exception)
                {
                    // The clock starts at the first failure, so the first RetryContext reports
                    // zero elapsed time and zero previous retries.
                    firstRetryTimestamp ??= DateTime.UtcNow;

                    var elapsedTime = DateTime.UtcNow - firstRetryTimestamp.Value;
                    RetryContext context = ConstructRetryContext(retries, elapsedTime, exception);
                    TimeSpan? rawDelay = retryPolicy.NextRetryDelay(context);

                    if (reportError != null)
                    {
                        // The callback sees every failure, including the last one, whose delay is
                        // null. An exception thrown by the callback escapes the loop.
                        await reportError(exception, rawDelay);
                    }

                    if (rawDelay == null)
                    {
                        // A bare throw rethrows the original exception with its stack trace
                        // intact.
                        throw;
                    }

                    await Task.Delay(rawDelay.Value);
                    // Counted only after a wait, so PreviousRetryCount equals the number of
                    // retries already waited for.
                    retries++;
                }
            }
        }
        private static RetryContext ConstructRetryContext(int retries, TimeSpan elapsedTime, Exception exception)
        {
            return new RetryContext
            {
                ElapsedTime = elapsedTime,
                PreviousRetryCount = retries,
                RetryReason = exception,
            };
        }
    }
}
