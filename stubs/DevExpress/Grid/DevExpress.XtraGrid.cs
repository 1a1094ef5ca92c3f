// Stand-in for the DevExpress WinForms grid (not to be had here): GridControl, a control holding a
// DataGridView (and a find panel above it) that its main GridView binds to the DataSource.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid;

namespace DevExpress.XtraGrid
{
    public class GridControl : Control, System.ComponentModel.ISupportInitialize
    {
        public const int InvalidRowHandle = -2147483648;
        public const int NewItemRowHandle = -2147483647;
        internal readonly GridTable Table;
        internal readonly Panel FindPanel = new Panel { Dock = DockStyle.Top, Height = 28, Visible = false };
        internal readonly TextBox FindBox = new TextBox { Location = new System.Drawing.Point(40, 4), Width = 220 };
        private object dataSource;
        private BaseView mainView;
        private int updating;

        public GridControl()
        {
            Table = new GridTable(this);
            var lbl = new Label { Text = "Find", Location = new System.Drawing.Point(4, 7), AutoSize = true };
            var btn = new Button { Text = "Clear", Location = new System.Drawing.Point(266, 3), Width = 60, Height = 22 };
            btn.Click += (s, e) => FindBox.Text = "";
            FindBox.TextChanged += (s, e) => (mainView as GridView)?.ApplyFilter(false);
            FindPanel.Controls.AddRange(new Control[] { lbl, FindBox, btn });
            Controls.Add(Table);
            Controls.Add(FindPanel);
            Table.Click += (s, e) => OnClick(e);
            Table.DoubleClick += (s, e) => OnDoubleClick(e);
            Table.KeyDown += (s, e) => { ProcessGridKey?.Invoke(this, e); if (!e.Handled) OnKeyDown(e); };
            Table.KeyUp += (s, e) => OnKeyUp(e);
            Table.KeyPress += (s, e) => OnKeyPress(e);
            Table.MouseDown += (s, e) => OnMouseDown(Shift(e));
            Table.MouseUp += (s, e) => OnMouseUp(Shift(e));
            Table.MouseMove += (s, e) => OnMouseMove(Shift(e));
            Table.MouseLeave += (s, e) => OnMouseLeave(e);
            Table.Enter += (s, e) => OnEnter(e);
            Table.Leave += (s, e) => OnLeave(e);
        }

        internal MouseEventArgs Shift(MouseEventArgs e) { return new MouseEventArgs(e.Button, e.Clicks, e.X + Table.Left, e.Y + Table.Top, e.Delta); }

        public virtual void BeginInit() { }
        public virtual void EndInit() { }
        public void BeginUpdate() { updating++; Table.SuspendLayout(); }
        public void EndUpdate() { if (updating > 0) updating--; Table.ResumeLayout(); Table.Invalidate(); }
        public void ForceInitialize() { (mainView as GridView)?.Bind(); }
        public void RefreshDataSource() { (mainView as GridView)?.Bind(); }

        public object DataSource
        {
            get { return dataSource; }
            set { dataSource = value; (mainView as GridView)?.Bind(); }
        }

        public BaseView MainView
        {
            get { return mainView; }
            set
            {
                mainView = value;
                if (value != null && !ViewCollection.Contains(value)) ViewCollection.Add(value);
                var gv = value as GridView;
                if (gv != null) { gv.GridControl = this; gv.Bind(); }
            }
        }

        public List<BaseView> ViewCollection { get; } = new List<BaseView>();
        public List<BaseView> Views { get { return ViewCollection; } }
        public List<DevExpress.XtraEditors.Repository.RepositoryItem> RepositoryItems { get; } = new List<DevExpress.XtraEditors.Repository.RepositoryItem>();
        public object MenuManager { get; set; }
        public event EventHandler<KeyEventArgs> ProcessGridKey;

        public new bool Focus() { return Table.Focus(); }

        public void ExportToXlsx(string path) { (mainView as GridView)?.ExportToXlsx(path); }
        public void ExportToCsv(string path) { (mainView as GridView)?.ExportToCsv(path); }
        public void ShowPrintPreview() { (mainView as GridView)?.ShowPrintPreview(); }
    }

    // The DataGridView the view drives; it hands clicks on the check-box selector column to the view.
    internal class GridTable : DataGridView
    {
        internal readonly GridControl Owner;
        internal bool Leaving, WasCurrent;
        bool addingRow;

