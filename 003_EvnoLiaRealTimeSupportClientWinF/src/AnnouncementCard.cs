/*
 * Builds one card per announcement from its priority, title, active dates and message. It tracks
 * whether that announcement has been read. Opening the full text in a dialog or clicking the read
 * link marks it read once. The size and position of that dialog are saved to RTSSettings and
 * reused next time. The card resizes itself to fit its message at the current width.
 */
using EvnoLia.RealTimeSupport.Client.WinForms.Properties;
using EvnoLia.RealTimeSupport.Rest.ResponseModels;
using System;
using System.Drawing;
using System.Windows.Forms;

namespace EvnoLia.RealTimeSupport.Client.WinForms
{
    /// <summary>
    /// One announcement in the announcement list: priority icon, title (bold while unread), dates,
    /// the start of the message, and links to open it in full, mark it read or dismiss it. The
    /// card only raises the events; the list owns the read and dismissed state.
    /// </summary>
    public partial class AnnouncementCard : UserControl
    {
        #region Constants & Fields

        /// <summary>
        /// Longer messages are cut to this many characters plus an ellipsis; a 250-character
        /// message shows its first 200 followed by "…".
        /// </summary>
        private const int _PREVIEW_LENGTH = 200;
        /// <summary>
        /// The "g" format is the local short date and short time; the until part is appended only
        /// when the announcement has an end.
        /// </summary>
        private const string _FMT_FROM = "{0:g}";
        private const string _FMT_UNTIL = " – {0:g}";
        private const int _DIALOG_WIDTH = 480;
        private const int _DIALOG_HEIGHT = 320;

        private readonly Announcement _announcement;
        private readonly RTSSettings _settings;
        /// <summary>
        /// Mutable because MarkRead flips it; the dismissed state is not kept, since dismissing is
        /// left to the listener.
        /// </summary>
        private bool _wasRead;

        public delegate void AnnouncementHandler(string id);

        public event AnnouncementHandler AnnouncementRead;
        public event AnnouncementHandler AnnouncementDismissed;
        #endregion

        #region Constructor

        public AnnouncementCard(Announcement announcement, bool wasRead, bool wasDismissed, RTSSettings settings)
        {
            _announcement = announcement;
            _settings = settings;
            _wasRead = wasRead;
            InitializeComponent();

            pbIcon.Image = AnnouncementHelper.GetPriorityIcon(announcement.Priority);
            lblTitle.Text = announcement.Title;
            // Dates are converted to local time before formatting.
            lblDate.Text = string.Format(_FMT_FROM, announcement.ActiveFrom.ToLocalTime())
                + (announcement.ActiveUntil.HasValue ? string.Format(_FMT_UNTIL, announcement.ActiveUntil.Value.ToLocalTime()) : string.Empty);
            var message = announcement.Message ?? string.Empty;
            lblMessage.Text = message.Length > _PREVIEW_LENGTH ? message.Substring(0, _PREVIEW_LENGTH) + "…" : message;

            // A dismissed card is only listed when the list shows all: greyed, with no Dismiss
            // link.
            lnkDismiss.Visible = !wasDismissed;
            if (wasDismissed)
            {
                BackColor = SystemColors.ControlLight;
                lblTitle.ForeColor = lblMessage.ForeColor = SystemColors.GrayText;
            }
            ShowReadState();
        }
        #endregion

        private void ShowReadState()
        {
            // A new Font is built from the current one with only the style changed: bold while
            // unread, regular once read.
            lblTitle.Font = new Font(lblTitle.Font, _wasRead ? FontStyle.Regular : FontStyle.Bold);
            lnkRead.Visible = !_wasRead;
        }

        private void MarkRead()
        {
            // This guard makes marking read idempotent, so AnnouncementRead fires at most once per
            // card even if Open is clicked repeatedly.
            if (_wasRead)
                return;
            _wasRead = true;
            ShowReadState();
            AnnouncementRead?.Invoke(_announcement.Id);
        }

