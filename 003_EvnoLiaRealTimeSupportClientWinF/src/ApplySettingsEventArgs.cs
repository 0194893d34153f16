/*
 * Carries a name-to-value map of settings to apply, with a writable AppliedSettings map next to
 * the read-only Settings map.
 */
using System.Collections.Generic;

namespace EvnoLia.RealTimeSupport.Client.WinForms
{
    public class ApplySettingsEventArgs
    {
        public IDictionary<string, string> Settings { get; private set; }
        public IDictionary<string, string> AppliedSettings { get; set; }

        public ApplySettingsEventArgs(IDictionary<string, string> settings)
        {
            Settings = settings;
        }
    }
}