        public GridTable(GridControl owner)
        {
            Owner = owner;
            Dock = DockStyle.Fill;
            AutoGenerateColumns = false;
            SelectionMode = DataGridViewSelectionMode.FullRowSelect;
            MultiSelect = false;
            AllowUserToAddRows = false;
            AllowUserToDeleteRows = false;
            AllowUserToResizeRows = false;
            RowHeadersWidth = 24;
            BackgroundColor = System.Drawing.SystemColors.Window;
            EnableHeadersVisualStyles = false;
            EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2;
            SetStyle(ControlStyles.StandardClick | ControlStyles.StandardDoubleClick, true);
        }

        internal GridView View { get { return Owner.MainView as GridView; } }

        protected override void OnCellMouseDown(DataGridViewCellMouseEventArgs e)
        {
            var v = View;
            if (v != null && e.Button == MouseButtons.Left && v.IsSelectorColumn(e.ColumnIndex) && e.RowIndex >= 0)
            {
                v.ToggleSelected(e.RowIndex);
                return;
            }
            WasCurrent = CurrentCell != null && CurrentCell.RowIndex == e.RowIndex && CurrentCell.ColumnIndex == e.ColumnIndex;
            base.OnCellMouseDown(e);
        }

        // A click on the selector column's header ticks every row, or unticks them all when all are ticked.
        protected override void OnColumnHeaderMouseClick(DataGridViewCellMouseEventArgs e)
        {
            var v = View;
            if (v != null && e.Button == MouseButtons.Left && v.IsSelectorColumn(e.ColumnIndex)) { v.ToggleAllSelected(); return; }
            base.OnColumnHeaderMouseClick(e);
        }

        // Space on the selector cell ticks or unticks its row, as a click there does.
        protected override void OnKeyDown(KeyEventArgs e)
        {
            var v = View;
            if (v != null && e.KeyData == Keys.Space && CurrentCell != null && v.IsSelectorColumn(CurrentCell.ColumnIndex))
            {
                v.ToggleSelected(CurrentCell.RowIndex);
                e.Handled = true;
                return;
            }
            base.OnKeyDown(e);
        }

        // A move to another row asks the view first (BeforeLeaveRow may keep the row).
        protected override bool SetCurrentCellAddressCore(int columnIndex, int rowIndex, bool setAnchorCellAddress, bool validateCurrentCell, bool throughMouseClick)
        {
            var v = View;
            int from = CurrentCellAddress.Y;
            if (v != null && from >= 0 && rowIndex >= 0 && rowIndex != from && !v.AllowLeaveRow(from)) return false;
            // Entering the new-item row starts a new row as the view's AddNewRow does (InitNewRow fills it and it stays
            // uncommitted until the row is left). Mono's own new-row path adds the data row while it moves, enters
            // itself again and commits or cancels that row; so the placeholder is taken away while the row is added.
            if (v != null && !addingRow && columnIndex >= 0 && rowIndex >= 0 && rowIndex < Rows.Count && Rows[rowIndex].IsNewRow)
            {
                addingRow = true;
                try { AllowUserToAddRows = false; v.AddNewRow(); }
                finally { AllowUserToAddRows = true; addingRow = false; }
                int y = CurrentCellAddress.Y >= 0 && CurrentCellAddress.Y < Rows.Count && !Rows[CurrentCellAddress.Y].IsNewRow ? CurrentCellAddress.Y : Rows.Count - 2;
                if (y < 0 || Rows[y].IsNewRow || !Columns[columnIndex].Visible) return false;
                return CurrentCellAddress == new Point(columnIndex, y) || base.SetCurrentCellAddressCore(columnIndex, y, setAnchorCellAddress, false, throughMouseClick);
            }
            return base.SetCurrentCellAddressCore(columnIndex, rowIndex, setAnchorCellAddress, validateCurrentCell, throughMouseClick);
        }

        // Mono's DataGridView also enters a cell's editor on the key-up of a key that enters it (F4 in a combo cell), so
        // F4 that the form's KeyPreview took (frmBilling's More Details) opened the code cell and left its first code
        // there. A key-up outside an editor is only raised as KeyUp, as the grid is given it in .NET.
        protected override bool ProcessKeyEventArgs(ref Message m)
        {
            if ((m.Msg == 0x101 || m.Msg == 0x105) && !IsCurrentCellInEditMode)
            {
                var e = new KeyEventArgs((Keys)m.WParam.ToInt32() | ModifierKeys);
                OnKeyUp(e);
                return e.Handled;
            }
            return base.ProcessKeyEventArgs(ref m);
        }

