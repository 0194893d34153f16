/*
 * Connects a WinForms host application to a SignalR sender hub and registers this installation
 * under a marker id. It passes requests that the hub starts (file collection, ship and unship by
 * order id, pushed settings) on to the host through events, and sends the outcomes back to the
 * hub. It also keeps a list of announcements fetched from the hub, prunes expired ones on a
 * one-minute timer, and keeps read and dismissed ids in settings. A toolstrip menu item shows the
 * announcements and blinks while a high-priority one is unread. The constructor builds the hub
 * client and menu item; ConnectAsync starts the connection, then RegisterInstallation, then
 * InitAnnouncements, and an automatic reconnect repeats the last two. UI changes run through the
 * SynchronizationContext captured at construction, and every log line goes through LogStatusAsync.
 */
namespace EvnoLia.RealTimeSupport.Client.WinForms
{
    using Microsoft.AspNetCore.SignalR.Client;
    using EvnoLia.RealTimeSupport.Client.SignalR.Concrete;
    using EvnoLia.RealTimeSupport.Client.SignalR.Contracts;
    using EvnoLia.RealTimeSupport.Client.SignalR.Delegates;
    using EvnoLia.RealTimeSupport.Client.SignalR.Extensions;
    using EvnoLia.RealTimeSupport.Client.SignalR.Policies;
    using EvnoLia.RealTimeSupport.Client.WinForms.Properties;
    using EvnoLia.RealTimeSupport.Enums;
    using EvnoLia.RealTimeSupport.Rest.Projections;
    using EvnoLia.RealTimeSupport.Rest.RequestModels;
    using EvnoLia.RealTimeSupport.Rest.ResponseModels;
    using EvnoLia.Results;
    using EvnoLia.Security.Cryptography.Extensions;
    using ShipBridge.ExtensibilityCSharp;
    using System;
    using System.Collections.Generic;
    using System.Drawing;
    using System.Linq;
    using System.Threading;
    using System.Threading.Tasks;
    using System.Timers;
    using System.Windows.Forms;
    using EvnoLia.XmlJson;
    using System.Net.Http;
    using EvnoLia.Net.Http.Extensions;
    using static RealTimeSupportClient;
    using CollectableFilesFilters = EvnoLia.RealTimeSupport.Rest.ResponseModels.CollectableFilesFilters;
    using InstallationMeta = EvnoLia.RealTimeSupport.Rest.RequestModels.InstallationMeta;
    using ReceiverMeta = EvnoLia.RealTimeSupport.Rest.ResponseModels.ReceiverMeta;
    using RequestedFiles = EvnoLia.RealTimeSupport.Rest.RequestModels.RequestedFiles;
    using ShipFailure = EvnoLia.RealTimeSupport.Rest.RequestModels.ShipFailure;
    using ShipSuccess = EvnoLia.RealTimeSupport.Rest.RequestModels.ShipSuccess;

    public class RealTimeSupportClient : IRealTimeSupportClient
    {
        /// <summary>
        /// Default hub base address. An RTS_HUB_URL environment variable overrides it, both when
        /// CreateSenderHub builds the address and in the message ConnectAsync logs.
        /// </summary>
        private const string _URL = "https://rts.support-hub.example";
        private const string _ROUTE = "/hubs/sender";
        /// <summary>
        /// Default scheme, applied after the route is appended; an RTS_HUB_SCHEME environment
        /// variable overrides it.
        /// </summary>
        private const string _SCHEME = "https";
        /// <summary>
        /// Expiry check interval in milliseconds: 60000 ms is one minute between passes of
        /// _announcementTimer_Elapsed.
        /// </summary>
        private const int _ANNOUNCEMENT_TIMER_INTERVAL = 60000;
        /// <summary>
        /// Blink toggle interval in milliseconds; each tick flips the colours, so one full on/off
        /// cycle takes 500 ms.
        /// </summary>
        private const int _BLINK_INTERVAL = 250;

