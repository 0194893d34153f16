/*
 * Tests for two reconnect retry policies and the UsePolicy extension. Each policy's NextRetryDelay
 * is fed a RetryContext from the Context helper and checked for the delay it returns, or for null,
 * which means stop retrying. UsePolicy is checked as a loop: it calls an action until it succeeds
 * and hands each failure to a callback along with the delay chosen for it. When that delay is
 * null, it rethrows the same exception instance after the callback has run.
 */
using System;
using System.Collections.Generic;
using System.Threading.Tasks;
using EvnoLia.RealTimeSupport.Client.SignalR.Extensions;
using EvnoLia.RealTimeSupport.Client.SignalR.Policies;
using Microsoft.AspNetCore.SignalR.Client;
using Xunit;

public class RetryPolicyTests
{
    /// <summary>
    /// Fills just the two RetryContext fields the policies read: how many retries came before and
    /// the exception that caused this one.
    /// </summary>
    private static RetryContext Context(int retries, Exception reason) => new RetryContext { PreviousRetryCount = retries, RetryReason = reason };

    [Fact]
    public void ShortThenLong_GivesShortDelaysThenLongAndStopsOnUnauthorizedOrNoReason()
    {
        // 1 s short delay, 10 s long delay, 5 short retries: counts 0 through 5 get 1 s and count
        // 6 gets 10 s.
        var policy = new ShortThenLongRetryPolicy(TimeSpan.FromSeconds(1), TimeSpan.FromSeconds(10), 5);
        Assert.Equal(TimeSpan.FromSeconds(1), policy.NextRetryDelay(Context(0, new Exception("down"))));
        Assert.Equal(TimeSpan.FromSeconds(1), policy.NextRetryDelay(Context(5, new Exception("down"))));
        Assert.Equal(TimeSpan.FromSeconds(10), policy.NextRetryDelay(Context(6, new Exception("down"))));
        // A reason whose message reports a 401 Unauthorized response gives null, so the connection
        // stops retrying.
        Assert.Null(policy.NextRetryDelay(Context(0, new Exception("Response status code: 401 (Unauthorized)"))));
        Assert.Null(policy.NextRetryDelay(Context(0, null)));
    }

    [Fact]
    public void InfiniteRandom_StaysUnderThreeSecondsAndStopsOnUnauthorized()
    {
        var policy = new InfiniteRandomRetryPolicy();
        for (var i = 0; i < 50; i++)
        {
            var delay = policy.NextRetryDelay(Context(i, new Exception("down")));
            // The upper bound is 3 s minus one tick, so every random delay must be strictly below
            // three seconds.
            Assert.InRange(delay.Value, TimeSpan.Zero, TimeSpan.FromSeconds(3) - TimeSpan.FromTicks(1));
        }
        Assert.Null(policy.NextRetryDelay(Context(0, new Exception("401"))));
    }

    [Fact]
    public async Task UsePolicy_RetriesUntilSuccessAndReportsEachFailure()
    {
        var calls = 0;
        var reported = new List<TimeSpan?>();
        // With one short retry, the three failures are reported with 1 ms, 1 ms and then the 2 ms
        // long delay.
        var policy = new ShortThenLongRetryPolicy(TimeSpan.FromMilliseconds(1), TimeSpan.FromMilliseconds(2), 1);
        await policy.UsePolicy(() =>
        {
            calls++;
            return calls < 4 ? throw new Exception("down") : Task.CompletedTask;
        }, (ex, delay) => { reported.Add(delay); return Task.CompletedTask; });

        Assert.Equal(4, calls);
        Assert.Equal(new TimeSpan?[] { TimeSpan.FromMilliseconds(1), TimeSpan.FromMilliseconds(1), TimeSpan.FromMilliseconds(2) }, reported);
    }

    [Fact]
    public async Task UsePolicy_NullDelayRethrowsTheOriginalAfterReportingIt()
    {
        var original = new InvalidOperationException("401 Unauthorized");
        Exception reported = null;
        // The default-constructed policy also returns null for a 401 message, so the callback sees
        // the exception with a null delay before it is rethrown.
        var thrown = await Assert.ThrowsAsync<InvalidOperationException>(() =>
            new ShortThenLongRetryPolicy().UsePolicy(() => throw original, (ex, delay) => { reported = delay == null ? ex : null; return Task.CompletedTask; }));
        // Same instance, not just same type: the original exception propagates unwrapped.
        Assert.Same(original, thrown);
        Assert.Same(original, reported);
    }
}
