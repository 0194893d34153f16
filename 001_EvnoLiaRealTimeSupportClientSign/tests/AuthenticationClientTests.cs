/*
 * Checks how AuthenticationClient calls the token service. Each test runs one client call against
 * a local HTTP listener that answers exactly one request. The test then inspects the method, path,
 * body and Authorization header the client sent, and the result it got back. A 200 answer carries
 * a fixed bearer token, and any other status carries plain text.
 */
using System;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Net.Sockets;
using System.Threading.Tasks;
using EvnoLia.Net.Http.Models;
using EvnoLia.RealTimeSupport.Client.SignalR.Concrete;
using EvnoLia.RealTimeSupport.Client.SignalR.Models;
using Xunit;

public class AuthenticationClientTests
{
    /// <summary>
    /// validTo is one hour after validFrom, and the first test expects it back as 01:00 UTC.
    /// </summary>
    private const string TokenJson = "{\"token_type\":\"Bearer\",\"access_token\":\"abc\",\"validFrom\":\"2026-01-01T00:00:00Z\",\"validTo\":\"2026-01-01T01:00:00Z\"}";

    /// <summary>
    /// Answers one request on a local listener and reports its method, path, body and authorization.
    /// </summary>
    private static async Task<(string Method, string Path, string Body, string Authorization, T Result)> Exchange<T>(int status, Func<string, Task<T>> call)
    {
        // Binding a TcpListener to port 0 lets the operating system pick a free port. It is
        // released at once so that HttpListener can take it.
        var listener = new TcpListener(IPAddress.Loopback, 0);
        listener.Start();
        var port = ((IPEndPoint)listener.LocalEndpoint).Port;
        listener.Stop();
        using var http = new HttpListener();
        http.Prefixes.Add($"http://127.0.0.1:{port}/");
        http.Start();
        // GetContextAsync starts before the client call so the request is not missed. The call's
        // task is awaited only after the response has been written and closed, because the client
        // waits for that response.
        var contextTask = http.GetContextAsync();
        var callTask = call($"http://127.0.0.1:{port}");
        var context = await contextTask;
        var body = await new StreamReader(context.Request.InputStream).ReadToEndAsync();
        context.Response.StatusCode = status;
        using (var writer = new StreamWriter(context.Response.OutputStream))
        {
            await writer.WriteAsync(status == 200 ? TokenJson : "wrong credentials");
        }
        context.Response.Close();
        return (context.Request.HttpMethod, context.Request.Url.AbsolutePath, body, context.Request.Headers["Authorization"], await callTask);
    }

    [Fact]
    public async Task TeamGoesToTokenAndReadsTheToken()
    {
        var client = new AuthenticationClient(new HttpClient());
        var seen = await Exchange(200, uri => client.RequestTokenAsync(uri, new TokenRequest { Team = "team", ServerURL = "http://ws", Username = "u", Password = "p" }));
        Assert.Equal(("POST", "/token"), (seen.Method, seen.Path));
        Assert.Contains("\"Team\":\"team\"", seen.Body);
        Assert.Equal("abc", seen.Result.ResolveOrThrow().AccessToken);
        // ValidTo is converted to UTC so the check holds in any local time zone.
        Assert.Equal(new DateTime(2026, 1, 1, 1, 0, 0), seen.Result.Data.ValidTo.ToUniversalTime());
    }

    [Fact]
    public async Task NoTeamGoesToByServerUrlAndAFailureThrowsWithItsStatus()
    {
        var client = new AuthenticationClient(new HttpClient());
        var seen = await Exchange(401, uri => client.RequestTokenAsync(uri, new TokenRequest { ServerURL = "http://ws", Username = "u", Password = "p" }));
        Assert.Equal("/token/by-server-url", seen.Path);
        Assert.Contains("\"ServerUrl\":\"http://ws\"", seen.Body);
        Assert.False(seen.Result.IsSuccessful);
        Assert.Contains("401", Assert.ThrowsAny<Exception>(() => seen.Result.ResolveOrThrow()).Message);
    }

    [Fact]
    public async Task RefreshIsAPutWithTheBearerToken()
    {
        var client = new AuthenticationClient(new HttpClient());
        var seen = await Exchange(200, uri => client.RefreshTokenAsync(uri, new AuthToken("Bearer", "old")));
        Assert.Equal(("PUT", "/token/refresh", "Bearer old"), (seen.Method, seen.Path, seen.Authorization));
    }
}