        /// <summary>
        /// LogStatusAsync wraps every status message in this prefix before raising LogMessage.
        /// </summary>
        private const string _TEXT_LOG_RTS = "RTS: {0}";
        private const string _TEXT_CONNECTING_TO = "Connecting to RTS Server {0}...";
        private const string _TEXT_CONNECTED_WITH_CONNECTIONID = "Connected to RTS Server with ConnectionID: {0}";
        private const string _TEXT_DISCONNECTING = "Disconnecting from RTS Server...";
        private const string _TEXT_DISCONNECTED = "Disconnected from RTS Server!";
        private const string _TEXT_DISCONNECTED_WITH_ERROR = "Disocnnected from RTS server with error: {0}";
        private const string _TEXT_RECONNECTING = "Reconnecting to RTS Server...";
        private const string _TEXT_RECONNECTING_WITH_ERROR = "Reconnecting to RTS Server with error: {0}";
        private const string _TEXT_RECONNECTED = "Reconnected to RTS Server with ConnectionID {0}";
        private const string _TEXT_CONNECTION_ERROR = "RTS Connection error: {0}";
        private const string _TEXT_RETRYING_IN = " Retrying in {0}s...";
        private const string _TEXT_WILL_NOT_RETRY = "Will not retry.";
        private const string _TEXT_RECEIVER_JOINED = "Receiver {0} with FingerprintId {1} subscribed.";
        private const string _TEXT_RECEIVER_LEFT = "Receiver {0} with FingerprintId {1} unsubscribed.";
        private const string _TEXT_REQUESTED_FILES = "Files were requested. CorrelationId: {0}";
        private const string _TEXT_REQUESTED_FILES_MARKER_ERROR = "Files were requested for different MarkerId: {0}";
        private const string _TEXT_NO_FILES_ERROR = "No files were collected.";
        private const string _TEXT_NO_FILENAME_ERROR = "File name is empty.";
        private const string _TEXT_SENDING_REQUESTED_FILES = "Sending requested files...";
        private const string _TEXT_REQUESTED_FILES_SENT = "Requested files sent.  CorrelationId: {0}";
        private const string _TEXT_SENDING_REQUESTED_FILES_ERROR = "Error sending requested files: {0}";
        private const string _TEXT_REGISTERING_INSTALLATION = "Registering installation with MarkerId: {0} ({1})";
        private const string _TEXT_SUBSCRIBED_RECEIVER = "Subscribed receiver: {0}";
        private const string _TEXT_CANNOT_REGISTER = "Cannot register installation. No connection to the RTS server.";
        private const string _TEXT_REGISTERED = "Registered successfully.";
        /// <summary>
        /// Machine name reported at registration; a marker id "abc" gives "Installation-abc".
        /// </summary>
        private const string _MACHINE_NAME = "Installation-{0}";
        /// <summary>
        /// Key of the announcements menu item. The constructor removes any item with this key
        /// before inserting a new one, so building a second client on the same toolstrip leaves one
        /// item.
        /// </summary>
        private const string _TEXT_ANNOUNCEMENT_MENUITEM = "AnnouncementsMenuItem";
        private const string _TEXT_GETTING_ANNOUNCEMENTS = "Getting active announcements for TeamName: {0}, MarkerId: {1}, UserName: {2}, newer than: {3}";
        private const string _TEXT_CANNOT_GET_ANNOUNCEMENTS = "Cannot get active announcements. No connection to the RTS server.";
        private const string _TEXT_ANNOUNCEMENTS_RECEIVED = "Active announcements received.";
        private const string _TEXT_ANNOUNCEMENTS_CHANGED = "Announcements were changed.";
        private const string _TEXT_SHIP_ORDER_BY_ID = "Remote shipping order.";
        private const string _TEXT_UNSHIP_ORDER_BY_ID = "Remote unshipping order.";
        private const string _TEXT_SETTINGS_SENDING = "Sending settings file to RTS server...";
        private const string _TEXT_SETTINGS_SENT = "Settings file sent to RTS server.";
        private const string _TEXT_CANNOT_SEND_SETTINGS = "Cannot send settings file. No connection to the RTS server.";
        private const string _SEND_TEXT_SHIP_BY_ID_FAILED = "Sending shipping order by id failure";
        private const string _TEXT_SHIP_BY_ID_FAILED_SEND = "Shipping order by id failed sent";
        private const string _SEND_TEXT_SHIP_BY_ID_SUCCESS = "Sending shipping order by id success";
        private const string _TEXT_SHIP_BY_ID_SUCCESS_SEND = "Shipping order by id success sent";
        private const string _TEXT_SHIP_BY_ID_SUCCESS_ERROR = "Error sending success shipping order alert: {0}";
        private const string _TEXT_SHIP_BY_ID_FAILURE_ERROR = "Error sending failure shipping order alert: {0}";
        private const string _TEXT_PUSHED_SETTINGS = "Settings were pushed. CorrelationId: {0}";
        private const string _TEXT_APPLY_SETTINGS_EVENT_NOT_HANDLED_ERROR = "Can't apply settings: ApplySettings event is not handled!";
        private const string _TEXT_SENDING_APPLIED_SETTINGS = "Sending applied settings...";
        private const string _TEXT_APPLIED_SETTINGS_SENT = "Applied settings sent.  CorrelationId: {0}";
        private const string _TEXT_SENDING_APPLIED_SETTINGS_ERROR = "Error sending applied settings: {0}";

        /// <summary>
        /// Captured when the client is constructed. SetAnnouncements and the blink timer use it to
        /// run menu item changes on that thread, so the client is expected to be built on the UI
        /// thread.
        /// </summary>
        private readonly SynchronizationContext _syncContext = SynchronizationContext.Current;
        /// <summary>
        /// Wraps connection.StartAsync in ConnectAsync and reports each failed attempt to
        /// LogConnectionErrorAsync with the next delay, or null when it stops retrying.
        /// </summary>
        private readonly IRetryPolicy _retryPolicy = new ShortThenLongRetryPolicy();

        private InstallationProduct _product;
        private string _productVersion;
        private string _teamName;
        private string _webServiceURL;
        private string _userName;
        private string _password;
        private string _markerId;
        /// <summary>
        /// Created once in the constructor; ConnectAsync, Disconnect and the state checks all use
        /// its single Connection.
        /// </summary>
        private ISenderHubClient _senderHub;
        private Control _dockControl;
        private ToolStrip _menuToolStrip;
        private ToolStripMenuItem _announcementsMenuItem;
        private System.Timers.Timer _announcementTimer;
        private System.Timers.Timer _blinkTimer;
        /// <summary>
        /// Null until first loaded; the ActiveAnnouncements getter fills it lazily, and the setter
        /// replaces it under _announcementsLock.
        /// </summary>
        private IEnumerable<Announcement> _activeAnnouncements;
        /// <summary>
        /// Ids the user has read. RefreshStateCollections replaces the set with a pruned copy from
        /// settings, and each change is written back to settings.
        /// </summary>
        private HashSet<string> _readAnnouncements = new HashSet<string>();
        private HashSet<string> _dismissedAnnouncements = new HashSet<string>();
        /// <summary>
        /// Guards only the ActiveAnnouncements accessor; the read and dismissed sets are replaced
        /// and changed without it.
        /// </summary>
        private object _announcementsLock = new object();
        /// <summary>
        /// Flipped after each blink tick to choose high-priority or neutral colours.
        /// </summary>
        private bool _blinkPhase = false;
        private readonly RTSSettings _settings;
        private AnnouncementListControl _announcementListCtrl;

        public RTSSettings Settings => _settings;
        public string TeamName { get => _teamName; set => _teamName = value; }
        public string WebServiceURL { get => _webServiceURL; set => _webServiceURL = value; }
        public string UserName { get => _userName; set => _userName = value; }

        /// <summary>
        /// Null when no marker id is set; otherwise the marker id formatted by the ToFormattedCrc
        /// extension, and logged next to the id at registration.
        /// </summary>
        public string MarkerCRC => _markerId?.ToFormattedCrc();

