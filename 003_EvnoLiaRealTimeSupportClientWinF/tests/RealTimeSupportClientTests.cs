/*
 * Drives RealTimeSupportClient against the Hub test server. Each test builds the client on the Ui
 * thread with the shared panel and menu strip and connects it under a fresh marker. Where the
 * support side matters, the ReceiverHubClient is connected and its events are subscribed before
 * the client connects, so that events raised by connecting, such as InstallationFound, are heard.
 * Events are queued in BlockingCollections or released on a semaphore and waited for with a
 * ten-second limit, so a missing message fails the test rather than hanging it. Announcement state
 * from a last session is seeded through RTSSettings under the ImageBridge20 product name.
 */
using System;
using System.Collections.Concurrent;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Threading;
using System.Threading.Tasks;
using System.Windows.Forms;
using EvnoLia.RealTimeSupport.Client.SignalR.Concrete;
using EvnoLia.RealTimeSupport.Client.WinForms;
using EvnoLia.RealTimeSupport.Enums;
using EvnoLia.RealTimeSupport.Rest.Projections;
using EvnoLia.RealTimeSupport.Rest.ResponseModels;
using Xunit;
using Req = EvnoLia.RealTimeSupport.Rest.RequestModels;

/// <summary>
/// The client as ImageBridge builds it, on the UI thread with its menu strip and panel, connected to the
/// stand-in hub under a marker id of its own; a ReceiverHubClient is the support side.
/// </summary>
public class RealTimeSupportClientTests : IDisposable
{
    /// <summary>
    /// A GUID as 32 hex digits. xUnit makes a new instance for each test, so each test has its own
    /// installation on the shared hub.
    /// </summary>
    private readonly string _marker = Guid.NewGuid().ToString("N");
    private RealTimeSupportClient _client;
    private ReceiverHubClient _receiver;

    public void Dispose()
    {
        // These fields are null when a test made no client or receiver; Wait blocks until each
        // connection has closed.
        _client?.Disconnect().Wait();
        _receiver?.Connection.StopAsync().Wait();
    }

    private RealTimeSupportClient NewClient()
    {
        // The panel is cleared on the UI thread, so controls an earlier test added, such as an
        // announcement list, are gone before the new client gets it.
        Hub.Start();
        Ui.Run(() => Ui.Panel.Controls.Clear());
        // The client is built through Ui.Run because it takes the panel and menu strip, and
        // Windows Forms controls belong to the thread that made them. It is stored in _client so
        // that Dispose disconnects it.
        return _client = Ui.Run(() => new RealTimeSupportClient(InstallationProduct.ImageBridge20, "2.0", "demo", "http://127.0.0.1/ws", "shop", "shop", Ui.Panel, Ui.Menu, _marker));
    }

    private async Task<RealTimeSupportClient> Connected()
    {
        // Returns only after ConnectAsync has finished.
        await NewClient().ConnectAsync();
        return _client;
    }

    /// <summary>
    /// Kept in _receiver so that Dispose stops its connection.
    /// </summary>
    private async Task<ReceiverHubClient> Receiver() => _receiver = await Hub.Receiver();

    /// <summary>
    /// The read and dismissed ids a last session stored, and the hub's announcements.
    /// </summary>
    private static Task Announce(string[] read, string[] dismissed, params (string, string)[] announcements)
    {
        // The settings are keyed by the enum member's name, the same name the later checks read
        // back for this client.
        var product = InstallationProduct.ImageBridge20.ToString();
        Directory.CreateDirectory(Ui.AppData(product));
        var settings = new RTSSettings(product);
        settings.SetCollection(Setting.AnnouncementsReadIDs, read);
        settings.SetCollection(Setting.AnnouncementsDismissedIDs, dismissed);
        // The ids are stored before the hub gets the announcements; each pair is an id and a
        // priority name.
        return Hub.PostAnnouncements(announcements);
    }

    private static T Take<T>(BlockingCollection<T> received)
    {
        // Waits up to ten seconds for an item.
        Assert.True(received.TryTake(out var item, 10000));
        return item;
    }

