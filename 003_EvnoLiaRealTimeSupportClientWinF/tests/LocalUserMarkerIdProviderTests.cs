/*
 * Checks that a hub marker is made as a GUID even when the product's folder is missing, and that
 * LocalUserMarkerIdProvider returns the same value afterwards. It also checks that an explicit
 * marker wins and that a hand-edited .marker-id file is read back trimmed.
 */
using System;
using System.IO;
using EvnoLia.RealTimeSupport.Client.WinForms;
using Xunit;

public class LocalUserMarkerIdProviderTests
{
    [Fact]
    public void MarkerIsMadeOnceKeptAndReadTrimmed()
    {
        var product = Ui.NewProduct(createFolder: false);

        var id = RealTimeSupportClient.GetHubMarker(product);

        Assert.True(Guid.TryParse(id, out _));
        Assert.Equal(id, new LocalUserMarkerIdProvider(product).GetOrSetMarkerId());
        Assert.Equal("given", RealTimeSupportClient.GetHubMarker(product, "given"));
        // This write into the folder only succeeds because GetHubMarker created it, since the
        // product was made with createFolder false.
        File.WriteAllText(Path.Combine(Ui.AppData(product), ".marker-id"), "  hand-edited \r\n");
        Assert.Equal("hand-edited", RealTimeSupportClient.GetHubMarker(product));
    }
}
