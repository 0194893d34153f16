// Stands in for Telerik.WinControls.UI.RadTrackBar: a slider drawn by itself (so it takes a transparent BackColor) with Integer Value, Minimum, Maximum and ValueChanged; the mouse and arrow keys move it.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using Telerik.WinControls.Enumerations;

namespace Telerik.WinControls.UI
{
    public class RadTrackBar : Control, ISupportInitialize
    {
        private const int ThumbWidth = 8;
        private int minimum, maximum = 20, value;

        public RadTrackBar()
        {
            SetStyle(ControlStyles.SupportsTransparentBackColor | ControlStyles.Selectable | ControlStyles.ResizeRedraw | ControlStyles.OptimizedDoubleBuffer | ControlStyles.AllPaintingInWmPaint | ControlStyles.UserPaint, true);
        }

        public bool FitTrackerToSize { get; set; }
        public int SlideAreaWidth { get; set; }
        public Color SliderAreaColor1 { get; set; }
        public Color SliderAreaColor2 { get; set; }
        public Color TicksColor { get; set; }
        public TickStyles TickStyle { get; set; }

        public int Minimum { get => minimum; set { minimum = value; Value = Value; Invalidate(); } }
        public int Maximum { get => maximum; set { maximum = value; Value = Value; Invalidate(); } }

        /// <summary>The slider's position; a value outside Minimum..Maximum is brought to the nearest end.</summary>
        public int Value
        {
            get => value;
            set
            {
                int v = Math.Max(minimum, Math.Min(Math.Max(minimum, maximum), value));
                if (v == this.value) return;
                this.value = v;
                Invalidate();
                ValueChanged?.Invoke(this, EventArgs.Empty);
            }
        }

        /// <summary>Raised when Value changes, by the mouse, the keys or code.</summary>
        public event EventHandler ValueChanged;

        public void BeginInit() { }
        public void EndInit() { }

        private int Track => Math.Max(1, Width - ThumbWidth);

        private void SetFromMouse(int x)
        {
            if (maximum > minimum) Value = minimum + (int)Math.Round((x - ThumbWidth / 2.0) * (maximum - minimum) / Track);
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            Focus();
            if (e.Button == MouseButtons.Left) SetFromMouse(e.X);
        }

        protected override void OnMouseMove(MouseEventArgs e)
        {
            base.OnMouseMove(e);
            if (e.Button == MouseButtons.Left) SetFromMouse(e.X);
        }

        protected override bool IsInputKey(Keys keyData) =>
            keyData == Keys.Left || keyData == Keys.Right || base.IsInputKey(keyData);

        protected override void OnKeyDown(KeyEventArgs e)
        {
            base.OnKeyDown(e);
            if (e.KeyCode == Keys.Left) Value--;
            if (e.KeyCode == Keys.Right) Value++;
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            int mid = Height / 2, line = Math.Max(1, SlideAreaWidth);
            Color area = SliderAreaColor2.A == 0 ? SystemColors.ControlDark : SliderAreaColor2;
            using (var track = new SolidBrush(Enabled ? ControlPaint.Dark(area, 0.3f) : SystemColors.ControlLight))
                e.Graphics.FillRectangle(track, ThumbWidth / 2, mid - line / 2, Track, line);
            int x = maximum > minimum ? (int)((long)(value - minimum) * Track / (maximum - minimum)) : 0;
            var thumb = new Rectangle(x, 1, ThumbWidth - 1, Height - 3);
            e.Graphics.FillRectangle(Enabled ? (Focused ? SystemBrushes.Highlight : SystemBrushes.ControlDarkDark) : SystemBrushes.ControlDark, thumb);
        }

        protected override void OnGotFocus(EventArgs e) { base.OnGotFocus(e); Invalidate(); }
        protected override void OnLostFocus(EventArgs e) { base.OnLostFocus(e); Invalidate(); }
        protected override void OnEnabledChanged(EventArgs e) { base.OnEnabledChanged(e); Invalidate(); }
    }
}