    [Fact]
    public async Task ConnectingRegistersTheInstallationAndRequestedFilesReachTheReceiver()
    {
        var receiver = await Receiver();
        var found = new BlockingCollection<Installation>();
        var files = new BlockingCollection<RequestedFiles>();
        // The handlers only queue what arrives and hand back completed tasks.
        receiver.InstallationFound += i => { found.Add(i); return Task.CompletedTask; };
        receiver.RequestedFilesReceived += f => { files.Add(f); return Task.CompletedTask; };
        var client = await Connected();
        // The client answers a files request with one two-byte file, tagged with the request's
        // correlation id.
        client.FilesRequested += f => client.SendRequestedFilesAsync(f.CorrelationId, "RTSSettings.xml", new byte[] { 1, 2 });

        var installation = Take(found);
        // Marker, product, version and user name are the constructor arguments given in NewClient.
        Assert.Equal((_marker, InstallationProduct.ImageBridge20, "2.0", "shop"), (installation.MarkerId, installation.Product, installation.ProductVersion, installation.UserName));
        // The hub gives the machine name as "Installation-" plus the marker.
        Assert.Equal("Installation-" + _marker, (await receiver.FindInstallationByMarkerIdAsync(_marker)).Data.MachineName);
        // Asking for files with an empty filter set runs the client's FilesRequested handler, and
        // its reply reaches the receiver as RequestedFilesReceived.
        Assert.True((await receiver.RequestFiles(_marker, new Req.CollectableFilesFilters())).IsSuccessful);
        var received = Take(files);
        Assert.Equal("RTSSettings.xml", received.Name);
        Assert.Equal(new byte[] { 1, 2 }, received.Content);
    }

    [Fact]
    public async Task AnnouncementsComeFromTheHubCountedByReadAndDismissedOnTheMenuItem()
    {
        // A and C are read and C is also dismissed. Visible leaves out C, giving 3 (A, B, D). New
        // counts the visible unread ones, B and D, giving 2. The highest unread priority is Normal
        // from B, because the High A is read.
        await Announce(new[] { "A", "C" }, new[] { "C" }, ("A", "High"), ("B", "Normal"), ("C", "Low"), ("D", "Low"));
        var client = await Connected();
        var font = new Font(FontFamily.GenericSansSerif, 9);
        var item = Ui.Run(() => Ui.Menu.Items["AnnouncementsMenuItem"]);
        Assert.Equal((3, 2, AnnouncementPriority.Normal), (client.VisibleAnnouncementsCount, client.NewAnnouncementsCount, client.MaxUnreadAnnouncementPriority));
        // Unread announcements make the menu item's font bold.
        Assert.True(client.GetAnnouncementsMenuItemFont(font).Bold);
        // The item shows the new count, with Gold as the back colour for a Normal maximum.
        Assert.Equal(("2 new", true, Color.Gold), Ui.Run(() => (item.Text, item.Visible, item.BackColor)));

        var changed = new SemaphoreSlim(0);
        client.AnnouncementsChanged += () => { changed.Release(); return Task.CompletedTask; };
        // Marks A to D read in the client's own settings before the next post, so that only the
        // added E, of High priority, is new.
        client.Settings.SetCollection(Setting.AnnouncementsReadIDs, new[] { "A", "B", "C", "D" });
        await Hub.PostAnnouncements(("A", "High"), ("B", "Normal"), ("C", "Low"), ("D", "Low"), ("E", "High"));
        // The hub's post raises AnnouncementsChanged on the client.
        Assert.True(changed.Wait(10000));
        Assert.Equal((1, AnnouncementPriority.High), (client.NewAnnouncementsCount, client.MaxUnreadAnnouncementPriority));
        Assert.Equal("1 new", Ui.Run(() => item.Text));
        // An unread High announcement blinks: High's colours, then none.
        Assert.True(SpinWait.SpinUntil(() => Ui.Run(() => item.BackColor) == Color.Red, 5000));
        Assert.True(SpinWait.SpinUntil(() => Ui.Run(() => item.BackColor) != Color.Red, 5000));

        // Reading the last unread announcement raises AnnouncementsChanged again. With nothing
        // unread the priority is None, the font is regular and the item takes the plain menu
        // colours.
        client.SetAnnouncementRead("E", true);
        Assert.True(changed.Wait(10000));
        Assert.Equal((0, AnnouncementPriority.None), (client.NewAnnouncementsCount, client.MaxUnreadAnnouncementPriority));
        Assert.False(client.GetAnnouncementsMenuItemFont(font).Bold);
        Assert.Equal((SystemColors.MenuText, Color.Empty), (client.AnnouncementsMenuItemForeColor, client.AnnouncementsMenuItemBackColor));
    }