        /// <summary>
        /// The card is as high as its message needs at the current width; the parts above and
        /// below it keep their heights.
        /// </summary>
        protected override void OnSizeChanged(EventArgs e)
        {
            base.OnSizeChanged(e);
            // The message is measured with word wrapping at the client width minus horizontal
            // padding and an unbounded height.
            var width = ClientSize.Width - Padding.Horizontal;
            lblMessage.Height = TextRenderer.MeasureText(lblMessage.Text, lblMessage.Font, new Size(width, int.MaxValue), TextFormatFlags.WordBreak).Height;
            // Height minus ClientSize.Height adds the border thickness. Setting Height raises this
            // handler again, but the second pass computes the same value, so the check below ends
            // the recursion.
            var height = pnlHeader.Height + lblMessage.Height + pnlLinks.Height + Padding.Vertical + (Height - ClientSize.Height);
            if (Height != height)
                Height = height;
        }

        /// <summary>
        /// Shows the whole announcement in a dialog that opens where it was last closed, sized as
        /// then (the first time centred on the screen).
        /// </summary>
        private void ShowAnnouncementDialog()
        {
            // Taken from the screen showing the card, so the first-time centring lands on that
            // monitor's work area.
            var screen = Screen.FromControl(this).WorkingArea;
            using (var dialog = new Form
            {
                Text = _announcement.Title,
                Icon = Resources.bell_icon,
                Font = Font,
                MinimizeBox = false,
                ShowInTaskbar = false,
                StartPosition = FormStartPosition.Manual
            })
            {
                dialog.Controls.Add(new TextBox
                {
                    Multiline = true,
                    ReadOnly = true,
                    ScrollBars = ScrollBars.Vertical,
                    Dock = DockStyle.Fill,
                    Lines = (_announcement.Message ?? string.Empty).Split(new[] { "\r\n", "\n" }, StringSplitOptions.None)
                });
                dialog.Controls.Add(new PictureBox
                {
                    Image = AnnouncementHelper.GetPriorityIcon(_announcement.Priority, true),
                    SizeMode = PictureBoxSizeMode.CenterImage,
                    Dock = DockStyle.Left,
                    Width = 48
                });
                // Saved values win; otherwise the dialog is centred, e.g. a 1920-pixel-wide work
                // area at left 0 gives left = (1920 − 480) / 2 = 720.
                dialog.Bounds = new Rectangle(
                    _settings.GetInt(Setting.AnnouncementDialogLeft, screen.Left + (screen.Width - _DIALOG_WIDTH) / 2),
                    _settings.GetInt(Setting.AnnouncementDialogTop, screen.Top + (screen.Height - _DIALOG_HEIGHT) / 2),
                    _settings.GetInt(Setting.AnnouncementDialogWidth, _DIALOG_WIDTH),
                    _settings.GetInt(Setting.AnnouncementDialogHeight, _DIALOG_HEIGHT));

                dialog.ShowDialog(FindForm());

                // When the dialog was closed maximized or minimized, RestoreBounds is saved
                // instead, so its normal size and position are kept.
                var bounds = dialog.WindowState == FormWindowState.Normal ? dialog.Bounds : dialog.RestoreBounds;
                _settings.SetInt(Setting.AnnouncementDialogLeft, bounds.Left);
                _settings.SetInt(Setting.AnnouncementDialogTop, bounds.Top);
                _settings.SetInt(Setting.AnnouncementDialogWidth, bounds.Width);
                _settings.SetInt(Setting.AnnouncementDialogHeight, bounds.Height);
            }
        }

        #region Event handlers

        private void lnkOpen_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
        {
            // The dialog is modal, so the card is marked read only after the dialog has closed.
            ShowAnnouncementDialog();
            MarkRead();
        }

        private void lnkRead_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
        {
            MarkRead();
        }

        private void lnkDismiss_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
        {
            // The card itself is not greyed or changed here; any change comes from whoever handles
            // the event.
            AnnouncementDismissed?.Invoke(_announcement.Id);
        }

        #endregion
    }
}
