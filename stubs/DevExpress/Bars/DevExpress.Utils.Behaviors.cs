// Stand-in for the DevExpress WinForms suite (not to be had here).
namespace DevExpress.Utils.Behaviors
{
    public class BehaviorManager : System.ComponentModel.Component, System.ComponentModel.ISupportInitialize
    {
        public BehaviorManager() { }
        public BehaviorManager(object arg0, params object[] args) : this() { }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
    }
}
