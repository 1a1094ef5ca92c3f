// Stand-in for DevExpress.Utils (appearance, tooltips, shortcuts, flyout panels, shared enums) over Windows Forms.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Reflection;
using System.Windows.Forms;

namespace DevExpress.Utils
{
    public enum BeakPanelBeakLocation { Default = 0, Left = 1, Right = 2, Top = 3, Bottom = 4 }
    public enum DefaultBoolean { True = 0, False = 1, Default = 2 }
    public enum EditorShowMode { Default = 0, MouseDown = 1, MouseUp = 2, Click = 3 }
    public enum FormatType { None = 0, Numeric = 1, DateTime = 2, Custom = 3 }
    public enum GroupElementLocation { Default = 0, BeforeText = 1, AfterText = 2 }
    public enum HorzAlignment { Default = 0, Near = 1, Center = 2, Far = 3 }
    public enum VertAlignment { Default = 0, Top = 1, Center = 2, Bottom = 3 }
    public enum Locations { Default = 0, Left = 1, Top = 2, Right = 3, Bottom = 4 }
    public enum OptionsLayoutBase { FullLayout = 0 }
    public enum ToolTipAnchor { Default = 0, Object = 1, Cursor = 2 }
    public enum ToolTipType { Default = 0, Standard = 1, SuperTip = 2 }
    public enum Trimming { Default = 0, None = 1, Character = 2, Word = 3, EllipsisCharacter = 4 }
    public enum WordWrap { Default = 0, Wrap = 1, NoWrap = 2 }

    public class SerializableAppearanceObject : AppearanceObject { }

    public class ToolTipItem
    {
        public string Text { get; set; }
        public int LeftIndent { get; set; }
    }

    public class ToolTipTitleItem : ToolTipItem { }

    public class SuperToolTip
    {
        public List<ToolTipItem> Items { get; } = new List<ToolTipItem>();
        public bool FixedTooltipWidth { get; set; }
        public int MaxWidth { get; set; }
        public override string ToString() { return string.Join(Environment.NewLine, Items.ConvertAll(i => i.Text)); }
    }

    /// <summary>Shows and hides hint text at a screen point (a Windows Forms ToolTip on the active form).</summary>
    public class ToolTipController : Component
    {
        readonly ToolTip tip = new ToolTip();
        IWin32Window shownOn;
        public ToolTipController() { }
        public ToolTipController(IContainer container) : this() { container?.Add(this); }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public ToolTipType ToolTipType { get; set; }

        public void ShowHint(object text, Point screenPoint)
        {
            var form = Form.ActiveForm;
            if (form == null) return;
            HideHint();
            shownOn = form;
            var p = form.PointToClient(screenPoint);
            tip.Show(Convert.ToString(text), form, p.X + 12, p.Y + 12);
        }

        public void HideHint() { if (shownOn != null) tip.Hide(shownOn); shownOn = null; }
    }

    public class KeyShortcut
    {
        public KeyShortcut(Keys key) { Key = key; }
        public Keys Key { get; }
    }

    public class PointFloat
    {
        public PointFloat(float x, float y) { X = x; Y = y; }
        public float X { get; set; }
        public float Y { get; set; }
    }

    public class DXMouseEventArgs : MouseEventArgs
    {
        public DXMouseEventArgs(MouseButtons buttons, int clicks, int x, int y, int delta) : base(buttons, clicks, x, y, delta) { }
        public bool Handled { get; set; }
    }

    public static class DeserializationSettings
    {
        public static void RegisterTrustedAssembly(Assembly assembly) { }
        public static void InvokeTrusted(Action action) { action(); }
    }

    public class FlyoutPanelEventArgs : CancelEventArgs { }

    public class FlyoutPanelOptions { public DevExpress.Utils.Win.PopupToolWindowAnchor AnchorType { get; set; } }

    public class FlyoutPanelBeakPanelOptions
    {
        public DevExpress.Utils.Win.PopupToolWindowAnimation AnimationType { get; set; }
        public BeakPanelBeakLocation BeakLocation { get; set; }
        public double Opacity { get; set; } = 1;
    }

    /// <summary>A panel kept hidden until ShowBeakForm shows it as a drop-down beside its owner (or at a point).</summary>
    public class FlyoutPanel : Panel, ISupportInitialize
    {
        ToolStripDropDown drop;
        public FlyoutPanel() { Visible = false; }
        public void BeginInit() { }
        public void EndInit() { }
        public Control OwnerControl { get; set; }
        public FlyoutPanelOptions Options { get; } = new FlyoutPanelOptions();
        public FlyoutPanelBeakPanelOptions OptionsBeakPanel { get; } = new FlyoutPanelBeakPanelOptions();
        public event EventHandler<FlyoutPanelEventArgs> Showing;
        public event EventHandler<FlyoutPanelEventArgs> Hiding;

        /// <summary>Shown above its owner control (the status bar it flies out of).</summary>
        public void ShowBeakForm() { ShowBeakForm(OwnerControl != null ? OwnerControl.PointToScreen(new Point(0, -Height)) : Cursor.Position); }
        public void ShowBeakForm(bool immediate) { ShowBeakForm(); }
        public void ShowBeakForm(Point screenPoint)
        {
            var e = new FlyoutPanelEventArgs();
            Showing?.Invoke(this, e);
            if (e.Cancel) return;
            if (drop == null)
            {
                Parent?.Controls.Remove(this);
                drop = new ToolStripDropDown { Padding = Padding.Empty };
                drop.Items.Add(new ToolStripControlHost(this) { Margin = Padding.Empty, Padding = Padding.Empty, AutoSize = false });
                drop.Closed += (s, a) => Hiding?.Invoke(this, new FlyoutPanelEventArgs());
            }
            // the panel's current size (the code resizes it between shows), at the host's origin
            drop.Items[0].Size = Size;
            Location = Point.Empty;
            Visible = true;
            drop.Show(screenPoint);
        }

        /// <summary>Hidden; a focus it held goes back to its owner control (the text the picker wrote into).</summary>
        public void HideBeakForm()
        {
            bool hadFocus = ContainsFocus;
            DropDowns.Close(drop);
            if (hadFocus) OwnerControl?.Focus();
        }
        public void HideBeakForm(bool immediate) { HideBeakForm(); }
    }

    internal static class DropDowns
    {
        /// <summary>Closes a drop-down that the code hides. Mono's Close() leaves the keyboard with the closed drop-down
        /// (only a click or a menu key gives it back), so what is typed next would be lost: it is given back here.</summary>
        internal static void Close(ToolStripDropDown drop)
        {
            if (drop == null) return;
            drop.Close();
            typeof(ToolStripManager).GetMethod("SetActiveToolStrip", BindingFlags.NonPublic | BindingFlags.Static)?.Invoke(null, new object[] { null, false });
        }
    }

    public class FlyoutPanelControl : Panel, ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
        public FlyoutPanel FlyoutPanel { get; set; }
    }

    public class ImageCollectionStreamer { }
}
