using System;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;
using System.Reflection;
using System.Threading;
using System.Threading.Tasks;
using System.Windows.Forms;
using EvnoLia.RealTimeSupport.Client.SignalR.Concrete;
using EvnoLia.RealTimeSupport.Client.SignalR.Delegates;
using EvnoLia.RealTimeSupport.Client.WinForms;
using EvnoLia.RealTimeSupport.Enums;
using EvnoLia.RealTimeSupport.Rest.RequestModels;
using EvnoLia.RealTimeSupport.Rest.ResponseModels;
using Xunit;

/// <summary>
/// The client as ImageBridge builds it, on the UI thread with its menu strip and panel, never
/// connected. What the hub would deliver is put in place directly: announcements into the
/// client's fields, hub calls through the hub client's events.
/// </summary>
public class RealTimeSupportClientTests
{
    private const BindingFlags _PRIVATE = BindingFlags.Instance | BindingFlags.NonPublic;

    private static RealTimeSupportClient NewClient()
    {
        Ui.Run(() => Ui.Panel.Controls.Clear());
        return Ui.Run(() => new RealTimeSupportClient(InstallationProduct.ImageBridge20, "2.0", "team", "http://127.0.0.1/ws", "user", "pwd", Ui.Panel, Ui.Menu));
    }

    private static Announcement Ann(string id, AnnouncementPriority priority) =>
        new Announcement { Id = id, Title = "Title " + id, Message = "Message " + id, Priority = priority, ActiveFrom = DateTimeOffset.Now };

    private static void Seed(RealTimeSupportClient client, Announcement[] active, string[] read, string[] dismissed)
    {
        void Set(string field, object value) => typeof(RealTimeSupportClient).GetField(field, _PRIVATE).SetValue(client, value);
        Set("_activeAnnouncements", active);
        Set("_readAnnouncements", new HashSet<string>(read));
        Set("_dismissedAnnouncements", new HashSet<string>(dismissed));
    }

    private static T HubEvent<T>(RealTimeSupportClient client, string name) where T : Delegate
    {
        var hub = typeof(RealTimeSupportClient).GetField("_senderHub", _PRIVATE).GetValue(client);
        return (T)typeof(SenderHubClient).GetField(name, _PRIVATE).GetValue(hub);
    }

    [Fact]
    public void AnnouncementCountsAndPriorityFollowReadAndDismissed()
    {
        var client = NewClient();
        var font = new Font(FontFamily.GenericSansSerif, 9);
        var active = new[] { Ann("A", AnnouncementPriority.High), Ann("B", AnnouncementPriority.Normal), Ann("C", AnnouncementPriority.Low), Ann("D", AnnouncementPriority.Low) };

        Seed(client, active, read: new[] { "A", "C" }, dismissed: new[] { "C" });
        Assert.Equal(3, client.VisibleAnnouncementsCount);
        Assert.Equal(2, client.NewAnnouncementsCount);
        Assert.Equal(AnnouncementPriority.Normal, client.MaxUnreadAnnouncementPriority);
        Assert.True(client.GetAnnouncementsMenuItemFont(font).Bold);

        Seed(client, active, read: new[] { "A", "B", "C", "D" }, dismissed: new[] { "C" });
        Assert.Equal(0, client.NewAnnouncementsCount);
        Assert.Equal(AnnouncementPriority.None, client.MaxUnreadAnnouncementPriority);
        Assert.False(client.GetAnnouncementsMenuItemFont(font).Bold);
        Assert.Equal(SystemColors.MenuText, client.AnnouncementsMenuItemForeColor);
        Assert.Equal(Color.Empty, client.AnnouncementsMenuItemBackColor);
    }

    [Fact]
    public void DismissingMarksReadAndBothAreKeptInTheSettings()
    {
        var client = NewClient();
        Seed(client, new[] { Ann("A", AnnouncementPriority.Low), Ann("B", AnnouncementPriority.High) }, new string[0], new string[0]);

        client.SetAnnouncementDismissed("B", true);
        client.SetAnnouncementRead("A", true);
        client.SetAnnouncementRead("A", false);

        var stored = new RTSSettings(InstallationProduct.ImageBridge20.ToString());
        Assert.Equal(new[] { "B" }, client.ReadAnnouncements);
        Assert.Equal(new[] { "B" }, client.DismissedAnnouncements);
        Assert.Equal(new[] { "B" }, stored.GetCollection<string>(Setting.AnnouncementsReadIDs));
        Assert.Equal(new[] { "B" }, stored.GetCollection<string>(Setting.AnnouncementsDismissedIDs));
    }

