// Stands in for Telerik.WinControls.UI.RadTrackBar: declarations pending issue 10.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using Telerik.WinControls.Enumerations;

namespace Telerik.WinControls.UI
{
    public class RadTrackBar : Control, ISupportInitialize
    {
        public RadTrackBar()
        {
            SetStyle(ControlStyles.SupportsTransparentBackColor, true);
        }

        public bool FitTrackerToSize { get; set; }
        public int Minimum { get; set; }
        public int Maximum { get; set; } = 20;
        public int Value { get; set; }
        public int SlideAreaWidth { get; set; }
        public Color SliderAreaColor1 { get; set; }
        public Color SliderAreaColor2 { get; set; }
        public Color TicksColor { get; set; }
        public TickStyles TickStyle { get; set; }

        // TODO(issue 10): raised when Value changes.
        public event EventHandler ValueChanged;

        public void BeginInit() { }
        public void EndInit() { }
    }
}
