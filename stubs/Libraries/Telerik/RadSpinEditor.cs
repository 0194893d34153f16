// Stands in for Telerik.WinControls.UI.RadSpinEditor: declarations pending issue 10.
using System;
using System.ComponentModel;
using System.Windows.Forms;

namespace Telerik.WinControls.UI
{
    public class RadSpinEditor : Control, ISupportInitialize
    {
        public decimal Increment { get; set; } = 1;
        public decimal Minimum { get; set; }
        public decimal Maximum { get; set; } = 100;
        public decimal Value { get; set; }
        public bool ShowBorder { get; set; }
        public HorizontalAlignment TextAlignment { get; set; }
        public RootRadElement RootElement { get; } = new RootRadElement();

        // TODO(issue 10): raised when Value changes.
        public event EventHandler ValueChanged;

        public void BeginInit() { }
        public void EndInit() { }
    }
}
