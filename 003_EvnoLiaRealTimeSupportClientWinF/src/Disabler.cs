using System;
using System.Windows.Forms;

namespace EvnoLia.RealTimeSupport.Client.WinForms
{
    /// <summary>
    /// Disables a control until disposed, then gives it back the enabled state it had, so nested
    /// uses on the same control leave it disabled until the outermost one ends.
    /// </summary>
    public sealed class Disabler : IDisposable
    {
        private readonly Control _control;
        private readonly bool _wasEnabled;

        public Disabler(Control control)
        {
            _control = control;
            _wasEnabled = control.Enabled;
            control.Enabled = false;
        }

        public void Dispose()
        {
            _control.Enabled = _wasEnabled;
        }
    }
}
