/*
 * Carries the names of the settings being asked for, with a writable CurrentSettings map to hold
 * their name-to-value pairs.
 */
using System.Collections.Generic;

namespace EvnoLia.RealTimeSupport.Client.WinForms
{
    public class GetCurrentSettingsEventArgs
    {
        public IEnumerable<string> SettingNames { get; private set; }
        public IDictionary<string, string> CurrentSettings { get; set; }

        public GetCurrentSettingsEventArgs(IEnumerable<string> settingNames)
        {
            SettingNames = settingNames;
        }
    }
}
