using EvnoLia.RealTimeSupport.Client.WinForms.Properties;
using EvnoLia.RealTimeSupport.Enums;
using System.Drawing;

namespace EvnoLia.RealTimeSupport.Client.WinForms
{
    /// <summary>
    /// How an announcement priority looks: the colors of the announcements menu item and the icon
    /// of an announcement. None is the menu's own look; a blinking High item alternates with it.
    /// </summary>
    internal static class AnnouncementHelper
    {
        public static Color GetMenuItemPriorityForeColor(AnnouncementPriority priority)
        {
            switch (priority)
            {
                case AnnouncementPriority.High:
                    return Color.White;
                case AnnouncementPriority.Normal:
                    return Color.Black;
                default:
                    return SystemColors.MenuText;
            }
        }

        /// <summary>
        /// Color.Empty lets the item take the back color of its tool strip.
        /// </summary>
        public static Color GetMenuItemPriorityBackColor(AnnouncementPriority priority)
        {
            switch (priority)
            {
                case AnnouncementPriority.High:
                    return Color.Red;
                case AnnouncementPriority.Normal:
                    return Color.Gold;
                case AnnouncementPriority.Low:
                    return Color.LightSteelBlue;
                default:
                    return Color.Empty;
            }
        }

        /// <summary>
        /// Error for High, Warning for Normal, Information otherwise; 16x16 or, when large, 32x32.
        /// </summary>
        public static Image GetPriorityIcon(AnnouncementPriority priority, bool large = false)
        {
            switch (priority)
            {
                case AnnouncementPriority.High:
                    return large ? Resources.Icons_32x32_Error : Resources.Icons_16x16_Error;
                case AnnouncementPriority.Normal:
                    return large ? Resources.Icons_32x32_Warning : Resources.Icons_16x16_Warning;
                default:
                    return large ? Resources.Icons_32x32_Information : Resources.Icons_16x16_Information;
            }
        }
    }
}
