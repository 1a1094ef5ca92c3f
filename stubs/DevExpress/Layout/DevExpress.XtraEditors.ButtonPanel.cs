// Stand-in for DevExpress.XtraEditors.ButtonPanel (header buttons of the DevExpress WinForms suite, not to be had here).
namespace DevExpress.XtraEditors.ButtonPanel
{
    public interface IBaseButton
    {
        ButtonProperties Properties { get; }
        bool IsChecked { get; }
    }

    public class ButtonProperties
    {
        public string Caption { get; set; }
        public bool Checked { get; set; }
        public bool Enabled { get; set; } = true;
        public bool Visible { get; set; } = true;
        public int GroupIndex { get; set; } = -1;
        public object Style { get; set; }
        public object Tag { get; set; }
    }
}
