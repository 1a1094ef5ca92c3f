// Stand-in for DevExpress.XtraBars.Docking: dock panels that keep their settings.
namespace DevExpress.XtraBars.Docking
{
    /// <summary>A panel with its docking settings kept (the report designer's panels stay hidden).</summary>
    public class DockPanel : System.Windows.Forms.Panel
    {
        public new DockingStyle Dock { get; set; }
        public System.Guid ID { get; set; }
        public System.Drawing.Size OriginalSize { get; set; }
        public DockingStyle SavedDock { get; set; }
        public int SavedIndex { get; set; }
        public DockPanel SavedParent { get; set; }
        public double SavedSizeFactor { get; set; }
        public bool SavedTabbed { get; set; }
        public DockVisibility Visibility { get; set; }
    }

    public enum DockVisibility { Hidden = 0, Visible = 1 }

    public enum DockingStyle { Bottom = 0, Fill = 1, Right = 2 }
}
