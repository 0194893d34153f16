/*
 * Shows the announcements held by an IRealTimeSupportClient as a stack of AnnouncementCard
 * controls, with toolbar filters for unread and dismissed items and counters for total, new and
 * dismissed. The client owns all announcement state, and the getters below read it fresh on each
 * call. LoadAnnouncements rebuilds every card whenever the client raises AnnouncementsChanged, a
 * filter toggles or a card is dismissed. UI work goes through the SynchronizationContext captured
 * at construction. Dragging the left splitter widens the control while its right edge stays put.
 */
using EvnoLia.RealTimeSupport.Client.SignalR.Delegates;
using EvnoLia.RealTimeSupport.Client.WinForms.Properties;
using EvnoLia.RealTimeSupport.Rest.ResponseModels;
using ShipBridge.ExtensibilityCSharp;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Threading;
using System.Threading.Tasks;
using System.Windows.Forms;

namespace EvnoLia.RealTimeSupport.Client.WinForms
{
    public partial class AnnouncementListControl : UserControl
    {
        #region Constants & Fields

        private const string _FMT_TOTAL = "{0} total";
        private const string _FMT_NEW = "{0} new";
        private const string _FMT_DISMISSED = "{0} dismissed";

        private readonly IRealTimeSupportClient _rtsClient;

        private RTSSettings _settings
        {
            get { return _rtsClient.Settings; }
        }

        private IEnumerable<Announcement> _active
        {
            get { return _rtsClient.ActiveAnnouncements; }
        }

        private IEnumerable<string> _read
        {
            get { return _rtsClient.ReadAnnouncements; }
        }

        private IEnumerable<string> _dismissed
        {
            get { return _rtsClient.DismissedAnnouncements; }
        }

        /// <summary>
        /// Captured when the control is constructed, so building it on the UI thread lets
        /// LoadAnnouncements and SetCounters marshal work there from whatever thread raises
        /// AnnouncementsChanged.
        /// </summary>
        private SynchronizationContext _syncContext = SynchronizationContext.Current;
        /// <summary>
        /// True while LoadAnnouncements runs, so the Leave handler ignores focus moves caused by
        /// the rebuild.
        /// </summary>
        private bool _loading = false;
        /// <summary>
        /// Set between a left mouse-down and mouse-up on the splitter; MouseMove resizes only while
        /// it is set.
        /// </summary>
        private bool _splitterCLicked = false;
        #endregion

        #region Constructor

        /// <summary>
        /// InitializeComponent must run before LoadSettings and LoadAnnouncements, which use the
        /// designer controls; the change handler reloads synchronously and returns a completed
        /// task.
        /// </summary>
        public AnnouncementListControl(IRealTimeSupportClient rtsCLient)
        {
            _rtsClient = rtsCLient;
            InitializeComponent();
            LoadSettings();
            LoadAnnouncements();

            _rtsClient.AnnouncementsChanged += () =>
            {
                LoadAnnouncements();
                return Task.CompletedTask;
            };
        }
        #endregion

        #region Load/save settings

        private void LoadSettings()
        {
            // 320 is used when no width has been saved yet.
            Width = _settings.GetInt(Setting.AnnouncementListWidth, 320);
        }

        private void SaveSettings()
        {
            _settings.SetInt(Setting.AnnouncementListWidth, Width);
        }
        #endregion

        /// <summary>
        /// Removed cards are disposed, so their window handles do not pile up over rebuilds.
        /// </summary>
        private void ClearCards()
        {
            var oldCards = pnlList.Controls.Cast<Control>().ToList();
            pnlList.Controls.Clear();
            foreach (var old in oldCards)
                old.Dispose();
        }

        /// <summary>
        /// Where is deferred, so the read and dismissed sets are checked when the result is
        /// enumerated. Dismissed items are dropped unless btnShowAll is checked, and read items are
        /// dropped when btnCountNew is checked.
        /// </summary>
        private IEnumerable<Announcement> FilterList(IEnumerable<Announcement> list)
        {
            var lst = list;
            if (btnCountNew.Checked)
            {
                lst = lst.Where(a => !_read.Contains(a.Id));
            }
            if (!btnShowAll.Checked)
            {
                lst = lst.Where(a => !_dismissed.Contains(a.Id));
            }
            return lst;
        }

        private void SetCounters()
        {
            // Example: 5 active, 1 dismissed and 3 read, one of which is dismissed, gives 4 total
            // and 4 - 2 = 2 new. Dismissed read items are left out so they are not subtracted
            // twice.
            var notDismissedCount = _active.Count() - _dismissed.Count();
            var newCount = notDismissedCount - _read.Except(_dismissed).Count();
            _syncContext.Send
            (
                _ =>
                {
                    lblCountTotal.Text = string.Format(_FMT_TOTAL, notDismissedCount);
                    btnCountNew.Text = string.Format(_FMT_NEW, newCount);
                    lblDismissed.Text = string.Format(_FMT_DISMISSED, _dismissed.Count());
                    // The dismissed label and the Show toggle appear only when something has been
                    // dismissed.
                    lblDismissed.Visible
                        = btnShowAll.Visible
                        = _dismissed.Count() > 0;
                }
                , null
            );
        }