    [Fact]
    public void DismissingMarksReadAndBothAreKeptInTheSettings()
    {
        // No connection is needed, because read and dismissed state is kept by the client and its
        // settings file.
        var client = NewClient();

        // Dismissing B marks it read as well; marking A read and then unread leaves A out of both
        // lists.
        client.SetAnnouncementDismissed("B", true);
        client.SetAnnouncementRead("A", true);
        client.SetAnnouncementRead("A", false);

        // A new RTSSettings reads the file again, so both lists must have been saved.
        var stored = new RTSSettings(InstallationProduct.ImageBridge20.ToString());
        Assert.Equal(new[] { "B" }, client.ReadAnnouncements);
        Assert.Equal(new[] { "B" }, client.DismissedAnnouncements);
        Assert.Equal(new[] { "B" }, stored.GetCollection<string>(Setting.AnnouncementsReadIDs));
        Assert.Equal(new[] { "B" }, stored.GetCollection<string>(Setting.AnnouncementsDismissedIDs));
    }

    [Fact]
    public async Task AnnouncementListShowsCardsByItsFiltersAndToggles()
    {
        // This is the same seed without D: A and B are visible, C is dismissed, and only B is new.
        await Announce(new[] { "A", "C" }, new[] { "C" }, ("A", "High"), ("B", "Normal"), ("C", "Low"));
        var client = await Connected();

        // The first toggle puts the list on the panel and shows it; the second toggle further down
        // removes it.
        Ui.Run(() => client.ToggleAnnouncementListControl(Ui.Panel));
        var list = Ui.Run(() => Ui.Panel.Controls.OfType<AnnouncementListControl>().Single());
        // Cards counts the AnnouncementCard controls in pnlList, and Item finds a tsMenu entry by
        // name.
        int Cards() => Ui.Run(() => list.Controls.Find("pnlList", true)[0].Controls.OfType<AnnouncementCard>().Count());
        ToolStripItem Item(string name) => Ui.Run(() => ((ToolStrip)list.Controls.Find("tsMenu", true)[0]).Items[name]);

        Assert.True(Ui.Run(() => list.Visible));
        // By default only the visible A and B get cards.
        Assert.Equal(2, Cards());
        Assert.Equal(new[] { "2 total", "1 new", "1 dismissed" }, Ui.Run(() => new[] { Item("lblCountTotal").Text, Item("btnCountNew").Text, Item("lblDismissed").Text }));
        // Kept to show that a filter change builds new cards and disposes the old ones.
        var oldCard = Ui.Run(() => list.Controls.Find("pnlList", true)[0].Controls[0]);
        // Show-all adds the dismissed C, giving 3 cards.
        Ui.Run(() => ((ToolStripButton)Item("btnShowAll")).Checked = true);
        Assert.Equal(3, Cards());
        Assert.True(Ui.Run(() => oldCard.IsDisposed));
        // The new filter leaves only the unread B.
        Ui.Run(() => ((ToolStripButton)Item("btnCountNew")).Checked = true);
        Assert.Equal(1, Cards());

        Ui.Run(() => client.ToggleAnnouncementListControl(Ui.Panel));
        // The second toggle hides the list and takes it off the panel.
        Assert.False(Ui.Run(() => list.Visible || Ui.Panel.Controls.Contains(list)));
    }

