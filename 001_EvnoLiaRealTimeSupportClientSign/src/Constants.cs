/*
 * Default timings for the short-then-long retry policy: one second for early retries, ten seconds
 * afterwards, with five as the retry-count threshold.
 */
using System;

namespace EvnoLia.RealTimeSupport.Client.SignalR
{
    internal static class Constants
    {
        /// <summary>
        /// These readonly fields can read constants declared below them because const values are
        /// fixed at compile time, not by static initializer order.
        /// </summary>
        public static readonly TimeSpan ShortRetryDelay = TimeSpan.FromSeconds(SHORT_DELAY_SECONDS_DEFAULT);
        public static readonly TimeSpan LongRetryDelay = TimeSpan.FromSeconds(LONG_DELAY_SECONDS_DEFAULT);
        public static readonly int ShortDelayMaxRetries = SHORT_DELAY_MAX_RETRIES_DEFAULT;

        public const double SHORT_DELAY_SECONDS_DEFAULT = 1;
        public const double LONG_DELAY_SECONDS_DEFAULT = 10;
        public const int SHORT_DELAY_MAX_RETRIES_DEFAULT = 5;
    }
}
