/*
 * Declares the contract a WinForms host uses for the real-time support connection. It covers
 * connecting and disconnecting, sending requested files, announcement state with the values for
 * its menu item and list UI, reporting shipping outcomes and action statuses, and storing
 * settings. Events are how the client hands work and messages to the host. The Setting enum names
 * the values that RTSSettings stores on disk.
 */
using EvnoLia.RealTimeSupport.Client.SignalR.Delegates;
using EvnoLia.RealTimeSupport.Enums;
using EvnoLia.RealTimeSupport.Rest.Projections;
using EvnoLia.RealTimeSupport.Rest.ResponseModels;
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Threading.Tasks;
using System.Windows.Forms;

namespace EvnoLia.RealTimeSupport.Client.WinForms
{
    public interface IRealTimeSupportClient
    {
        #region Common

        RTSSettings Settings { get; }
        string TeamName { get; set; }
        string UserName { get; set; }

        string MarkerCRC { get; }

        Task ConnectAsync();

        /// <summary>
        /// Disconnect returns a Task even without the Async suffix, so callers should await it like
        /// ConnectAsync.
        /// </summary>
        Task Disconnect();

        #endregion Common

        #region Marker

        /// <summary>
        /// Content is passed as raw bytes with a separate file name, so the caller chooses any
        /// encoding.
        /// </summary>
        Task SendRequestedFilesAsync(Guid correlationId, string fileName, byte[] content);

        event FilesRequestedHandler FilesRequested;

        #endregion Marker

        #region Announcements

        IEnumerable<Announcement> ActiveAnnouncements { get; }

        /// <summary>
        /// Announcement IDs are plain strings, the same type taken by SetAnnouncementRead and
        /// SetAnnouncementDismissed; Setting has the matching keys AnnouncementsReadIDs and
        /// AnnouncementsDismissedIDs.
        /// </summary>
        IEnumerable<string> ReadAnnouncements { get; }

        IEnumerable<string> DismissedAnnouncements { get; }

        int VisibleAnnouncementsCount { get; }

        int NewAnnouncementsCount { get; }

        AnnouncementPriority MaxUnreadAnnouncementPriority { get; }

        Image AnnouncementsIcon { get; }

        Color AnnouncementsMenuItemForeColor { get; }

        Color AnnouncementsMenuItemBackColor { get; }

        /// <summary>
        /// Derives the font from the caller's font, so the host's base font is kept rather than a
        /// fixed one.
        /// </summary>
        Font GetAnnouncementsMenuItemFont(Font originalFont);

        void ToggleAnnouncementListControl(Control parent);

        /// <summary>
        /// The bool lets the same call mark an announcement read or unread again.
        /// </summary>
        void SetAnnouncementRead(string id, bool value);

        void SetAnnouncementDismissed(string id, bool value);

        event AnnouncementsChangedHandler AnnouncementsChanged;

        #endregion Announcements

        #region ShipStation

        /// <summary>
        /// A failure report carries an Error together with the ShipDetail, while a success report
        /// carries only the ShipDetail.
        /// </summary>
        Task OrderShippingFailedAsync(Guid correlationId, int orderId, Error error, ShipDetail detail);

        Task OrderShippingSuccessfulAsync(Guid correlationId, int orderId, ShipDetail shipDetail);

        event ShipOrderByIdRequestedHandler ShipOrderByIdRequested;

        #endregion ShipStation

        #region Unship

        event UnshipOrderByIdRequestedHandler UnshipOrderByIdRequested;

        #endregion Unship

        #region Settings UI

        /// <summary>
        /// Settings can be stored either as named values in a dictionary or, through
        /// StoreSettingsFileAsync, as whole file content.
        /// </summary>
        Task StoreSettingsAsync(IDictionary<string, object> settingsDict);

        Task StoreSettingsFileAsync(string fileContent);

        /// <summary>
        /// These handler types are nested in RealTimeSupportClient, so the interface depends on
        /// that concrete class.
        /// </summary>
        event RealTimeSupportClient.GetCurrentSettingsHandler GetCurrentSettings;
        event RealTimeSupportClient.ApplySettingsHandler ApplySettings;

        #endregion Settings UI

        #region Logging

        /// <summary>
        /// This is RealTimeSupportClient's LogMessageHandler, not the one declared in RTSSettings.
        /// </summary>
        event RealTimeSupportClient.LogMessageHandler LogMessage;

        #endregion Logging

        #region OrderCorrectionExplanation

        /// <summary>
        /// customMessage defaults to an empty string, not null.
        /// </summary>
        Task UpdateActionStatusAsync(Guid correlationId, int orderId, ActionType action, ActionStatuses status, Severity severity, string customMessage = "");

        #endregion OrderCorrectionExplanation
    }

    /// <summary>
    /// Member names become the XML element names that RTSSettings writes and parses back with
    /// Enum.TryParse, so renaming a member leaves its stored value unread.
    /// </summary>
    public enum Setting
    {
        AnnouncementListWidth,
        AnnouncementDialogLeft,
        AnnouncementDialogTop,
        AnnouncementDialogWidth,
        AnnouncementDialogHeight,
        AnnouncementsReadIDs,
        AnnouncementsDismissedIDs
    }
}