    [Fact]
    public async Task PushedSettingsAreAskedForAndTheAppliedOnesReturnToTheReceiver()
    {
        var receiver = await Receiver();
        var replies = new BlockingCollection<SettingsPushResult>();
        receiver.SettingsApplied += r => { replies.Add(r); return Task.CompletedTask; };
        var client = await Connected();
        // The int 2 comes back as the string "2" in every reply, as the checks below show.
        var pushed = new Dictionary<string, object> { { "a", "1" }, { "b", 2 } };
        // Pushes the settings, waits for the receiver's SettingsApplied reply, and checks that the
        // reply carries the push's correlation id and this marker.
        async Task<IDictionary<string, object>> Push(bool force)
        {
            var id = (await receiver.PushSettings(_marker, pushed, force)).Data;
            var reply = Take(replies);
            Assert.Equal((id, _marker), (reply.CorrelationId, reply.MarkerId));
            return reply.Settings;
        }

        // Without an ApplySettings handler the reply is empty.
        Assert.Empty(await Push(false));

        List<string> asked = null;
        // Supplies the current values shown beside the pushed ones, here "old " plus the name, and
        // records which names were asked for.
        client.GetCurrentSettings += e =>
        {
            asked = e.SettingNames.ToList();
            e.CurrentSettings = e.SettingNames.ToDictionary(n => n, n => "old " + n);
            return Task.CompletedTask;
        };
        // Reports all it is given as applied; a reply with only b shows that the unchecked a never
        // reached this handler.
        client.ApplySettings += e =>
        {
            e.AppliedSettings = new Dictionary<string, string>(e.Settings);
            return Task.CompletedTask;
        };
        // On its own thread: a push answered at once would otherwise wait for its reply on this one, which accepts the dialog.
        var pushing = Task.Run(() => Push(false));
        // Polls the UI thread's open forms for up to ten seconds until the dialog appears.
        AcceptSettingsDialog dialog = null;
        Assert.True(SpinWait.SpinUntil(() => (dialog = Ui.Run(() => Application.OpenForms.OfType<AcceptSettingsDialog>().FirstOrDefault())) != null, 10000));
        Ui.Run(() =>
        {
            var items = dialog.Controls.OfType<ListView>().Single().Items;
            // Each row holds the name, the current value from GetCurrentSettings, and the pushed
            // value.
            Assert.Equal(new[] { "a", "old a", "1" }, items["a"].SubItems.Cast<ListViewItem.ListViewSubItem>().Select(s => s.Text));
            // Unchecking a rejects it, and the accept button confirms the rest.
            items["a"].Checked = false;
            dialog.AcceptButton.PerformClick();
        });
        Assert.Equal(new Dictionary<string, object> { { "b", "2" } }, await pushing);
        // Both pushed names were asked for, not just the accepted one.
        Assert.Equal(new[] { "a", "b" }, asked);

        // A forced push is answered without the dialog: nothing here accepts one, yet both
        // settings come back.
        Assert.Equal(new Dictionary<string, object> { { "a", "1" }, { "b", "2" } }, await Push(true));
    }

    [Fact]
    public async Task AShipRequestReachesTheClientAndItsSuccessAndFailureTheReceiver()
    {
        var receiver = await Receiver();
        var succeeded = new BlockingCollection<ShipSuccess>();
        var failed = new BlockingCollection<ShipFailure>();
        receiver.ShipSucceeded += s => { succeeded.Add(s); return Task.CompletedTask; };
        receiver.ShipFailed += f => { failed.Add(f); return Task.CompletedTask; };
        var client = await Connected();
        var requests = new BlockingCollection<(ShipOrderById Order, ExternalUser User)>();
        // Only the order and the requesting user are queued; the middle argument is not used.
        client.ShipOrderByIdRequested += (o, r, u) => { requests.Add((o, u)); return Task.CompletedTask; };

        // The receiver's call gives back the correlation id that the client sees on the request;
        // the user name "support" comes from the hub's side.
        var id = (await receiver.ShipOrderById(_marker, 5)).Data;
        var request = Take(requests);
        Assert.Equal((id, 5, "support"), (request.Order.CorrelationId, request.Order.OrderId, request.User.UserName));

        // A success with the same correlation id and order reaches the receiver as ShipSucceeded,
        // with the carrier details.
        await client.OrderShippingSuccessfulAsync(id, 5, new ShipDetail { Carrier = "UPS", TrackingNumber = "1Z" });
        var success = Take(succeeded);
        Assert.Equal((id, 5, "UPS", "1Z"), (success.CorrelationId, success.OrderId, success.Detail.Carrier, success.Detail.TrackingNumber));
        // A failure passes an Error and null for the last argument, and arrives as ShipFailed.
        await client.OrderShippingFailedAsync(id, 5, new Error { Message = "no label" }, null);
        var failure = Take(failed);
        Assert.Equal((id, 5, "no label"), (failure.CorrelationId, failure.OrderId, failure.Error.Message));
    }

