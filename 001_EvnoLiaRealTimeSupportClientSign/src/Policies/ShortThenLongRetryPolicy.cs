/*
 * Retry policy with no attempt limit that waits a short delay for early retries and a long delay
 * afterwards. It stops only when the reason is missing or the failure is unauthorized.
 */
using System;
using Microsoft.AspNetCore.SignalR.Client;
using EvnoLia.RealTimeSupport.Client.SignalR;

namespace EvnoLia.RealTimeSupport.Client.SignalR.Policies
{
    public class ShortThenLongRetryPolicy : IRetryPolicy
    {
        private readonly TimeSpan shortDelay;
        private readonly TimeSpan longDelay;
        private readonly int shortDelayMaxRetries;
        public ShortThenLongRetryPolicy(TimeSpan shortDelay, TimeSpan longDelay, int shortDelayMaxRetries)
        {
            this.shortDelay = shortDelay;
            this.longDelay = longDelay;
            this.shortDelayMaxRetries = shortDelayMaxRetries;
        }
        /// <summary>
        /// The defaults come from Constants: one second, ten seconds, and a threshold of five.
        /// </summary>
        public ShortThenLongRetryPolicy():this(Constants.ShortRetryDelay, Constants.LongRetryDelay, Constants.ShortDelayMaxRetries)
        {
        }

        public TimeSpan? NextRetryDelay(RetryContext retryContext)
        {
            if (retryContext.RetryReason is null)
            {
                return null;
            }

            if (IsUnauthorized(retryContext.RetryReason))
            {
                return null;
            }

            // The comparison is strictly greater. With the defaults, previous counts 0 through 5
            // get one second, so there are six short waits, and count 6 onward gets ten seconds.
            return retryContext.PreviousRetryCount > shortDelayMaxRetries ? longDelay : shortDelay;
        }

        /// <summary>
        /// Any exception whose message contains "401" counts as unauthorized; a null exception
        /// gives false.
        /// </summary>
        public bool IsUnauthorized(Exception exception)
        {
            return exception?.Message.Contains("401") == true;
        }
    }
}
