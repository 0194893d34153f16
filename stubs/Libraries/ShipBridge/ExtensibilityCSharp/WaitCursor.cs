// Stand-in for ShipBridge.ExtensibilityCSharp.WaitCursor (the maker's ShipBridge library): the wait cursor while in scope.
using System;
using System.Windows.Forms;

namespace ShipBridge.ExtensibilityCSharp
{
    /// <summary>
    /// Shows the wait cursor until disposed: for the whole application, or only over one control.
    /// </summary>
    public sealed class WaitCursor : IDisposable
    {
        private readonly Control _control;
        private readonly bool _wasWaiting;
        private readonly Cursor _previous;

        public WaitCursor()
        {
            _previous = Cursor.Current;
            Cursor.Current = Cursors.WaitCursor;
        }

        public WaitCursor(Control control)
        {
            _control = control;
            _wasWaiting = control.UseWaitCursor;
            control.UseWaitCursor = true;
        }

        public void Dispose()
        {
            if (_control != null)
                _control.UseWaitCursor = _wasWaiting;
            else
                Cursor.Current = _previous;
        }
    }
}
