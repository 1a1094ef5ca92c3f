// Stand-in for DevExpress.XtraWizard (wizard control of the DevExpress WinForms suite, not to be had here):
// one page shown at a time, with a title band and Back / Next / Finish / Cancel buttons.
using System;
using System.Collections.ObjectModel;
using System.Drawing;
using System.Windows.Forms;

namespace DevExpress.XtraWizard
{
    /// <summary>
    /// Imitates a wizard: WizardControl shows one page of Pages at a time between a title band and
    /// a button bar. Back and Next move by list index, raising PrevClick or NextClick first so a
    /// handler can set Handled to stop the move. On the last page, or a completion page, Next acts
    /// as Finish. Pages report AllowBack and AllowNext changes to the control, which refreshes its
    /// buttons.
    /// </summary>
    public class BaseWizardPage : Panel
    {
        bool allowBack = true, allowNext = true;
        public bool AllowBack { get { return allowBack; } set { allowBack = value; (Parent as WizardControl)?.UpdateButtons(); } }
        public bool AllowNext { get { return allowNext; } set { allowNext = value; (Parent as WizardControl)?.UpdateButtons(); } }
        public override string Text { get { return base.Text; } set { base.Text = value; Parent?.Invalidate(); } }
    }

    public class WizardPage : BaseWizardPage { }

    public class WelcomeWizardPage : BaseWizardPage { }

    public class CompletionWizardPage : BaseWizardPage { }

    public class WizardCommandButtonClickEventArgs : EventArgs
    {
        public WizardCommandButtonClickEventArgs(BaseWizardPage page) { Page = page; }
        public bool Handled { get; set; }
        public BaseWizardPage Page { get; }
    }

    public class WizardPageChangedEventArgs : EventArgs
    {
        public WizardPageChangedEventArgs(BaseWizardPage prevPage, BaseWizardPage page) { PrevPage = prevPage; Page = page; }
        public BaseWizardPage Page { get; }
        public BaseWizardPage PrevPage { get; }
    }

    public enum WizardStyle { Wizard97 = 0, WizardAero = 1 }

    public class WizardPageCollection : Collection<BaseWizardPage>
    {
        public void AddRange(BaseWizardPage[] pages) { foreach (var p in pages) Add(p); }
    }

    public class WizardControl : Control, System.ComponentModel.ISupportInitialize
    {
        const int Title = 40, Bar = 44;
        BaseWizardPage selected;
        readonly Button back = new Button { Text = "< Back" }, next = new Button { Text = "Next >" }, cancel = new Button { Text = "Cancel" };

        public WizardControl()
        {
            Controls.AddRange(new Control[] { back, next, cancel });
            back.Click += (s, e) => Go(-1);
            next.Click += (s, e) => OnNext();
            cancel.Click += (s, e) => CancelClick?.Invoke(this, EventArgs.Empty);
            SetStyle(ControlStyles.ResizeRedraw | ControlStyles.OptimizedDoubleBuffer, true);
        }

        public event EventHandler CancelClick;
        public event EventHandler FinishClick;
        public event EventHandler<WizardCommandButtonClickEventArgs> NextClick;
        public event EventHandler<WizardCommandButtonClickEventArgs> PrevClick;
        public event EventHandler<WizardPageChangedEventArgs> SelectedPageChanged;
        public WizardPageCollection Pages { get; } = new WizardPageCollection();
        /// <summary>
        /// Nothing in this stub reads WizardStyle; it is only stored, whereas DevExpress draws
        /// Wizard97 and Aero wizards differently.
        /// </summary>
        public WizardStyle WizardStyle { get; set; }
        public void BeginInit() { }
        public void EndInit() { if (selected == null && Pages.Count > 0) SelectedPage = Pages[0]; }

        public BaseWizardPage SelectedPage
        {
            get { return selected; }
            set
            {
                if (value == selected) return;
                var prev = selected;
                selected = value;
                foreach (var p in Pages) p.Visible = p == value;
                PerformLayout();
                UpdateButtons();
                Invalidate();
                SelectedPageChanged?.Invoke(this, new WizardPageChangedEventArgs(prev, value));
            }
        }

        bool IsLast { get { return Pages.IndexOf(selected) == Pages.Count - 1 || selected is CompletionWizardPage; } }

        void OnNext()
        {
            if (selected == null) return;
            if (IsLast) { FinishClick?.Invoke(this, EventArgs.Empty); return; }
            var e = new WizardCommandButtonClickEventArgs(selected);
            NextClick?.Invoke(this, e);
            if (!e.Handled) Go(1);
        }

        void Go(int step)
        {
            if (step < 0)
            {
                var e = new WizardCommandButtonClickEventArgs(selected);
                PrevClick?.Invoke(this, e);
                if (e.Handled) return;
            }
            int i = Pages.IndexOf(selected) + step;
            if (i >= 0 && i < Pages.Count) SelectedPage = Pages[i];
        }

        internal void UpdateButtons()
        {
            int i = Pages.IndexOf(selected);
            back.Enabled = i > 0 && selected.AllowBack;
            next.Enabled = selected != null && selected.AllowNext;
            next.Text = IsLast ? "Finish" : "Next >";
        }

        protected override void OnLayout(LayoutEventArgs levent)
        {
            base.OnLayout(levent);
            var area = new Rectangle(0, Title, Width, Math.Max(0, Height - Title - Bar));
            foreach (var p in Pages) { if (p.Parent != this) Controls.Add(p); p.Bounds = area; }
            int y = Height - Bar + 10;
            cancel.SetBounds(Width - 90, y, 80, 25);
            next.SetBounds(Width - 180, y, 80, 25);
            back.SetBounds(Width - 270, y, 80, 25);
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            string title = selected != null && selected.Text.Length > 0 ? selected.Text : Text;
            using (var f = new Font(Font.FontFamily, 12f))
                TextRenderer.DrawText(e.Graphics, title, f, new Rectangle(12, 0, Width - 24, Title), ForeColor, TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis);
            e.Graphics.DrawLine(SystemPens.ControlDark, 0, Height - Bar, Width, Height - Bar);
        }
    }
}