    [Fact]
    public async Task UnshipRequestsAreAnsweredByTheHandlerOrWithAnError()
    {
        var receiver = await Receiver();
        var client = await Connected();
        // Without an UnshipOrderByIdRequested handler, this message is the receiver's answer.
        Assert.Equal("UnshipOrderByIdRequested not found!", (await receiver.UnshipOrderById(_marker, 7)).Message);

        var sent = Guid.Empty;
        // Order 7 gets a result with the request's correlation id, which is recorded in sent. Any
        // other order throws, and the exception's message becomes the receiver's answer, as the
        // last check shows.
        client.UnshipOrderByIdRequested += (o, r, u) => o.OrderId == 7
            ? Task.FromResult(new UnshipResult { CorrelationId = sent = o.CorrelationId, OrderId = o.OrderId })
            : throw new InvalidOperationException("not shipped");
        var answer = await receiver.UnshipOrderById(_marker, 7);
        Assert.True(answer.IsSuccessful);
        Assert.NotEqual(Guid.Empty, sent);
        Assert.Equal((sent, 7), (answer.Data.CorrelationId, answer.Data.OrderId));
        Assert.Equal("not shipped", (await receiver.UnshipOrderById(_marker, 8)).Message);
    }

    [Fact]
    public async Task SettingsAreStoredOnTheHubAsGivenOrTurnedFromTheirXml()
    {
        var client = await Connected();
        // The dictionary is stored under the marker with its values as text, so 90 becomes "90".
        await client.StoreSettingsAsync(new Dictionary<string, object> { { "Quality", 90 } });
        Assert.Equal("90", (string)Hub.Stored()["savedSettings"][_marker]["Quality"]);

        // The XML's child elements are turned into name and value pairs and stored under the key
        // Settings.
        await client.StoreSettingsFileAsync("<Settings><Quality>75</Quality><Folder>/tmp/out</Folder></Settings>");
        // The stored entry may not be there when the call returns, so the hub is polled for up to
        // ten seconds.
        Assert.True(SpinWait.SpinUntil(() => Hub.Stored()["savedSettings"][_marker]["Settings"] != null, 10000));
        var stored = Hub.Stored()["savedSettings"][_marker]["Settings"];
        Assert.Equal(("75", "/tmp/out"), ((string)stored["Quality"], (string)stored["Folder"]));
    }

    [Fact]
    public async Task ActionStatusesReachTheHubUnlessTheCorrelationIdIsEmpty()
    {
        var client = await Connected();
        var id = Guid.NewGuid();
        // A status with an empty correlation id is not sent, so Assert.Single below finds only the
        // second one.
        await client.UpdateActionStatusAsync(Guid.Empty, 3, ActionType.Ship, ActionStatuses.Started);
        await client.UpdateActionStatusAsync(id, 4, ActionType.Unship, ActionStatuses.Failed, Severity.Error, "not shipped");

        var status = Assert.Single(Hub.Stored()["actionStatuses"]);
        // The enums arrive by their names and the correlation id as its string form.
        Assert.Equal((id.ToString(), 4, "Unship", "Failed", "Error", "not shipped"),
            ((string)status["correlationId"], (int)status["entityId"], (string)status["action"], (string)status["status"], (string)status["severity"], (string)status["customMessage"]));
    }
}