        public IEnumerable<Announcement> ActiveAnnouncements
        {
            get
            {
                // The first read blocks the caller until the hub fetch finishes. Task.Run runs the
                // async fetch on the thread pool, so its awaits do not need the caller's context
                // while .Result waits. When the hub is not connected the fetch returns an empty
                // list, which is cached as is and not reloaded until the setter replaces it.
                lock (_announcementsLock)
                {
                    if (_activeAnnouncements == null)
                    {
                        _activeAnnouncements = Task.Run(() => GetActiveAnnouncements()).Result;
                    }
                    return _activeAnnouncements;
                }
            }
            private set
            {
                lock (_announcementsLock)
                {
                    _activeAnnouncements = value;
                }
            }
        }

        public IEnumerable<string> ReadAnnouncements => _readAnnouncements;

        public IEnumerable<string> DismissedAnnouncements => _dismissedAnnouncements;

        /// <summary>
        /// Reads the field directly rather than the lazy property. Example: 5 active and 2
        /// dismissed give 3 visible.
        /// </summary>
        public int VisibleAnnouncementsCount => _activeAnnouncements.Count() - _dismissedAnnouncements.Count();

        /// <summary>
        /// Visible count minus read ids that are not dismissed. Example: 5 active and 2 dismissed
        /// (both read, since dismissing marks read), plus 1 other read, gives 3 visible minus 1, so
        /// 2 new.
        /// </summary>
        public int NewAnnouncementsCount => 
            VisibleAnnouncementsCount -
            _readAnnouncements.Except(_dismissedAnnouncements).Count();

        public AnnouncementPriority MaxUnreadAnnouncementPriority
        {
            get
            {
                // Unread means the id is not in the read set. Dismissed announcements drop out
                // because dismissing also marks them read. A null or empty result yields None;
                // otherwise the highest Priority by enum order wins.
                var unreadAnnouncements = ActiveAnnouncements?.Where(a => !ReadAnnouncements.Contains(a.Id));
                if (unreadAnnouncements == null || unreadAnnouncements.Count() == 0)
                {
                    return AnnouncementPriority.None;
                }
                return unreadAnnouncements.Max(a => a.Priority);
            }
        }

        public Image AnnouncementsIcon => Resources.bell;

        /// <summary>
        /// Both menu item colours come from the highest unread priority, through the helper's
        /// priority-to-colour mapping.
        /// </summary>
        public Color AnnouncementsMenuItemForeColor =>
            AnnouncementHelper.GetMenuItemPriorityForeColor(MaxUnreadAnnouncementPriority);

        public Color AnnouncementsMenuItemBackColor =>
            AnnouncementHelper.GetMenuItemPriorityBackColor(MaxUnreadAnnouncementPriority);

        /// <summary>
        /// Bold while fewer ids are read than announcements are visible; for example, 4 visible and
        /// 2 read gives bold. A new Font is built from the passed one each time.
        /// </summary>
        public Font GetAnnouncementsMenuItemFont(Font originalFont)
        {
            if (ReadAnnouncements.Count() < VisibleAnnouncementsCount)
                return new Font(originalFont, FontStyle.Bold);
            else
                return new Font(originalFont, FontStyle.Regular);
        }

        /// <summary>
        /// Built on first access and hidden at first; ToggleAnnouncementListControl adds this
        /// single instance to a parent, removes it and reuses it.
        /// </summary>
        private AnnouncementListControl AnnouncementListCtrl
        {
            get
            {
                if (_announcementListCtrl == null)
                {
                    _announcementListCtrl = new AnnouncementListControl(this);
                    _announcementListCtrl.Visible = false;
                }
                return _announcementListCtrl;
            }
        }

        public event FilesRequestedHandler FilesRequested;
        public event AnnouncementsChangedHandler AnnouncementsChanged;
        public event ShipOrderByIdRequestedHandler ShipOrderByIdRequested;
        public event UnshipOrderByIdRequestedHandler UnshipOrderByIdRequested;
        public event GetCurrentSettingsHandler GetCurrentSettings;
        public event ApplySettingsHandler ApplySettings;
        public event LogMessageHandler LogMessage;
        /// <summary>
        /// These handlers return Task, so the client awaits the host's work before it replies to
        /// the hub.
        /// </summary>
        public delegate Task ApplySettingsHandler(ApplySettingsEventArgs settings);
        public delegate Task GetCurrentSettingsHandler(GetCurrentSettingsEventArgs settings);
        public delegate Task LogMessageHandler(string message);

        /// <summary>
        /// Any exception during setup is logged and not rethrown, so the caller always gets an
        /// instance.
        /// </summary>
        public RealTimeSupportClient(InstallationProduct product, string productVersion, string TeamName, string webServiceURL, string userName, string password, Control dockControl, ToolStrip menuToolStrip, string markerId = null)
        {
            try
            {
                // Settings are scoped by the product name, and their own log messages are passed
                // on through LogStatusAsync.
                _settings = new RTSSettings(product.ToString());
                _settings.LogMessage += (msg) => LogStatusAsync(msg);

                _product = product;
                _productVersion = productVersion;
                _teamName = TeamName;
                _webServiceURL = webServiceURL;
                _userName = userName;
                _password = password;
                _markerId = markerId;
                // A null or empty marker id passes string.Empty to GetHubMarker, which then asks
                // the local provider for the stored id or creates one.
                if (string.IsNullOrEmpty(_markerId))
                {
                    // Try to get the installation MarkerId (or set it on the now most recently used device when installing for the first time).
                    _markerId = GetHubMarker(string.Empty);
                }
                // Must come after the credential fields are assigned, because CreateSenderHub
                // reads TeamName, WebServiceURL, UserName and _password.
                _senderHub = CreateSenderHub();

                _dockControl = dockControl;
                _menuToolStrip = menuToolStrip;
                if (_menuToolStrip != null)
                {
                    // Removes any earlier announcements item before inserting at index 0. The new
                    // item stays hidden until SetAnnouncements first runs.
                    _menuToolStrip.Items.RemoveByKey(_TEXT_ANNOUNCEMENT_MENUITEM);
                    _announcementsMenuItem = CreateAnnouncementMenuItem();
                    _menuToolStrip.Items.Insert(0, _announcementsMenuItem);
                }
            }
            catch (Exception ex)
            {
                LogStatusAsync(ex.ToString()).Wait();
            }
        }