        // Mono's DataGridView keeps the keys of its cell editor from its parents (its ProcessKeyPreview does not ask them).
        // As around a DevExpress in-place editor, the form's KeyPreview sees a function key or a Ctrl/Alt key first
        // (frmBilling's F4 More Details, F2 Save); the keys that move in the grid stay the grid's.
        protected override bool ProcessKeyPreview(ref Message m)
        {
            Keys key = (Keys)(m.WParam.ToInt64() & 0xFFFF);
            bool forForm = (m.Msg == 0x100 || m.Msg == 0x104) && (key >= Keys.F1 && key <= Keys.F24 || (ModifierKeys & (Keys.Control | Keys.Alt)) != 0);
            var args = new object[] { m };
            if (forForm && Parent != null && (bool)ParentPreview.Invoke(Parent, args)) { m = (Message)args[0]; return true; }
            return base.ProcessKeyPreview(ref m);
        }
        static readonly System.Reflection.MethodInfo ParentPreview = typeof(Control).GetMethod("ProcessKeyPreview", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic);

        protected override void OnLeave(EventArgs e) { Leaving = true; try { base.OnLeave(e); } finally { Leaving = false; } }
        protected override void OnValidating(System.ComponentModel.CancelEventArgs e) { Leaving = true; try { base.OnValidating(e); } finally { Leaving = false; } }
    }

    // The DataView as the DataGridView sees it. Mono's DataView raises ItemAdded a second time when a row made by
    // AddNew is committed (.NET does not), and Mono's DataGridView adds a row for each ItemAdded: a blank row showed
    // under the committed one and clicks landed a row off. An ItemAdded that adds no row is passed on as a change.
    internal class GridViewList : IBindingList, ITypedList
    {
        private readonly DataView view;
        private int count;

        public GridViewList(DataView view) { this.view = view; count = view.Count; view.ListChanged += OnViewChanged; }

        internal void Detach() { view.ListChanged -= OnViewChanged; }

        private void OnViewChanged(object sender, ListChangedEventArgs e)
        {
            bool again = e.ListChangedType == ListChangedType.ItemAdded && view.Count == count;
            count = view.Count;
            ListChanged?.Invoke(this, again ? new ListChangedEventArgs(ListChangedType.ItemChanged, e.NewIndex) : e);
        }

        public event ListChangedEventHandler ListChanged;
        private IBindingList Inner { get { return view; } }
        public bool AllowNew { get { return Inner.AllowNew; } }
        public bool AllowEdit { get { return Inner.AllowEdit; } }
        public bool AllowRemove { get { return Inner.AllowRemove; } }
        public bool SupportsChangeNotification { get { return true; } }
        public bool SupportsSearching { get { return Inner.SupportsSearching; } }
        public bool SupportsSorting { get { return Inner.SupportsSorting; } }
        public bool IsSorted { get { return Inner.IsSorted; } }
        public PropertyDescriptor SortProperty { get { return Inner.SortProperty; } }
        public ListSortDirection SortDirection { get { return Inner.SortDirection; } }
        public object AddNew() { return Inner.AddNew(); }
        public void AddIndex(PropertyDescriptor property) { Inner.AddIndex(property); }
        public void ApplySort(PropertyDescriptor property, ListSortDirection direction) { Inner.ApplySort(property, direction); }
        public int Find(PropertyDescriptor property, object key) { return Inner.Find(property, key); }
        public void RemoveIndex(PropertyDescriptor property) { Inner.RemoveIndex(property); }
        public void RemoveSort() { Inner.RemoveSort(); }
        public object this[int index] { get { return view[index]; } set { throw new NotSupportedException(); } }
        public bool IsReadOnly { get { return false; } }
        public bool IsFixedSize { get { return false; } }
        public int Count { get { return view.Count; } }
        public object SyncRoot { get { return this; } }
        public bool IsSynchronized { get { return false; } }
        public int Add(object value) { return Inner.Add(value); }
        public void Clear() { Inner.Clear(); }
        public bool Contains(object value) { return Inner.Contains(value); }
        public int IndexOf(object value) { return Inner.IndexOf(value); }
        public void Insert(int index, object value) { Inner.Insert(index, value); }
        public void Remove(object value) { Inner.Remove(value); }
        public void RemoveAt(int index) { Inner.RemoveAt(index); }
        public void CopyTo(Array array, int index) { Inner.CopyTo(array, index); }
        public IEnumerator GetEnumerator() { return view.GetEnumerator(); }
        public string GetListName(PropertyDescriptor[] listAccessors) { return ((ITypedList)view).GetListName(listAccessors); }
        public PropertyDescriptorCollection GetItemProperties(PropertyDescriptor[] listAccessors) { return ((ITypedList)view).GetItemProperties(listAccessors); }
    }
}
