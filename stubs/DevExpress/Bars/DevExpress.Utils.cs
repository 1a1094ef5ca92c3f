// Stand-in for the DevExpress WinForms suite (not to be had here); laid from the compile-only skeleton.
namespace DevExpress.Utils
{
    public enum BeakPanelBeakLocation { Left = 0 }

    public class DXMouseEventArgs : System.Windows.Forms.MouseEventArgs
    {
        public DXMouseEventArgs() : base(System.Windows.Forms.MouseButtons.None, 0, 0, 0, 0) { }
        public object Location { get; set; }
    }

    public enum DefaultBoolean { False = 0, True = 1 }

    public class DeserializationSettings
    {
        public DeserializationSettings() { }
        public static object InvokeTrusted(params object[] args) { return null; }
        public static object RegisterTrustedAssembly(params object[] args) { return null; }
    }

    public enum EditorShowMode { MouseUp = 0 }

    public class FlyoutPanel : System.Windows.Forms.Panel, System.ComponentModel.ISupportInitialize
    {
        public FlyoutPanel() { }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
        public object HideBeakForm(params object[] args) { return null; }
        public event System.EventHandler<DevExpress.Utils.FlyoutPanelEventArgs> Hiding;
        public object Options { get; set; }
        public object OptionsBeakPanel { get; set; }
        public object OwnerControl { get; set; }
        public object ShowBeakForm(params object[] args) { return null; }
        public event System.EventHandler<DevExpress.Utils.FlyoutPanelEventArgs> Showing;
    }

    public class FlyoutPanelControl : System.Windows.Forms.Panel, System.ComponentModel.ISupportInitialize
    {
        public FlyoutPanelControl() { }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
        public object FlyoutPanel { get; set; }
    }

    public class FlyoutPanelEventArgs : System.EventArgs
    {
        public FlyoutPanelEventArgs() { }
    }

    public enum FormatType { DateTime = 0, Numeric = 1 }

    public enum GroupElementLocation { AfterText = 0, BeforeText = 1 }

    public enum HorzAlignment { Center = 0, Far = 1, Near = 2 }

    public class ImageCollectionStreamer
    {
        public ImageCollectionStreamer() { }
    }

    public class KeyShortcut
    {
        public KeyShortcut() { }
        public KeyShortcut(object arg0, params object[] args) : this() { }
    }

    public enum Locations { Bottom = 0, Default = 1, Left = 2, Right = 3, Top = 4 }

    public enum OptionsLayoutBase { FullLayout = 0 }

    public class PointFloat
    {
        public PointFloat() { }
        public PointFloat(object arg0, params object[] args) : this() { }
    }

    public class SerializableAppearanceObject
    {
        public SerializableAppearanceObject() { }
    }

    public class SuperToolTip
    {
        public SuperToolTip() { }
        public object FixedTooltipWidth { get; set; }
        public object Items { get; set; }
        public object MaxWidth { get; set; }
    }

    public enum ToolTipAnchor { Default = 0 }

    public class ToolTipController : System.ComponentModel.Component
    {
        public ToolTipController() { }
        public ToolTipController(object arg0, params object[] args) : this() { }
        public object Appearance { get; set; }
        public object HideHint(params object[] args) { return null; }
        public object ShowHint(params object[] args) { return null; }
        public object ToolTipType { get; set; }
    }

    public class ToolTipItem
    {
        public ToolTipItem() { }
        public object LeftIndent { get; set; }
        public object Text { get; set; }
    }

    public class ToolTipTitleItem
    {
        public ToolTipTitleItem() { }
        public object Text { get; set; }
    }

    public enum ToolTipType { Standard = 0 }

    public enum Trimming { EllipsisCharacter = 0 }

    public enum VertAlignment { Center = 0, Top = 1 }

    public enum WordWrap { NoWrap = 0 }
}