        /// <summary>
        /// Does nothing when already connected. After the retry policy returns, registration and
        /// announcement setup run even if the connection is still not up. Both check the state
        /// themselves and only log in that case, and an exception from either is logged as a
        /// connection error.
        /// </summary>
        public async Task ConnectAsync()
        {
            try
            {
                var connection = _senderHub.Connection;
                if (connection.State != HubConnectionState.Connected)
                {
                    await LogStatusAsync(string.Format(_TEXT_CONNECTING_TO, Environment.GetEnvironmentVariable("RTS_HUB_URL") ?? _URL));
                    await _retryPolicy.UsePolicy(() => connection.StartAsync(), LogConnectionErrorAsync);
                    if (connection.State == HubConnectionState.Connected)
                    {
                        await LogStatusAsync(string.Format(_TEXT_CONNECTED_WITH_CONNECTIONID, connection.ConnectionId));
                    }

                    // Registration comes before the announcements are loaded; the same pair runs
                    // again in the Reconnected handler.
                    await RegisterInstallation();
                    await InitAnnouncements();
                }
            }
            catch (Exception ex)
            {
                await LogStatusAsync(string.Format(_TEXT_CONNECTION_ERROR, ex.Message));
            }
        }

        /// <summary>
        /// Skipped when already disconnected. StopAsync raises Closed, whose handler stops the
        /// announcement timer and logs the disconnect.
        /// </summary>
        public async Task Disconnect()
        {
            try
            {
                var connection = _senderHub.Connection;
                if (connection.State != HubConnectionState.Disconnected)
                {
                    await LogStatusAsync(_TEXT_DISCONNECTING);
                    await connection.StopAsync();
                    await LogStatusAsync(_TEXT_DISCONNECTED);
                }
            }
            catch (Exception ex)
            {
                await LogStatusAsync(string.Format(_TEXT_CONNECTION_ERROR, ex.Message));
            }
        }

        /// <summary>
        /// Wraps the name, content and correlation id in one RequestedFiles message for the hub; a
        /// send failure is logged with the full exception and not thrown.
        /// </summary>
        public async Task SendRequestedFilesAsync(Guid correlationId, string fileName, byte[] content)
        {
            try
            {
                if (string.IsNullOrWhiteSpace(fileName))
                    await LogStatusAsync(_TEXT_NO_FILENAME_ERROR);
                if(content == null)
                    await LogStatusAsync(_TEXT_NO_FILES_ERROR);
                await LogStatusAsync(_TEXT_SENDING_REQUESTED_FILES);
                var files = new RequestedFiles { CorrelationId = correlationId, Name = fileName, Content = content };
                await _senderHub.SendRequestedFilesAsync(files);
                await LogStatusAsync(string.Format(_TEXT_REQUESTED_FILES_SENT, correlationId));
            }
            catch (Exception ex)
            {
                await LogStatusAsync(string.Format(_TEXT_SENDING_REQUESTED_FILES_ERROR, ex.ToString()));
            }
        }

        /// <summary>
        /// Reports a failed shipment with its error and detail under the correlation id of the
        /// request; a send failure is logged, not thrown.
        /// </summary>
        public async Task OrderShippingFailedAsync(Guid correlationId, int orderId, Error error, ShipDetail detail)
        {
            try
            {
                await LogStatusAsync(_SEND_TEXT_SHIP_BY_ID_FAILED);
                var shipFailure = new ShipFailure { CorrelationId = correlationId, OrderId = orderId, Error = error, Detail = detail };
                await _senderHub.OrderShippingFailedAsync(shipFailure);
                await LogStatusAsync(string.Format(_TEXT_SHIP_BY_ID_FAILED_SEND, correlationId));
            }
            catch (Exception ex)
            {
                await LogStatusAsync(string.Format(_TEXT_SHIP_BY_ID_FAILURE_ERROR, ex.ToString()));
            }
        }

        /// <summary>
        /// Success counterpart of OrderShippingFailedAsync: the same flow without an error object.
        /// </summary>
        public async Task OrderShippingSuccessfulAsync(Guid correlationId, int orderId, ShipDetail detail)
        {
            try
            {
                await LogStatusAsync(_SEND_TEXT_SHIP_BY_ID_SUCCESS);
                var shipSuccess = new ShipSuccess { CorrelationId = correlationId, OrderId = orderId, Detail = detail };
                await _senderHub.OrderShippingSuccessfulAsync(shipSuccess);
                await LogStatusAsync(string.Format(_TEXT_SHIP_BY_ID_SUCCESS_SEND, correlationId));
            }
            catch (Exception ex)
            {
                await LogStatusAsync(string.Format(_TEXT_SHIP_BY_ID_SUCCESS_ERROR, ex.ToString()));
            }
        }

        /// <summary>
        /// Right-aligned, starts hidden, and keyed by _TEXT_ANNOUNCEMENT_MENUITEM so the
        /// constructor can find and remove it. Clicking it toggles the announcement list inside
        /// _dockControl.
        /// </summary>
        private ToolStripMenuItem CreateAnnouncementMenuItem()
        {
            var menuItem = new ToolStripMenuItem()
            {
                Alignment = ToolStripItemAlignment.Right,
                BackgroundImageLayout = ImageLayout.None,
                Font = new Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point, ((byte)(204))),
                ForeColor = SystemColors.MenuText,
                Image = Resources.bell,
                ImageAlign = ContentAlignment.MiddleLeft,
                Name = _TEXT_ANNOUNCEMENT_MENUITEM,
                Padding = new Padding(4, 0, 0, 0),
                Size = new Size(69, 24),
                TextAlign = System.Drawing.ContentAlignment.MiddleLeft,
                ToolTipText = "Announcements",
                Visible = false
            };
            menuItem.Click += (sender, e) => ToggleAnnouncementListControl(_dockControl);
            return menuItem;
        }

