/*
 * Checks the mapping extensions. Response models become Core records field by field, and records
 * become request models again. RestResult values become Results that keep their success flag,
 * message, data and source.
 */
using System;
using EvnoLia.RealTimeSupport.Client.SignalR.Extensions;
using EvnoLia.RealTimeSupport.Client.SignalR.Mapping;
using EvnoLia.RealTimeSupport.Enums;
using EvnoLia.RealTimeSupport.Rest.ResultModels;
using Core = EvnoLia.RealTimeSupport.Core.Records;
using Response = EvnoLia.RealTimeSupport.Rest.ResponseModels;
using Xunit;

public class MappingTests
{
    [Fact]
    public void RecordsKeepEveryFieldInItsPlace()
    {
        var installation = new Response.InstallationMeta { Product = InstallationProduct.ImageBridge20, ProductVersion = "2.0", MachineName = "m", MarkerId = "k", UserName = "u", TeamName = "t" };
        // Records compare by value, so one Equal checks all six fields in their positions.
        Assert.Equal(new Core.InstallationMeta(InstallationProduct.ImageBridge20, "2.0", "m", "k", "u", "t"), installation.ToRecord());

        var request = installation.ToRecord().ToRestRequest();
        // The request model lacks the user and team names, so only these three fields are
        // compared.
        Assert.Equal(("2.0", "m", "k"), (request.ProductVersion, request.MachineName, request.MarkerId));

        var receiver = new Response.ReceiverMeta { ProductName = "p", ProductVersion = "v", FingerprintId = "f", DisplayName = "d", Platform = "pl", UserAgent = "ua" };
        var receiverRequest = receiver.ToRecord().ToRestRequest();
        Assert.Equal(("p", "v", "f", "d", "pl", "ua"), (receiverRequest.ProductName, receiverRequest.ProductVersion, receiverRequest.FingerprintId, receiverRequest.DisplayName, receiverRequest.Platform, receiverRequest.UserAgent));

        var id = Guid.NewGuid();
        var files = new Response.RequestedFiles { CorrelationId = id, Name = "n", Path = "p", Content = new byte[] { 1 } }.ToRecord();
        Assert.Equal((id, "n", "p"), (files.CorrelationId, files.Name, files.Path));
    }

    [Fact]
    public void RestResultsBecomeResultsWithTheirMessageAndSource()
    {
        Assert.True(new RestResult { IsSuccessful = true }.ToResult().IsSuccessful);
        var failed = new RestResult { IsSuccessful = false, Message = "no" }.ToResult();
        Assert.Equal((false, "no"), (failed.IsSuccessful, failed.Message));
        Assert.Throws<InvalidOperationException>(failed.ThrowIfUnsuccessful);

        // A typed RestResult keeps Data on success, and Message and Source on failure.
        Assert.Equal("d", new RestResult<string> { IsSuccessful = true, Data = "d" }.ToResult().Data);
        var failedData = new RestResult<string> { IsSuccessful = false, Message = "bad", Source = "hub" }.ToResult();
        Assert.Equal(("bad", "hub"), (failedData.Message, failedData.Source));

        var id = Guid.NewGuid();
        // ToValueResult serves value-type payloads such as Guid, keeping Data on success and
        // Source on failure.
        Assert.Equal(id, new RestResult<Guid> { IsSuccessful = true, Data = id }.ToValueResult().Data);
        Assert.Equal("hub", new RestResult<Guid> { IsSuccessful = false, Source = "hub" }.ToValueResult().Source);
    }
}
