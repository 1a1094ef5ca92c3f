// Stand-in for DevExpress.XtraLayout.Customization (layout control helpers of the DevExpress WinForms suite, not to be had here).
using System.Collections;
using System.Linq;

namespace DevExpress.XtraLayout.Customization
{
    // Lists a group's own items in visual order: across, then down.
    public class LayoutControlWalker
    {
        readonly LayoutGroup group;
        public LayoutControlWalker(LayoutGroup group) { this.group = group; }
        public ArrayList ArrangeElements(OptionsFocus options)
        {
            return new ArrayList(group.Items.OrderBy(i => i.Y).ThenBy(i => i.X).ToList());
        }
    }
}