        /// <summary>
        /// Shows the list when it is hidden and hides it when it is visible. On show, it is docked
        /// to the parent's right edge at full client height. Example: client width 800, right
        /// padding 10 and control width 300 give Left = 490. Exceptions are logged synchronously.
        /// </summary>
        public void ToggleAnnouncementListControl(Control parent)
        {
            try
            {
                using (new WaitCursor())
                {
                    var ctrl = AnnouncementListCtrl;
                    if (ctrl.Visible)
                    {
                        ctrl.Hide();
                        // Hiding also detaches the control, so the next show adds it again and
                        // recomputes its position from the parent's current size.
                        if (parent.Controls.Contains(ctrl))
                        {
                            parent.Controls.Remove(ctrl);
                        }
                        return;
                    }

                    if (!parent.Controls.Contains(ctrl))
                    {
                        parent.Controls.Add(ctrl);
                        ctrl.Left = parent.ClientSize.Width - parent.Padding.Right - ctrl.Width;
                        ctrl.Top = 0;
                        ctrl.Height = parent.ClientSize.Height;
                        // The anchors keep the list on the right edge and at full height as the
                        // parent resizes.
                        ctrl.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Right;
                    }
                    ctrl.BringToFront();
                    ctrl.Show();
                }
            }
            catch (Exception e)
            {
                LogStatusAsync(e.ToString()).Wait();
            }
        }

        /// <summary>
        /// Automatic reconnects do not pass through ConnectAsync, so Reconnected repeats its
        /// registration and announcement loading. Closed stops the expiry timer so it does not poll
        /// a dead connection.
        /// </summary>
        private void AttachConnectionEventHandlers(HubConnection connection)
        {
            connection.Closed += async err =>
            {
                _announcementTimer?.Stop();
                await LogStatusAsync(err == null ? _TEXT_DISCONNECTED : string.Format(_TEXT_DISCONNECTED_WITH_ERROR, err.GetAllMessages()));
            };
            connection.Reconnecting += err => LogStatusAsync(err == null ? _TEXT_RECONNECTING : string.Format(_TEXT_RECONNECTING_WITH_ERROR, err.GetAllMessages()));
            connection.Reconnected += async connectionId =>
            {
                await LogStatusAsync(string.Format(_TEXT_RECONNECTED, connectionId));
                await RegisterInstallation();
                await InitAnnouncements();
            };
        }

        /// <summary>
        /// Receiver join and leave events are only logged; the other hub callbacks are routed to
        /// the handlers below, which raise the client's own events.
        /// </summary>
        private void AttachHubSenderHandlers(ISenderHubClient hub)
        {
            hub.ReceiverJoined += receiver => LogStatusAsync(string.Format(_TEXT_RECEIVER_JOINED, receiver.DisplayName, receiver.FingerprintId));
            hub.ReceiverLeft += receiver => LogStatusAsync(string.Format(_TEXT_RECEIVER_LEFT, receiver.DisplayName, receiver.FingerprintId));
            hub.FilesRequested += OnFilesRequested;
            hub.AnnouncementsChanged += OnAnnouncementsChanged;
            hub.ShipOrderByIdRequested += OnShipOrderByIdRequested;
            hub.UnshipOrderByIdRequested += OnUnshipOrderByIdRequested;
            hub.SettingsPushed += OnSettingsPushed;
        }

        /// <summary>
        /// Replies to every push through SendAppliedSettingsAsync. Without an ApplySettings handler
        /// it sends an empty reply. Pushed values are turned into strings. Unless ForceApply is set
        /// and a GetCurrentSettings handler exists, the user sees each key's current and requested
        /// values and picks which to apply. With ForceApply, or with no GetCurrentSettings handler,
        /// every pushed setting is applied without asking.
        /// </summary>
        private async Task OnSettingsPushed(PushedSettings settings)
        {
            try
            {
                await LogStatusAsync(string.Format(_TEXT_PUSHED_SETTINGS, settings.CorrelationId));

                if (ApplySettings == null)
                {
                    await LogStatusAsync(_TEXT_APPLY_SETTINGS_EVENT_NOT_HANDLED_ERROR);
                    await SendAppliedSettingsAsync(settings.CorrelationId, null);
                    return;
                }

                IDictionary<string, string> settingsToApply = settings.Settings.ToDictionary(kvp => kvp.Key, kvp => kvp.Value.ToString());
                if (!settings.ForceApply)
                {
                    if (GetCurrentSettings != null)
                    {
                        var settingsEventArgs = new GetCurrentSettingsEventArgs(settings.Settings.Keys);
                        await GetCurrentSettings?.Invoke(settingsEventArgs);
                        var dialogSettings = settings.Settings.ToDictionary(
                            kvp => kvp.Key,
                            kvp => (settingsEventArgs.CurrentSettings[kvp.Key], kvp.Value.ToString())
                        );

                        settingsToApply = AcceptSettingsDialog.AskToAcceptSettings(dialogSettings, settings.RequestedBy.GetUserText());
                        // An empty choice is logged but still goes through ApplySettings and the
                        // reply, so the hub gets an answer for this correlation id either way.
                        if (!settingsToApply.Any())
                        {
                            await LogStatusAsync("User declined applying all settings");
                        }
                    }
                }

                await LogStatusAsync(settingsToApply.GetSettingsListText($"Applying settings requested by user {settings.RequestedBy.GetUserText()} :", settings.ForceApply ? "ForceApply is enabled." : string.Empty));

                var applySettingsEventArgs = new ApplySettingsEventArgs(settingsToApply);
                await ApplySettings(applySettingsEventArgs);

                await LogStatusAsync(applySettingsEventArgs.AppliedSettings.GetSettingsListText($"Successfully applied the following settings:", string.Empty));
                // Applied values are boxed to object to match the dictionary type that
                // SendAppliedSettingsAsync sends.
                Dictionary<string, object> appliedSettings = applySettingsEventArgs.AppliedSettings.ToDictionary(kvp => kvp.Key, kvp => (object)kvp.Value);
                await SendAppliedSettingsAsync(settings.CorrelationId, appliedSettings);
            }
            catch (Exception ex)
            {
                await LogStatusAsync(ex.ToString());
            }
        }

