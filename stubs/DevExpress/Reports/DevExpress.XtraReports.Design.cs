// Stand-in for DevExpress.XtraReports.Design: adding and removing components of a designer's container.
using System.ComponentModel;
using System.ComponentModel.Design;

namespace DevExpress.XtraReports.Design
{
    public static class DesignToolHelper
    {
        public static void AddToContainer(IDesignerHost host, IComponent component) { host?.Container.Add(component); }
        public static void AddToContainer(IDesignerHost host, IComponent component, string name) { host?.Container.Add(component, name); }
        public static void RemoveFromContainer(IDesignerHost host, IComponent component) { host?.Container.Remove(component); }
    }
}
