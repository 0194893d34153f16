// Stands in for Telerik.WinControls.UI.RadSpinEditor: an editable spin box (a NumericUpDown filling the control) with Decimal Value, Minimum, Maximum, Increment and ValueChanged.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Telerik.WinControls.UI
{
    public class RadSpinEditor : Control, ISupportInitialize
    {
        private readonly NumericUpDown box = new NumericUpDown { Dock = DockStyle.Fill, BorderStyle = BorderStyle.None };

        public RadSpinEditor()
        {
            box.ValueChanged += (s, e) => ValueChanged?.Invoke(this, EventArgs.Empty);
            Controls.Add(box);
        }

        public decimal Increment { get => box.Increment; set => box.Increment = value; }
        public decimal Minimum { get => box.Minimum; set => box.Minimum = value; }
        public decimal Maximum { get => box.Maximum; set => box.Maximum = value; }

        /// <summary>The number shown; a value outside Minimum..Maximum is brought to the nearest end.</summary>
        public decimal Value
        {
            get => box.Value;
            set => box.Value = Math.Max(box.Minimum, Math.Min(box.Maximum, value));
        }

        public bool ShowBorder
        {
            get => box.BorderStyle != BorderStyle.None;
            set => box.BorderStyle = value ? BorderStyle.FixedSingle : BorderStyle.None;
        }

        public HorizontalAlignment TextAlignment { get => box.TextAlign; set => box.TextAlign = value; }
        public RootRadElement RootElement { get; } = new RootRadElement();

        public override Color BackColor { get => box.BackColor; set => box.BackColor = value; }

        /// <summary>Raised when Value changes, by typing, the arrows or code.</summary>
        public event EventHandler ValueChanged;

        public void BeginInit() => box.BeginInit();
        public void EndInit() => box.EndInit();
    }
}
