// Stand-in for DevExpress.XtraLayout.Utils (layout control helpers of the DevExpress WinForms suite, not to be had here).
namespace DevExpress.XtraLayout.Utils
{
    public enum InsertType { Left = 0, Right = 1, Top = 2, Bottom = 3 }

    public class LayoutGroupEventArgs : System.EventArgs
    {
        public LayoutGroupEventArgs(LayoutGroup group) { Group = group; }
        public LayoutGroup Group { get; }
    }

    public enum LayoutMode { Regular = 0, Table = 1 }

    public enum LayoutType { Vertical = 0, Horizontal = 1 }

    /// <summary>
    /// Only two values here; the real enum also has OnlyInCustomization and OnlyInRuntime.
    /// </summary>
    public enum LayoutVisibility { Always = 0, Never = 1 }

    public class Padding
    {
        public Padding(int left, int right, int top, int bottom) { Left = left; Right = right; Top = top; Bottom = bottom; }
        public int Left { get; }
        public int Right { get; }
        public int Top { get; }
        public int Bottom { get; }
    }
}
