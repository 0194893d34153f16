/*
 * Retry policy with no attempt limit: each failure gets a random delay from zero up to, but not
 * including, three seconds.
 */
using Microsoft.AspNetCore.SignalR.Client;
using System;

namespace EvnoLia.RealTimeSupport.Client.SignalR.Policies
{
    public class InfiniteRandomRetryPolicy : IRetryPolicy
    {
        private readonly Random random = new();

        public TimeSpan? NextRetryDelay(RetryContext retryContext)
        {
            // A missing reason, or a message containing "401", stops retrying by returning null.
            if (retryContext.RetryReason is null)
            {
                return null;
            }

            if (IsUnauthorized(retryContext.RetryReason))
            {
                return null;
            }

            return TimeSpan.FromSeconds(this.random.NextDouble() * 3);
        }

        private bool IsUnauthorized(Exception exception)
        {
            return exception?.Message.Contains("401") == true;
        }
    }
}