    [Fact]
    public void AnnouncementListShowsCardsByItsFiltersAndToggles()
    {
        var client = NewClient();
        Seed(client, new[] { Ann("A", AnnouncementPriority.High), Ann("B", AnnouncementPriority.Normal), Ann("C", AnnouncementPriority.Low) },
            read: new[] { "A", "C" }, dismissed: new[] { "C" });

        Ui.Run(() => client.ToggleAnnouncementListControl(Ui.Panel));
        var list = Ui.Run(() => Ui.Panel.Controls.OfType<AnnouncementListControl>().Single());
        int Cards() => Ui.Run(() => list.Controls.Find("pnlList", true)[0].Controls.OfType<AnnouncementCard>().Count());
        ToolStripItem Item(string name) => Ui.Run(() => ((ToolStrip)list.Controls.Find("tsMenu", true)[0]).Items[name]);

        Assert.True(Ui.Run(() => list.Visible));
        Assert.Equal(2, Cards());
        Assert.Equal(new[] { "2 total", "1 new", "1 dismissed" }, Ui.Run(() => new[] { Item("lblCountTotal").Text, Item("btnCountNew").Text, Item("lblDismissed").Text }));
        Ui.Run(() => ((ToolStripButton)Item("btnShowAll")).Checked = true);
        Assert.Equal(3, Cards());
        Ui.Run(() => ((ToolStripButton)Item("btnCountNew")).Checked = true);
        Assert.Equal(1, Cards());

        Ui.Run(() => client.ToggleAnnouncementListControl(Ui.Panel));
        Assert.False(Ui.Run(() => list.Visible || Ui.Panel.Controls.Contains(list)));
    }

    [Fact]
    public void PushedSettingsAreAskedForAndOnlyTheAcceptedOnesApplied()
    {
        var client = NewClient();
        var log = new List<string>();
        client.LogMessage += m => { lock (log) log.Add(m); return Task.CompletedTask; };
        List<string> asked = null;
        IDictionary<string, string> applied = null;
        client.GetCurrentSettings += e =>
        {
            asked = e.SettingNames.ToList();
            e.CurrentSettings = e.SettingNames.ToDictionary(n => n, n => "old " + n);
            return Task.CompletedTask;
        };
        client.ApplySettings += e =>
        {
            applied = e.Settings;
            e.AppliedSettings = new Dictionary<string, string>(e.Settings);
            return Task.CompletedTask;
        };
        var push = HubEvent<SettingsPushedHandler>(client, "SettingsPushed");
        PushedSettings Pushed(bool force) => new PushedSettings
        {
            CorrelationId = Guid.NewGuid(),
            Settings = new Dictionary<string, object> { { "a", "1" }, { "b", 2 } },
            ForceApply = force,
            RequestedBy = new ExternalUser { UserName = "support" }
        };

        var pushing = Task.Run(() => push(Pushed(false)));
        AcceptSettingsDialog dialog = null;
        Assert.True(SpinWait.SpinUntil(() => (dialog = Ui.Run(() => Application.OpenForms.OfType<AcceptSettingsDialog>().FirstOrDefault())) != null, 10000));
        Ui.Run(() =>
        {
            var items = dialog.Controls.OfType<ListView>().Single().Items;
            Assert.Equal(new[] { "a", "old a", "1" }, items["a"].SubItems.Cast<ListViewItem.ListViewSubItem>().Select(s => s.Text));
            items["a"].Checked = false;
            ((Button)dialog.AcceptButton).PerformClick();
        });
        Assert.True(pushing.Wait(10000));
        Assert.Equal(new[] { "a", "b" }, asked);
        Assert.Equal(new Dictionary<string, string> { { "b", "2" } }, applied);
        lock (log)
            Assert.Contains(log, m => m.EndsWith("Successfully applied the following settings:" + Environment.NewLine + "b: '2'"));

        Assert.True(Task.Run(() => push(Pushed(true))).Wait(10000));
        Assert.Equal(new Dictionary<string, string> { { "a", "1" }, { "b", "2" } }, applied);
    }

    [Fact]
    public void UnshipRequestsAreAnsweredByTheHandlerOrWithAnError()
    {
        var client = NewClient();
        var unship = HubEvent<UnshipOrderByIdRequestedHandler>(client, "UnshipOrderByIdRequested");
        var order = new UnshipOrderById { CorrelationId = Guid.NewGuid(), OrderId = 7 };

        Assert.Equal("UnshipOrderByIdRequested not found!", unship(order, null, null).Result.Error.Message);

        client.UnshipOrderByIdRequested += (o, r, u) => o.OrderId == 7
            ? Task.FromResult(new UnshipResult { CorrelationId = o.CorrelationId, OrderId = o.OrderId })
            : throw new InvalidOperationException("not shipped");
        var answer = unship(order, null, null).Result;
        Assert.Equal((order.CorrelationId, 7), (answer.CorrelationId, answer.OrderId));
        Assert.Null(answer.Error);
        Assert.Equal("not shipped", unship(new UnshipOrderById { OrderId = 8 }, null, null).Result.Error.Message);
    }
}