        /// <summary>
        /// Only logs and forwards the filters to the host; nothing is sent back to the hub from
        /// here.
        /// </summary>
        private async Task OnFilesRequested(CollectableFilesFilters filters)
        {
            try
            {
                await LogStatusAsync(string.Format(_TEXT_REQUESTED_FILES, filters.CorrelationId));
                if (FilesRequested != null)
                {
                    await FilesRequested(filters);
                }
            }
            catch (Exception ex)
            {
                await LogStatusAsync(ex.ToString());
            }
        }

        /// <summary>
        /// Adds the prefix. For example, "Registered successfully." is passed on as "RTS:
        /// Registered successfully.". Nothing is raised when no LogMessage handler is attached.
        /// </summary>
        private async Task LogStatusAsync(string status)
        {
            LogMessage?.Invoke(string.Format(_TEXT_LOG_RTS, status));
        }

        /// <summary>
        /// A delay value means the policy will try again after that many seconds; null means it has
        /// given up. GetAllMessages puts the messages of the exception and its inner exceptions
        /// into the text.
        /// </summary>
        private async Task LogConnectionErrorAsync(Exception ex, TimeSpan? retryDelay)
        {
            await LogStatusAsync(string.Format(_TEXT_CONNECTION_ERROR, ex.GetAllMessages()) + (retryDelay.HasValue ? string.Format(_TEXT_RETRYING_IN, retryDelay.Value.TotalSeconds) : _TEXT_WILL_NOT_RETRY));
        }

        /// <summary>
        /// Builds the address from the base URL (environment or default), appends the hub route,
        /// then sets the scheme. The connection and hub handlers are attached here, before any
        /// connect, so no event is missed.
        /// </summary>
        private ISenderHubClient CreateSenderHub()
        {
            var address = new Uri((Environment.GetEnvironmentVariable("RTS_HUB_URL") ?? _URL).WithRoute(_ROUTE)).WithScheme(Environment.GetEnvironmentVariable("RTS_HUB_SCHEME") ?? _SCHEME);
            var hub = new SenderHubClient(address, TeamName, WebServiceURL, UserName, _password, null);
            AttachConnectionEventHandlers(hub.Connection);
            AttachHubSenderHandlers(hub);
            return hub;
        }

        /// <summary>
        /// Instance shortcut that scopes the marker provider to this client's product name.
        /// </summary>
        private string GetHubMarker(string markerIdDefault) => GetHubMarker(_product.ToString(), markerIdDefault);
        /// <summary>
        /// A non-empty default is returned as is. Otherwise LocalUserMarkerIdProvider for the
        /// product returns the stored marker id, or stores a new one and returns it.
        /// </summary>
        public static string GetHubMarker(string productName, string markerIdDefault = null)
        {
            var markerProvider = new LocalUserMarkerIdProvider(productName);
            return string.IsNullOrEmpty(markerIdDefault) ? markerProvider.GetOrSetMarkerId() : markerIdDefault;
        }

        /// <summary>
        /// The machine name is derived from the marker id, not from the host machine.
        /// </summary>
        private InstallationMeta ConstructInstallationMeta(string markerId)
        {
            return new InstallationMeta
            {
                Product = _product,
                ProductVersion = _productVersion,
                MachineName = string.Format(_MACHINE_NAME, markerId),
                MarkerId = markerId
            };
        }

        /// <summary>
        /// Logs and returns when not connected. An unsuccessful registration throws through
        /// ThrowIfUnsuccessful to the caller, so the receiver listing and the success message are
        /// skipped. The subscribed receivers are only logged.
        /// </summary>
        private async Task RegisterInstallation()
        {
            if (_senderHub.Connection.State != HubConnectionState.Connected)
            {
                await LogStatusAsync(_TEXT_CANNOT_REGISTER);
                return;
            }

            await LogStatusAsync(string.Format(_TEXT_REGISTERING_INSTALLATION, _markerId, MarkerCRC));

            var installationMeta = ConstructInstallationMeta(_markerId);
            var registerResult = await _senderHub.RegisterInstallationAsync(installationMeta);
            registerResult.ThrowIfUnsuccessful();

            var subscribedReceiversResult = await _senderHub.ListSubscribedReceiversAsync();
            var receivers = subscribedReceiversResult.Data;
            foreach (var receiver in receivers)
            {
                await LogStatusAsync(string.Format(_TEXT_SUBSCRIBED_RECEIVER, receiver.DisplayName));
            }

            await LogStatusAsync(_TEXT_REGISTERED);
        }

        /// <summary>
        /// Always refetches the full list from the hub rather than patching it, then refreshes the
        /// menu item and raises AnnouncementsChanged. It runs on hub notice, on InitAnnouncements,
        /// when the expiry timer drops items, and after read or dismiss changes. Errors are logged.
        /// </summary>
        private async Task OnAnnouncementsChanged()
        {
            try
            {
                await LogStatusAsync(_TEXT_ANNOUNCEMENTS_CHANGED);

                // Goes through the locked setter; the fetch has already pruned the read and
                // dismissed sets against the new ids.
                ActiveAnnouncements = await GetActiveAnnouncements();
                await SetAnnouncements();

                if (AnnouncementsChanged != null)
                {
                    await AnnouncementsChanged();
                }
            }
            catch (Exception ex)
            {
                await LogStatusAsync(ex.ToString());
            }
        }

