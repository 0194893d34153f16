/*
 * Tests how RTSSettings keeps values on disk. Each test takes a product name of its own, so its
 * RTSSettings.xml starts absent. Values set through one instance are checked through a new
 * instance built for the same product, so a set must have saved the file. The second argument of
 * the Get calls is the fallback that is returned for entries that are missing or unreadable.
 */
using System.IO;
using EvnoLia.RealTimeSupport.Client.WinForms;
using Xunit;

public class RTSSettingsTests
{
    /// <summary>
    /// The file RTSSettings loads and saves; the tests write raw XML here to give the class files
    /// it must parse.
    /// </summary>
    private static string FileOf(string product) => Path.Combine(Ui.AppData(product), "RTSSettings.xml");

    [Fact]
    public void ValuesAreSavedAndReloaded()
    {
        var product = Ui.NewProduct();
        var settings = new RTSSettings(product);
        settings.SetInt(Setting.AnnouncementListWidth, 410);
        settings.SetBool(Setting.AnnouncementDialogTop, true);
        settings.SetCollection(Setting.AnnouncementsReadIDs, new[] { "a", "b" });

        var reloaded = new RTSSettings(product);
        Assert.Equal(410, reloaded.GetInt(Setting.AnnouncementListWidth, 320));
        Assert.True(reloaded.GetBool(Setting.AnnouncementDialogTop));
        Assert.Equal(new[] { "a", "b" }, reloaded.GetCollection<string>(Setting.AnnouncementsReadIDs));
        // A setting that was never stored gives the default passed in.
        Assert.Equal(320, reloaded.GetInt(Setting.AnnouncementDialogLeft, 320));
    }

    [Fact]
    public void UnknownElementsAreDroppedAndACorruptFileIsReplaced()
    {
        var product = Ui.NewProduct();
        // Colour is no Setting member and the read ids hold text that isn't JSON, so only the
        // width should come through.
        File.WriteAllText(FileOf(product), "<RTSSettings><Colour>red</Colour><AnnouncementListWidth>400</AnnouncementListWidth><AnnouncementsReadIDs>no json</AnnouncementsReadIDs></RTSSettings>");
        var settings = new RTSSettings(product);
        Assert.Equal(400, settings.GetInt(Setting.AnnouncementListWidth));
        Assert.Equal(new[] { "x" }, settings.GetCollection(Setting.AnnouncementsReadIDs, new[] { "x" }));
        // Any save writes the file again from the known settings, which is when the unknown Colour
        // element goes.
        settings.SetInt(Setting.AnnouncementDialogWidth, 500);
        Assert.DoesNotContain("Colour", File.ReadAllText(FileOf(product)));

        // The XML is cut off. Loading must not throw, it gives defaults, and the next save
        // replaces the file with one that reads back.
        File.WriteAllText(FileOf(product), "<RTSSettings><AnnouncementListWidth>");
        var fromCorrupt = new RTSSettings(product);
        Assert.Equal(320, fromCorrupt.GetInt(Setting.AnnouncementListWidth, 320));
        fromCorrupt.SetInt(Setting.AnnouncementDialogHeight, 300);
        Assert.Equal(300, new RTSSettings(product).GetInt(Setting.AnnouncementDialogHeight));
    }

    [Fact]
    public void SavingWithoutTheFolderCreatesItAndKeepsTheValue()
    {
        // The first save has to create the missing folder rather than fail.
        var product = Ui.NewProduct(createFolder: false);
        new RTSSettings(product).SetInt(Setting.AnnouncementListWidth, 400);

        Assert.Equal(400, new RTSSettings(product).GetInt(Setting.AnnouncementListWidth));
    }
}
