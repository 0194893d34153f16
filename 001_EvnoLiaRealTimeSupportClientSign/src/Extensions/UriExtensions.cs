/*
 * Returns a new Uri that copies the given one with only the scheme replaced, through UriBuilder;
 * the input Uri is unchanged.
 */
using System;

namespace EvnoLia.RealTimeSupport.Client.SignalR.Extensions
{
    public static class UriExtensions
    {
        public static Uri WithScheme(this Uri uri, string scheme)
        {
            var builder = new UriBuilder(uri)
            {
                Scheme = scheme
            };
            return builder.Uri;
        }
    }
}
