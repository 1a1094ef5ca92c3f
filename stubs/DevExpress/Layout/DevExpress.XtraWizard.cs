// Stand-in for the DevExpress WinForms suite (not to be had here); laid from the compile-only skeleton.
namespace DevExpress.XtraWizard
{
    public class BaseWizardPage : System.Windows.Forms.Panel
    {
        public BaseWizardPage() { }
    }

    public class CompletionWizardPage : DevExpress.XtraWizard.WizardPage
    {
        public CompletionWizardPage() { }
    }

    public class WelcomeWizardPage : DevExpress.XtraWizard.WizardPage
    {
        public WelcomeWizardPage() { }
    }

    public class WizardCommandButtonClickEventArgs : System.EventArgs
    {
        public WizardCommandButtonClickEventArgs() { }
        public object Handled { get; set; }
        public object Page { get; set; }
    }

    public class WizardControl : System.Windows.Forms.Control, System.ComponentModel.ISupportInitialize
    {
        public WizardControl() { }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
        public event System.EventHandler CancelClick;
        public event System.EventHandler FinishClick;
        public event System.EventHandler<DevExpress.XtraWizard.WizardCommandButtonClickEventArgs> NextClick;
        public object Pages { get; set; }
        public object SelectedPage { get; set; }
        public event System.EventHandler<DevExpress.XtraWizard.WizardPageChangedEventArgs> SelectedPageChanged;
        public object WizardStyle { get; set; }
    }

    public class WizardPage : DevExpress.XtraWizard.BaseWizardPage
    {
        public WizardPage() { }
        public object AllowBack { get; set; }
        public object AllowNext { get; set; }
    }

    public class WizardPageChangedEventArgs : System.EventArgs
    {
        public WizardPageChangedEventArgs() { }
        public object Page { get; set; }
    }

    public enum WizardStyle { WizardAero = 0 }
}