        /// <summary>
        /// Does nothing when there is no menu item. Send runs the update on the UI thread and
        /// blocks until it is done. The item is hidden while its text, font and colours change and
        /// shown again at the end.
        /// </summary>
        private async Task SetAnnouncements()
        {
            if (_announcementsMenuItem == null)
            {
                return;
            }

            // The count is taken before marshalling to the UI thread, so it reflects the state at
            // call time.
            var countNew = NewAnnouncementsCount;

            try
            {
            _syncContext.Send(o =>
            {
                _announcementsMenuItem.Visible = false;
                _announcementsMenuItem.Text = String.Empty;
                if (countNew > 0)
                {
                    // For example, 2 new gives the text "2 new"; with 0 the text stays empty and
                    // only the bell icon shows.
                    _announcementsMenuItem.Text = $"{countNew} new";
                }
                _announcementsMenuItem.Image = AnnouncementsIcon;
                _announcementsMenuItem.Font = GetAnnouncementsMenuItemFont(_announcementsMenuItem.Font);

                AnnouncementPriority maxPriority = MaxUnreadAnnouncementPriority;
                // For a high-priority unread announcement the blink timer sets the colours; for
                // any other priority blinking stops and fixed colours are set.
                if (maxPriority == AnnouncementPriority.High)
                {
                    _blinkTimer.Start();
                }
                else
                {
                    _blinkTimer.Stop();
                    _announcementsMenuItem.BackColor = AnnouncementsMenuItemBackColor;
                    _announcementsMenuItem.ForeColor = AnnouncementsMenuItemForeColor;
                }
                _announcementsMenuItem.Visible = true;
            }, null);
            }
            catch (Exception ex)
            {
                await LogStatusAsync("Error in RTS CLient SetAnnouncements: " + ex.ToString());
            }
        }

        /// <summary>
        /// Unlike the ship handler this returns a result to the hub. With no handler, or on an
        /// exception, it returns an error result with Guid.Empty and order 0 instead of throwing.
        /// </summary>
        private async Task<UnshipResult> OnUnshipOrderByIdRequested(UnshipOrderById unshipOrder, ReceiverMeta receiverMeta, ExternalUser externalUser)
        {
            try
            {
                await LogStatusAsync(_TEXT_UNSHIP_ORDER_BY_ID);
                if (UnshipOrderByIdRequested != null)
                {
                    return await UnshipOrderByIdRequested(unshipOrder, receiverMeta, externalUser);
                }

                return new UnshipResult
                {
                    CorrelationId = Guid.Empty,
                    OrderId = 0,
                    Error = new Error() { Message = "UnshipOrderByIdRequested not found!" }
                };
            }
            catch (Exception ex)
            {
                return new UnshipResult
                {
                    CorrelationId = Guid.Empty,
                    OrderId = 0,
                    Error = new Error() { Message = ex.Message }
                };
            }
        }

        /// <summary>
        /// Returns nothing to the hub; handler exceptions are logged and not thrown.
        /// </summary>
        private async Task OnShipOrderByIdRequested(ShipOrderById shipOrder, ReceiverMeta receiverMeta, ExternalUser externalUser)
        {
            try
            {
                await LogStatusAsync(_TEXT_SHIP_ORDER_BY_ID);
                if (ShipOrderByIdRequested != null)
                {
                    await ShipOrderByIdRequested(shipOrder, receiverMeta, externalUser);
                }
            }
            catch (Exception ex)
            {
                await LogStatusAsync(ex.ToString());
            }
        } 

        /// <summary>
        /// Timers are created once and kept across reconnects; later calls only reload and restart.
        /// The blink timer is created but not started here; SetAnnouncements starts it when needed.
        /// </summary>
        private async Task InitAnnouncements()
        {
            if (_announcementTimer == null)
            {
                _announcementTimer = new System.Timers.Timer(_ANNOUNCEMENT_TIMER_INTERVAL);
                _announcementTimer.AutoReset = true;
                _announcementTimer.Elapsed += _announcementTimer_Elapsed;
            }
            if(_blinkTimer == null)
            {
                _blinkTimer = new System.Timers.Timer(_BLINK_INTERVAL);
                _blinkTimer.AutoReset = true;
                _blinkTimer.Elapsed += _blinkTimer_Elapsed;
            }
            await OnAnnouncementsChanged();
            _announcementTimer.Start();
        }

        /// <summary>
        /// Runs on a timer thread and marshals colour changes through Send. Every 250 ms it swaps
        /// between high-priority and neutral colours. Any failure, or a missing menu item, stops
        /// blinking.
        /// </summary>
        private void _blinkTimer_Elapsed(object sender, ElapsedEventArgs e)
        {
            if (_announcementsMenuItem == null)
            {
                _blinkTimer.Stop();
                return;
            }
            try
            {
                _syncContext.Send(o =>
                {
                    if (_blinkPhase)
                    {
                        _announcementsMenuItem.BackColor = AnnouncementHelper.GetMenuItemPriorityBackColor(AnnouncementPriority.High);
                        _announcementsMenuItem.ForeColor = AnnouncementHelper.GetMenuItemPriorityForeColor(AnnouncementPriority.High);
                    }
                    else
                    {
                        _announcementsMenuItem.BackColor = AnnouncementHelper.GetMenuItemPriorityBackColor(AnnouncementPriority.None);
                        _announcementsMenuItem.ForeColor = AnnouncementHelper.GetMenuItemPriorityForeColor(AnnouncementPriority.None);
                    }
                }, null);
                _blinkPhase = !_blinkPhase;
            }
            catch
            {
                _blinkTimer.Stop();
            }
        }

        /// <summary>
        /// Stops its own timer during the pass so ticks cannot overlap, and the finally block
        /// restarts it. The getter may first trigger a lazy fetch.
        /// </summary>
        private void _announcementTimer_Elapsed(object sender, ElapsedEventArgs e)
        {
            try
            {
                if (ActiveAnnouncements == null)
                {
                    return;
                }

                _announcementTimer.Stop();

                var now = DateTimeOffset.UtcNow;
                var count = ActiveAnnouncements.Count();
                // Keeps announcements with no ActiveUntil or one not yet passed. Example: 3 items,
                // one ending at 10:00, checked at 10:01, gives 2. The count differs, so a full
                // refresh follows.
                ActiveAnnouncements = ActiveAnnouncements.Where(a => !a.ActiveUntil.HasValue || a.ActiveUntil >= now);
                if (ActiveAnnouncements.Count() != count)
                {
                    OnAnnouncementsChanged().Wait();
                }
            }
            catch (Exception ex)
            {
                LogStatusAsync(ex.ToString()).Wait();
            }
            finally
            {
                _announcementTimer.Start();
            }
        }

