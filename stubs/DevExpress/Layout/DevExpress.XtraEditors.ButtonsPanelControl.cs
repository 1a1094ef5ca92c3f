// Stand-in for DevExpress.XtraEditors.ButtonsPanelControl (group header buttons of the DevExpress WinForms suite, not to be had here).
namespace DevExpress.XtraEditors.ButtonsPanelControl
{
    public class ButtonImageOptions
    {
    }

    public class GroupBoxButton : DevExpress.XtraEditors.ButtonPanel.IBaseButton
    {
        public GroupBoxButton() { }

        // As the designers call it: caption, (useCaption), image, style, (tooltip, width), enabled, (supertip),
        // visible, checked, (useImage), tag, groupIndex.
        public GroupBoxButton(string caption, bool useCaption, ButtonImageOptions image, object style, string toolTip, int width,
            bool enabled, object superTip, bool visible, bool isChecked, bool useImage, object tag, int groupIndex)
        {
            Properties.Caption = caption; Properties.Style = style; Properties.Enabled = enabled; Properties.Visible = visible;
            Properties.Checked = isChecked; Properties.Tag = tag; Properties.GroupIndex = groupIndex;
        }

        public DevExpress.XtraEditors.ButtonPanel.ButtonProperties Properties { get; } = new DevExpress.XtraEditors.ButtonPanel.ButtonProperties();
        public bool IsChecked { get { return Properties.Checked; } }
    }
}
