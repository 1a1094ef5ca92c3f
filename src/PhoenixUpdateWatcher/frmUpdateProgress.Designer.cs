using System.Windows.Forms;
using DevExpress.XtraEditors;

namespace PhoenixUpdateWatcher
{
    [Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class frmUpdateProgress : XtraForm
    {
        private System.ComponentModel.IContainer components;

        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            try
            {
                if (disposing && components != null)
                {
                    components.Dispose();
                }
            }
            finally
            {
                base.Dispose(disposing);
            }
        }

        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            components = new System.ComponentModel.Container();
            AutoScaleMode = AutoScaleMode.Font;
            ClientSize = new System.Drawing.Size(800, 450);
            Text = "frmUpdateProgress";
        }
    }
}
