// Stands in for Telerik.WinControls (RadItem, RootRadElement, RadAutoSizeMode, TickStyles): the item base, root element and enums the designers set.
namespace Telerik.WinControls
{
    /// <summary>An item of a Telerik control's item collection (RadTabStrip.Items holds TabItems).</summary>
    public class RadItem
    {
        public string Name { get; set; }
        public virtual string Text { get; set; }
    }

    public enum RadAutoSizeMode { Auto, FitToAvailableSize, WrapAroundChildren }

    /// <summary>The root element of a Telerik control; the designers set only its AutoSizeMode.</summary>
    public class RootRadElement
    {
        public RadAutoSizeMode AutoSizeMode { get; set; }
    }
}

namespace Telerik.WinControls.Enumerations
{
    public enum TickStyles { None, TopLeft, BottomRight, Both }
}
