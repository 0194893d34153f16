using System.Collections.Generic;
using System.IO;
using System.Threading.Tasks;
using EvnoLia.RealTimeSupport.Client.WinForms;
using Xunit;

public class RTSSettingsTests
{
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
        Assert.Equal(320, reloaded.GetInt(Setting.AnnouncementDialogLeft, 320));
    }

    [Fact]
    public void UnknownElementsAreDroppedAndACorruptFileIsReplaced()
    {
        var product = Ui.NewProduct();
        File.WriteAllText(FileOf(product), "<RTSSettings><Colour>red</Colour><AnnouncementListWidth>400</AnnouncementListWidth><AnnouncementsReadIDs>no json</AnnouncementsReadIDs></RTSSettings>");
        var settings = new RTSSettings(product);
        Assert.Equal(400, settings.GetInt(Setting.AnnouncementListWidth));
        Assert.Equal(new[] { "x" }, settings.GetCollection(Setting.AnnouncementsReadIDs, new[] { "x" }));
        settings.SetInt(Setting.AnnouncementDialogWidth, 500);
        Assert.DoesNotContain("Colour", File.ReadAllText(FileOf(product)));

        File.WriteAllText(FileOf(product), "<RTSSettings><AnnouncementListWidth>");
        var fromCorrupt = new RTSSettings(product);
        Assert.Equal(320, fromCorrupt.GetInt(Setting.AnnouncementListWidth, 320));
        fromCorrupt.SetInt(Setting.AnnouncementDialogHeight, 300);
        Assert.Equal(300, new RTSSettings(product).GetInt(Setting.AnnouncementDialogHeight));
    }

    [Fact]
    public void SavingWithoutTheFolderIsLoggedAndKeepsTheValue()
    {
        var settings = new RTSSettings(Ui.NewProduct(createFolder: false));
        var log = new List<string>();
        settings.LogMessage += m => { log.Add(m); return Task.CompletedTask; };

        settings.SetInt(Setting.AnnouncementListWidth, 400);

        Assert.Equal(400, settings.GetInt(Setting.AnnouncementListWidth));
        Assert.Contains(log, m => m.StartsWith("Couldn't save settings"));
    }
}
