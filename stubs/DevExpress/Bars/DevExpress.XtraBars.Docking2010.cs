// Stand-in for DevExpress.XtraBars.Docking2010: button styles and the button event arguments of group buttons.
using System;

namespace DevExpress.XtraBars.Docking2010
{
    public enum ButtonStyle { PushButton = 0, CheckButton = 1 }

    public class BaseButtonEventArgs : EventArgs
    {
        public BaseButtonEventArgs() { }
        public BaseButtonEventArgs(object button) { Button = button; }
        /// <summary>The button clicked (its Properties carry Caption, Checked, GroupIndex).</summary>
        public object Button { get; set; }
    }
}