        private void LoadAnnouncements()
        {
            _loading = true;
            try
            {
                _syncContext.Send
                (
                    _ =>
                    {
                        // Read before the cards are cleared so the scroll position can be restored
                        // afterwards.
                        var scrollTop = pnlList.VerticalScroll.Value;

                        using (new WaitCursor(this))
                        using (new Disabler(pnlMain))
                        {
                            var filtered = FilterList(_active);

                            pnlList.SuspendLayout();
                            try
                            {
                                ClearCards();
                                foreach (var a in filtered)
                                {
                                    var wasRead = _read.Contains(a.Id);
                                    var wasDismissed = _dismissed.Contains(a.Id);
                                    // Reading a card only updates the counters, while dismissing
                                    // one rebuilds the whole list so the filter and dismissed
                                    // state are applied again.
                                    var card = new AnnouncementCard(a, wasRead, wasDismissed, _settings);
                                    card.AnnouncementRead += id =>
                                    {
                                        _rtsClient.SetAnnouncementRead(id, true);
                                        SetCounters();
                                        pnlList.Focus();
                                    };
                                    card.AnnouncementDismissed += id =>
                                    {
                                        _rtsClient.SetAnnouncementDismissed(id, true);
                                        LoadAnnouncements(); // guarantees that card shows dismissed state correctly
                                    };

                                    pnlList.Controls.Add(card);
                                    // Docking to Top and bringing each new card to the front keeps
                                    // the cards in the order of the filtered sequence, top to
                                    // bottom.
                                    card.Dock = DockStyle.Top;
                                    card.BringToFront();
                                }
                            }
                            finally
                            {
                                pnlList.ResumeLayout(true);
                                // The rebuilt list may be shorter, so the old offset is clamped to
                                // the new maximum.
                                pnlList.VerticalScroll.Value = Math.Min(scrollTop, pnlList.VerticalScroll.Maximum);
                                SetCounters();
                                pnlList.Focus();
                            }
                        }
                    }
                    , null
                );
            }
            finally
            {
                _loading = false;
            }
        }

        /// <summary>
        /// Hiding the control saves its current width.
        /// </summary>
        protected override void OnVisibleChanged(EventArgs e)
        {
            if (!Visible)
            {
                SaveSettings();
            }
            base.OnVisibleChanged(e);
        }

        #region Event handlers

        private void btnRefresh_Click(object sender, EventArgs e)
        {
            using (new Disabler(pnlMain))
            {
                // The panel is emptied and repainted before reloading, so the old cards disappear
                // from view while the refresh runs.
                ClearCards();
                pnlList.Refresh();
                LoadAnnouncements();
            }
        }

        private void btnHide_Click(object sender, EventArgs e)
        {
            Hide();
        }

        private void splitter1_MouseDown(object sender, MouseEventArgs e)
        {
            if (e.Button == MouseButtons.Left)
            {
                // The list is hidden and its layout suspended for the whole drag, so width changes
                // do not lay out every card again; MouseUp restores both.
                pnlBorder.Visible = false;
                pnlBorder.SuspendLayout();
                _splitterCLicked = true;
            }
        }

        private void splitter1_MouseUp(object sender, MouseEventArgs e)
        {
            if (e.Button == MouseButtons.Left)
            {
                pnlBorder.ResumeLayout(true);
                pnlBorder.Visible = true;
                pnlBorder.Refresh();
                _splitterCLicked = false;
            }
        }

        private void splitter1_MouseMove(object sender, MouseEventArgs e)
        {
            if (_splitterCLicked)
            {
                // e.X is relative to the left-edge splitter, so dragging left gives a negative
                // value. With Width 320, Left 500 and e.X -20, the control becomes 340 wide at
                // Left 480, and its right edge stays at 820. A zero limit means no bound, and the
                // bounds themselves are excluded.
                var newWidth = Width - e.X;
                var newLeft = Left + e.X;
                if ((MinimumSize.Width == 0 || newWidth > MinimumSize.Width)
                    && (MaximumSize.Width == 0 || newWidth < MaximumSize.Width))
                {
                    Width = newWidth;
                    Left = newLeft;
                }
            }
        }

        private void AnnouncementListControl_VisibleChanged(object sender, EventArgs e)
        {
            if (Visible)
            {
                pnlList.Focus();
            }
        }

        private void AnnouncementListControl_Leave(object sender, EventArgs e)
        {
            // Focus changes during a rebuild are ignored; otherwise leaving the control hides it.
            if (_loading)
                return;

            Hide();
        }

        private void btnShowAll_CheckedChanged(object sender, EventArgs e)
        {
            LoadAnnouncements();
        }

        private void btnCountNew_CheckedChanged(object sender, EventArgs e)
        {
            LoadAnnouncements();
        }

        private void lblCountTotal_Click(object sender, EventArgs e)
        {
            // Unchecking btnCountNew raises its CheckedChanged, which reloads the list without the
            // unread-only filter.
            if (btnCountNew.Checked)
                btnCountNew.Checked = false;
        }

        #endregion
    }
}
