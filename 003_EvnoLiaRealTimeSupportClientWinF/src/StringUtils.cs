/*
 * Extension helpers that format display text: a user label, and a line-per-entry settings listing
 * framed by optional header and footer text.
 */
using EvnoLia.RealTimeSupport.Rest.ResponseModels;
using System.Collections.Generic;
using System.Text;

namespace EvnoLia.RealTimeSupport.Client.WinForms
{
    internal static class StringUtils
    {
        public static string GetUserText(this ExternalUser user)
        {
            var userText = new StringBuilder();
            userText.Append(user.UserName);
            // For example, UserName "u1" with FirstName "A" and LastName "B" gives "u1(A B)". If
            // only one name is set, the other is left blank, as in "u1(A )".
            if (!string.IsNullOrWhiteSpace(user.FirstName) || !string.IsNullOrWhiteSpace(user.LastName))
                userText.Append("(").Append(user.FirstName).Append(" ").Append(user.LastName).Append(")");
            return userText.ToString();
        }

        public static string GetSettingsListText(this IDictionary<string, string> settings, string headerText, string footerText)
        {
            var sb = new StringBuilder();
            if (!string.IsNullOrEmpty(headerText)) sb.Append(headerText);
            foreach (var setting in settings)
            {
                // A line break is added only once something has been written, so there is no
                // leading blank line; for example, header "H" with x=1 gives "H", then "x: '1'".
                if (sb.Length > 0) sb.AppendLine();
                sb.Append(setting.Key + ": '" + setting.Value + "'");
            }
            if (!string.IsNullOrEmpty(footerText))
            {
                if (sb.Length > 0) sb.AppendLine();
                sb.Append(footerText);
            }
            return sb.ToString();
        }
    }
}