        /// <summary>
        /// Returns an empty list, not null, when not connected. An unsuccessful hub result throws.
        /// A successful fetch also prunes the read and dismissed sets to the ids it received.
        /// </summary>
        private async Task<IEnumerable<Announcement>> GetActiveAnnouncements(DateTimeOffset? newerThan = null)
        {
            if (_senderHub.Connection.State != HubConnectionState.Connected)
            {
                await LogStatusAsync(_TEXT_CANNOT_GET_ANNOUNCEMENTS);
                return new List<Announcement>();
            }

            await LogStatusAsync(string.Format(_TEXT_GETTING_ANNOUNCEMENTS, _teamName, _markerId, _userName, newerThan));
            var announcementResult = await _senderHub.GetActiveAnnouncements();
            announcementResult.ThrowIfUnsuccessful();

            var announcements = announcementResult.Data;
            await LogStatusAsync(_TEXT_ANNOUNCEMENTS_RECEIVED);

            RefreshStateCollections(announcements); //remove ids that are no longer active

            return announcements;
        }

        /// <summary>
        /// Loads each stored set from settings, using the in-memory set as the default, and keeps
        /// only ids still active. The result is then written back. Example: stored read ids {a,b,c}
        /// and active ids {b,c,d} give {b,c}.
        /// </summary>
        private void RefreshStateCollections(IEnumerable<Announcement> list)
        {
            var idsAvailable = list.Select(a => a.Id).ToHashSet();
            _readAnnouncements = _settings.GetCollection<string>(Setting.AnnouncementsReadIDs, _readAnnouncements).Intersect(idsAvailable).ToHashSet();
            _settings.SetCollection(Setting.AnnouncementsReadIDs, _readAnnouncements);
            _dismissedAnnouncements = _settings.GetCollection<string>(Setting.AnnouncementsDismissedIDs, _dismissedAnnouncements).Intersect(idsAvailable).ToHashSet();
            _settings.SetCollection(Setting.AnnouncementsDismissedIDs, _dismissedAnnouncements);
        }

        /// <summary>
        /// Adding an id that is already present, or removing one that is absent, changes nothing.
        /// The set is saved to settings and a refresh refetches the list and redraws the menu item.
        /// </summary>
        public void SetAnnouncementRead(string id, bool value)
        {
            try
            {
                if (value)
                {
                    _readAnnouncements.Add(id);
                }
                else
                {
                    _readAnnouncements.Remove(id);
                }
                _settings.SetCollection(Setting.AnnouncementsReadIDs, _readAnnouncements);
                OnAnnouncementsChanged();
            }
            catch (Exception e)
            {
                LogStatusAsync(e.ToString()).Wait();
            }
        }

        /// <summary>
        /// Dismissing also marks the id read, which keeps dismissed ids out of the unread priority.
        /// Un-dismissing leaves the read state unchanged. Dismissing runs two refreshes, one
        /// through SetAnnouncementRead and one here.
        /// </summary>
        public void SetAnnouncementDismissed(string id, bool value)
        {
            try
            {
                if (value)
                {
                    SetAnnouncementRead(id, true);
                    _dismissedAnnouncements.Add(id);
                }
                else
                {
                    _dismissedAnnouncements.Remove(id);
                }
                _settings.SetCollection(Setting.AnnouncementsDismissedIDs, _dismissedAnnouncements);
                OnAnnouncementsChanged();
            }
            catch (Exception e)
            {
                LogStatusAsync(e.ToString()).Wait();
            }
        }

        /// <summary>
        /// Logs and returns when not connected; a send failure is logged, not thrown.
        /// </summary>
        public async Task StoreSettingsAsync(IDictionary<string, object> settingsDict)
        {
            if (_senderHub.Connection.State != HubConnectionState.Connected)
            {
                await LogStatusAsync(_TEXT_CANNOT_SEND_SETTINGS);
                return;
            }

            await LogStatusAsync(_TEXT_SETTINGS_SENDING);

            try
            {
                await _senderHub.StoreSettingsAsync(settingsDict);
                await LogStatusAsync(_TEXT_SETTINGS_SENT);
            }
            catch (Exception ex)
            {
                await LogStatusAsync(ex.ToString());
            }
        }

        /// <summary>
        /// The text is converted to a dictionary with the ToDictionary extension and passed to
        /// StoreSettingsAsync.
        /// </summary>
        public async Task StoreSettingsFileAsync(string fileContent)
        {
            StoreSettingsAsync(fileContent.ToDictionary());
        }

        /// <summary>
        /// A null settings dictionary is sent as an empty one, so every reply carries a dictionary.
        /// </summary>
        private async Task SendAppliedSettingsAsync(Guid correlationId, IDictionary<string, object> settings)
        {
            try
            {
                var appliedSettingsReq = new AppliedSettings
                {
                    CorrelationId = correlationId,
                    Settings = settings ?? new Dictionary<string, object>()
                };

                await LogStatusAsync(_TEXT_SENDING_APPLIED_SETTINGS);
                await _senderHub.SettingsAppliedAsync(appliedSettingsReq);
                await LogStatusAsync(string.Format(_TEXT_APPLIED_SETTINGS_SENT, correlationId));
            }
            catch (Exception ex)
            {
                await LogStatusAsync(string.Format(_TEXT_SENDING_APPLIED_SETTINGS_ERROR, ex.ToString()));
            }
        }

        /// <summary>
        /// A Guid.Empty correlation id, like the one in the fallback results from
        /// OnUnshipOrderByIdRequested, makes this return without sending; send failures are logged.
        /// </summary>
        public async Task UpdateActionStatusAsync(Guid correlationId, int orderId, ActionType action, ActionStatuses status,
            Severity severity = Severity.Ok, string customMessage = "")
        {
            if (correlationId.Equals(Guid.Empty)) return;
            try
            {
                var updateActionStatus = new ActionStatus
                {
                    CorrelationId = correlationId,
                    EntityId = orderId,
                    Action = action,
                    Status = status,
                    CustomMessage = customMessage,
                    Severity = severity
                };
                await _senderHub.UpdateActionStatusAsync(updateActionStatus);
            }
            catch (Exception ex)
            {
                await LogStatusAsync(ex.ToString());
            }
        }
    }
}
