// Stand-in for the DevExpress WinForms grid (not to be had here): GridView, which binds its GridControl's
// DataGridView to the DataSource and gives the code rows by handle (the row's position in the bound list,
// in display order), columns, focus, selection, filtering and the events the code handles.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid.ViewInfo;

namespace DevExpress.XtraGrid.Views.Grid
{
    public class CustomRowCellEditEventArgs : EventArgs
    {
        public GridColumn Column { get; internal set; }
        public DevExpress.XtraEditors.Repository.RepositoryItem RepositoryItem { get; set; }
        public int RowHandle { get; internal set; }
    }

    public class DragOverGridEventArgs : EventArgs
    {
        public object Action { get; set; }
        public object Cursor { get; set; }
        /// <summary>
        /// In this stub the argument is ignored and a fresh, empty set of arguments is returned,
        /// unlike DevExpress, which fills the returned arguments from the drag event it is given.
        /// </summary>
        public static DragOverGridEventArgs GetDragOverGridEventArgs(object e) { return new DragOverGridEventArgs(); }
        public bool Handled { get; set; }
        public object InsertIndicatorLocation { get; set; }
        public object InsertType { get; set; }
    }

    public enum DrawFocusRectStyle { CellFocus = 0, RowFocus = 1, RowFullFocus = 2, None = 3 }
    public enum GridBestFitMode { Default = 0, Fast = 1, Full = 2 }
    public enum GridFindPanelLocation { Default = 0, Panel = 1 }
    public enum GridMenuType { User = 0, Column = 1, Row = 2 }
    public enum GridMultiSelectMode { RowSelect = 0, CellSelect = 1, CheckBoxRowSelect = 2 }
    public enum GroupFooterShowMode { Hidden = 0, VisibleIfExpanded = 1, VisibleAlways = 2 }
    public enum NewItemRowPosition { None = 0, Top = 1, Bottom = 2 }

    public class GridOptionsBehavior
    {
        internal GridView View;
        private bool editable = true, readOnly;
        private object allowAddRows, allowDeleteRows;
        public bool Editable { get { return editable; } set { editable = value; View.SyncAll(); } }
        public bool ReadOnly { get { return readOnly; } set { readOnly = value; View.SyncAll(); } }
        public object AllowAddRows { get { return allowAddRows; } set { allowAddRows = value; View.SyncAll(); } }
        public object AllowDeleteRows { get { return allowDeleteRows; } set { allowDeleteRows = value; View.SyncAll(); } }
        public object AlignGroupSummaryInGroupRow { get; set; }
        public object AllowFixedGroups { get; set; }
        public object AllowPartialGroups { get; set; }
        public bool AutoExpandAllGroups { get; set; }
        public bool AutoPopulateColumns { get; set; } = true;
        public object EditorShowMode { get; set; }
    }

    public class GridOptionsView
    {
        internal GridView View;
        private NewItemRowPosition newItemRowPosition;
        private bool showIndicator = true, columnAutoWidth = true, rowAutoHeight;
        public bool ShowGroupPanel { get; set; } = true;
        public bool ColumnAutoWidth { get { return columnAutoWidth; } set { columnAutoWidth = value; View.SyncAll(); } }
        public bool ShowIndicator { get { return showIndicator; } set { showIndicator = value; View.SyncAll(); } }
        public bool RowAutoHeight { get { return rowAutoHeight; } set { rowAutoHeight = value; View.SyncAll(); } }
        public NewItemRowPosition NewItemRowPosition { get { return newItemRowPosition; } set { newItemRowPosition = value; View.SyncAll(); } }
        public GridBestFitMode BestFitMode { get; set; }
        public GroupFooterShowMode GroupFooterShowMode { get; set; }
        public bool ShowAutoFilterRow { get; set; }
        public bool ShowDetailButtons { get; set; }
        public bool ShowGroupExpandCollapseButtons { get; set; }
        public bool ShowGroupPanelColumnsAsSingleRow { get; set; }
    }

    public class GridOptionsSelection
    {
        internal GridView View;
        private bool multiSelect;
        private GridMultiSelectMode mode;
        private string selectorField;
        public bool MultiSelect { get { return multiSelect; } set { multiSelect = value; View.RebuildColumns(); } }
        public GridMultiSelectMode MultiSelectMode { get { return mode; } set { mode = value; View.RebuildColumns(); } }
        public string CheckBoxSelectorField { get { return selectorField; } set { selectorField = value; View.RebuildColumns(); } }
        public int CheckBoxSelectorColumnWidth { get; set; } = 30;
        public bool EnableAppearanceFocusedCell { get; set; } = true;
        public bool EnableAppearanceFocusedRow { get; set; } = true;
        public object EnableAppearanceHotTrackedRow { get; set; }
        public object ShowCheckBoxSelectorInColumnHeader { get; set; }
        public object ShowCheckBoxSelectorInGroupRow { get; set; }
    }

    public class GridOptionsFind
    {
        internal GridView View;
        private bool alwaysVisible;
        public bool AlwaysVisible { get { return alwaysVisible; } set { alwaysVisible = value; if (value) View.ShowFindPanel(); } }
        public object Behavior { get; set; }
        public object Condition { get; set; }
        public object FindMode { get; set; }
        public GridFindPanelLocation FindPanelLocation { get; set; }
    }

    public class GridOptionsCustomization
    {
        internal GridView View;
        private bool allowSort = true;
        public bool AllowSort { get { return allowSort; } set { allowSort = value; View.SyncAll(); } }
        public bool AllowColumnMoving { get; set; } = true;
        public bool AllowGroup { get; set; } = true;
    }

    public class GridOptionsLayoutColumns { public bool AddNewColumns { get; set; } = true; }
    public class GridOptionsLayout { public GridOptionsLayoutColumns Columns { get; } = new GridOptionsLayoutColumns(); public bool StoreAllOptions { get; set; } }
    public class GridOptionsFilter { public bool AllowFilterEditor { get; set; } = true; }
    public class GridOptionsHint { public bool ShowCellHints { get; set; } public bool ShowColumnHeaderHints { get; set; } public bool ShowFooterHints { get; set; } }
    public class GridOptionsNavigation { public bool AutoFocusNewRow { get; set; } public bool EnterMoveNextColumn { get; set; } }

    public class GridOptionsMenu
    {
        public bool EnableColumnMenu { get; set; } = true;
        public bool EnableFooterMenu { get; set; } = true;
        public bool EnableGroupPanelMenu { get; set; } = true;
        public bool ShowAutoFilterRowItem { get; set; } = true;
        public bool ShowDateTimeGroupIntervalItems { get; set; } = true;
        public bool ShowGroupSortSummaryItems { get; set; } = true;
        public bool ShowSplitItem { get; set; } = true;
        public object ShowSummaryItemMode { get; set; }
    }

    public class GridViewAppearances
    {
        public CellAppearance Empty { get; } = new CellAppearance();
        public CellAppearance FocusedRow { get; } = new CellAppearance();
        public CellAppearance GroupRow { get; } = new CellAppearance();
        public CellAppearance HeaderPanel { get; } = new CellAppearance();
        public CellAppearance OddRow { get; } = new CellAppearance();
        public CellAppearance EvenRow { get; } = new CellAppearance();
        public CellAppearance Row { get; } = new CellAppearance();
        public CellAppearance SelectedRow { get; } = new CellAppearance();
    }

    // The items (DXMenuItem) of a grid menu; the code hides, renames or adds items before it is shown.
    public class GridViewMenu
    {
        public List<object> Items { get; } = new List<object>();
    }

    public class PopupMenuShowingEventArgs : EventArgs
    {
        internal object CustomMenu;
        public GridHitInfo HitInfo { get; internal set; }
        public GridViewMenu Menu { get; internal set; }
        public GridMenuType MenuType { get; internal set; }
        public bool Allow { get; set; } = true;
        /// <summary>
        /// In this stub the call only records the menu in CustomMenu, whereas DevExpress shows the
        /// given menu at the point of the click.
        /// </summary>
        public void ShowCustomMenu(object menu) { CustomMenu = menu; }
    }

    public class InitNewRowEventArgs : EventArgs
    {
        public InitNewRowEventArgs(int rowHandle) { RowHandle = rowHandle; }
        public int RowHandle { get; }
    }

    public class RowCellClickEventArgs : MouseEventArgs
    {
        public RowCellClickEventArgs(MouseEventArgs e, int rowHandle, GridColumn column) : base(e.Button, e.Clicks, e.X, e.Y, e.Delta) { RowHandle = rowHandle; Column = column; }
        public GridColumn Column { get; }
        public int RowHandle { get; }
        public bool Handled { get; set; }
    }

    public class RowClickEventArgs : MouseEventArgs
    {
        public RowClickEventArgs(MouseEventArgs e, int rowHandle) : base(e.Button, e.Clicks, e.X, e.Y, e.Delta) { RowHandle = rowHandle; }
        public int RowHandle { get; }
        public bool Handled { get; set; }
    }

    public class RowCellStyleEventArgs : EventArgs
    {
        public CellAppearance Appearance { get; internal set; }
        public object CellValue { get; internal set; }
        public GridColumn Column { get; internal set; }
        public int RowHandle { get; internal set; }
    }

    public class RowStyleEventArgs : EventArgs
    {
        public CellAppearance Appearance { get; internal set; }
        public bool HighPriority { get; set; }
        public int RowHandle { get; internal set; }
    }

    public partial class GridView : BaseView, ISupportInitialize
    {
        private GridControl grid;
        private IList list, bound;
        private DataView dataView;
        private string baseRowFilter;
        private string activeFilter;
        private bool findVisible;
        private int focused = GridControl.InvalidRowHandle;
        private int muted, lastRow = -1;
        private readonly Dictionary<object, Dictionary<string, object>> unbound = new Dictionary<object, Dictionary<string, object>>();
        private DataGridViewCheckBoxColumn selectorCol;
        // The rows ticked in the check-box selector column when no CheckBoxSelectorField holds the ticks: as in
        // DevExpress, the ticks are the selection; a click outside the selector only moves the focus.
        private readonly HashSet<object> ticked = new HashSet<object>();

        public GridView()
        {
            Columns = new GridColumnCollection { View = this };
            OptionsBehavior = new GridOptionsBehavior { View = this };
            OptionsView = new GridOptionsView { View = this };
            OptionsSelection = new GridOptionsSelection { View = this };
            OptionsFind = new GridOptionsFind { View = this };
            OptionsCustomization = new GridOptionsCustomization { View = this };
        }

        public virtual void BeginInit() { }
        public virtual void EndInit() { }

        public string Name { get; set; }
        public GridColumnCollection Columns { get; }
        public List<GridColumn> VisibleColumns { get; } = new List<GridColumn>();
        public GridOptionsBehavior OptionsBehavior { get; }
        public GridOptionsView OptionsView { get; }
        public GridOptionsSelection OptionsSelection { get; }
        public GridOptionsFind OptionsFind { get; }
        public GridOptionsCustomization OptionsCustomization { get; }
        public GridOptionsFilter OptionsFilter { get; } = new GridOptionsFilter();
        public GridOptionsHint OptionsHint { get; } = new GridOptionsHint();
        public GridOptionsLayout OptionsLayout { get; } = new GridOptionsLayout();
        public GridOptionsMenu OptionsMenu { get; } = new GridOptionsMenu();
        public GridOptionsNavigation OptionsNavigation { get; } = new GridOptionsNavigation();
        public GridViewAppearances Appearance { get; } = new GridViewAppearances();
        /// <summary>
        /// In this stub this returns the same appearance objects as Appearance, unlike DevExpress,
        /// where PaintAppearance is a separate set computed from Appearance and the skin that is
        /// used for painting.
        /// </summary>
        public GridViewAppearances PaintAppearance { get { return Appearance; } }
        public DrawFocusRectStyle FocusRectStyle { get; set; }
        public object BorderStyle { get; set; }
        public string GroupFormat { get; set; }
        public GridColumnSortInfoCollection SortInfo { get; } = new GridColumnSortInfoCollection();

        public GridControl GridControl
        {
            get { return grid; }
            set
            {
                if (grid == value) return;
                if (grid != null) Unhook(grid.Table);
                grid = value;
                if (grid == null) return;
                Hook(grid.Table);
                if (grid.MainView != this) grid.MainView = this;
            }
        }

        private GridTable Table { get { return grid?.Table; } }
        internal bool IsEditable { get { return OptionsBehavior.Editable && !OptionsBehavior.ReadOnly; } }

        // ---- events ----
        public event EventHandler<RowAllowEventArgs> BeforeLeaveRow;
        public event EventHandler<CellValueChangedEventArgs> CellValueChanged;
        public event EventHandler<CellValueChangedEventArgs> CellValueChanging;
        public event EventHandler Click;
        public event EventHandler ColumnFilterChanged;
        public event EventHandler<CustomColumnDisplayTextEventArgs> CustomColumnDisplayText;
        public event EventHandler<RowCellCustomDrawEventArgs> CustomDrawCell;
        public event EventHandler<CustomRowCellEditEventArgs> CustomRowCellEdit;
        public event EventHandler DoubleClick;
        public event EventHandler<FocusedRowChangedEventArgs> FocusedRowChanged;
        public event EventHandler HiddenEditor;
        public event EventHandler<InitNewRowEventArgs> InitNewRow;
        public event EventHandler Layout;
        public event EventHandler MouseLeave;
        public event EventHandler<MouseEventArgs> MouseMove;
        public event EventHandler<PopupMenuShowingEventArgs> PopupMenuShowing;
        public event EventHandler<RowCellClickEventArgs> RowCellClick;
        public event EventHandler<RowCellStyleEventArgs> RowCellStyle;
        public event EventHandler<RowClickEventArgs> RowClick;
        public event EventHandler<DevExpress.Data.RowDeletedEventArgs> RowDeleted;
        public event EventHandler<RowStyleEventArgs> RowStyle;
        public event EventHandler<RowObjectEventArgs> RowUpdated;
        public event EventHandler<DevExpress.Data.SelectionChangedEventArgs> SelectionChanged;
        public event EventHandler<DevExpress.Data.SelectionChangingEventArgs> SelectionChanging;
        public event EventHandler<CancelEventArgs> ShowingEditor;
        public event EventHandler ShownEditor;
        public event EventHandler<ValidateRowEventArgs> ValidateRow;
        public event EventHandler<DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs> ValidatingEditor;

        // ---- binding and columns ----
        internal void Bind()
        {
            var t = Table;
            object ds = grid?.DataSource;
            object src = ds is DataSet set && set.Tables.Count > 0 ? set.Tables[0] : ds;
            if (src is IListSource ls) list = ls.GetList();
            else if (src is IList il) list = il;
            else if (src is IEnumerable en && !(src is string)) list = en.Cast<object>().ToList();
            else list = null;
            dataView = list as DataView;
            (bound as GridViewList)?.Detach();
            bound = dataView != null ? new GridViewList(dataView) : list;
            baseRowFilter = dataView?.RowFilter ?? "";
            activeFilter = null;
            unbound.Clear();
            ticked.Clear();
            muted++;
            try
            {
                if (t != null) t.DataSource = null;
                if (list != null && Columns.Count == 0 && OptionsBehavior.AutoPopulateColumns) PopulateColumnsCore();
                RebuildColumns();
                if (t != null) t.DataSource = bound;
                ApplyFilter(false);
                foreach (var c in Columns) if (c.SortOrder != DevExpress.Data.ColumnSortOrder.None) ApplySort(c);
            }
            finally { muted--; }
            focused = RowCount > 0 ? 0 : GridControl.InvalidRowHandle;
            lastRow = focused;
            FocusRow(focused);
        }

        private PropertyDescriptorCollection Props
        {
            get { return list == null ? PropertyDescriptorCollection.Empty : ListBindingHelper.GetListItemProperties(list); }
        }

        public void PopulateColumns()
        {
            Columns.Clear();
            PopulateColumnsCore();
            RebuildColumns();
        }

        private void PopulateColumnsCore()
        {
            muted++;
            try
            {
                foreach (PropertyDescriptor p in Props)
                {
                    if (p.PropertyType != typeof(byte[]) && typeof(IList).IsAssignableFrom(p.PropertyType) || typeof(IListSource).IsAssignableFrom(p.PropertyType)) continue;
                    var c = new GridColumn { Caption = SplitCaption(p.Name) };
                    c.FieldName = p.Name;
                    Columns.Add(c);
                }
            }
            finally { muted--; }
        }

        private static string SplitCaption(string s)
        {
            var sb = new System.Text.StringBuilder();
            for (int i = 0; i < s.Length; i++)
            {
                char ch = s[i] == '_' ? ' ' : s[i];
                if (i > 0 && char.IsUpper(ch) && char.IsLower(s[i - 1])) sb.Append(' ');
                sb.Append(i == 0 ? char.ToUpper(ch) : ch);
            }
            return sb.ToString();
        }

        internal void RebuildColumns()
        {
            var t = Table;
            if (t == null) return;
            muted++;
            try
            {
                t.Columns.Clear();
                selectorCol = null;
                if (OptionsSelection.MultiSelect && OptionsSelection.MultiSelectMode == GridMultiSelectMode.CheckBoxRowSelect)
                {
                    selectorCol = new DataGridViewCheckBoxColumn { HeaderText = "", Width = OptionsSelection.CheckBoxSelectorColumnWidth, ReadOnly = true, SortMode = DataGridViewColumnSortMode.NotSortable, Frozen = true, AutoSizeMode = DataGridViewAutoSizeColumnMode.None };
                    t.Columns.Add(selectorCol);
                }
                var props = Props;
                foreach (var c in Columns)
                {
                    DataGridViewColumn dc = MakeColumn(c);
                    if (props.Find(c.FieldName, true) != null) dc.DataPropertyName = props.Find(c.FieldName, true).Name;
                    dc.Tag = c;
                    dc.Width = Math.Max(c.Width, 5);
                    c.GridCol = dc;
                    t.Columns.Add(dc);
                    SyncColumn(c);
                }
                ApplyDisplayOrder();
                SyncGrid();
            }
            finally { muted--; }
        }

        private static object Prop(object o, string name)
        {
            var p = o?.GetType().GetProperty(name);
            return p == null ? null : p.GetValue(o, null);
        }

        private DataGridViewColumn MakeColumn(GridColumn c)
        {
            object ri = c.ColumnEdit;
            string kind = ri == null ? "" : ri.GetType().Name;
            var p = Props.Find(c.FieldName, true);
            if (kind == "RepositoryItemCheckEdit" || (ri == null && p != null && p.PropertyType == typeof(bool)))
            {
                var cc = new DataGridViewCheckBoxColumn();
                if (ri != null)
                {
                    object vc = Prop(ri, "ValueChecked"), vu = Prop(ri, "ValueUnchecked");
                    if (vc != null) cc.TrueValue = vc;
                    if (vu != null) cc.FalseValue = vu;
                }
                return cc;
            }
            if (ri != null && Prop(ri, "ValueMember") != null && Prop(ri, "DataSource") != null)
            {
                var cb = new DataGridViewComboBoxColumn { DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing };
                try
                {
                    cb.DataSource = Prop(ri, "DataSource");
                    cb.ValueMember = Convert.ToString(Prop(ri, "ValueMember"));
                    cb.DisplayMember = Convert.ToString(Prop(ri, "DisplayMember"));
                }
                catch (Exception) { return new DataGridViewTextBoxColumn(); }
                return cb;
            }
            var col = new DataGridViewTextBoxColumn();
            if (kind == "RepositoryItemMemoEdit") col.DefaultCellStyle.WrapMode = DataGridViewTriState.True;
            return col;
        }

        internal void SyncColumn(GridColumn c)
        {
            var dc = c.GridCol;
            if (dc == null) return;
            dc.HeaderText = c.OptionsColumn.ShowCaption ? c.Caption : "";
            dc.ReadOnly = c.ReadOnly || !c.OptionsColumn.AllowFocus;
            bool sortable = OptionsCustomization.AllowSort && !Equals(c.OptionsColumn.AllowSort, DevExpress.Utils.DefaultBoolean.False);
            dc.SortMode = sortable ? DataGridViewColumnSortMode.Automatic : DataGridViewColumnSortMode.NotSortable;
            dc.DefaultCellStyle.Format = c.DisplayFormat.NetFormat;
            if (!c.AppearanceCell.BackColor.IsEmpty) dc.DefaultCellStyle.BackColor = c.AppearanceCell.BackColor;
            if (!c.AppearanceCell.ForeColor.IsEmpty) dc.DefaultCellStyle.ForeColor = c.AppearanceCell.ForeColor;
            if (!c.AppearanceHeader.ForeColor.IsEmpty) dc.HeaderCell.Style.ForeColor = c.AppearanceHeader.ForeColor;
            dc.Visible = c.visible;
        }

        internal void SyncAll()
        {
            foreach (var c in Columns) SyncColumn(c);
            SyncGrid();
        }

        private void SyncGrid()
        {
            var t = Table;
            if (t == null) return;
            t.ReadOnly = false;
            t.AllowUserToAddRows = IsEditable && OptionsView.NewItemRowPosition != NewItemRowPosition.None
                && !Equals(OptionsBehavior.AllowAddRows, DevExpress.Utils.DefaultBoolean.False) && !Equals(OptionsBehavior.AllowAddRows, false)
                && list is IBindingList bl && bl.AllowNew;
            t.AllowUserToDeleteRows = IsEditable && (Equals(OptionsBehavior.AllowDeleteRows, DevExpress.Utils.DefaultBoolean.True) || Equals(OptionsBehavior.AllowDeleteRows, true));
            t.MultiSelect = OptionsSelection.MultiSelect && selectorCol == null;
            t.RowHeadersVisible = OptionsView.ShowIndicator;
            t.AutoSizeColumnsMode = OptionsView.ColumnAutoWidth ? DataGridViewAutoSizeColumnsMode.Fill : DataGridViewAutoSizeColumnsMode.None;
            t.AutoSizeRowsMode = OptionsView.RowAutoHeight ? DataGridViewAutoSizeRowsMode.AllCells : DataGridViewAutoSizeRowsMode.None;
            if (!Appearance.HeaderPanel.BackColor.IsEmpty) t.ColumnHeadersDefaultCellStyle.BackColor = Appearance.HeaderPanel.BackColor;
            if (!Appearance.OddRow.BackColor.IsEmpty) t.AlternatingRowsDefaultCellStyle.BackColor = Appearance.OddRow.BackColor;
            if (!Appearance.Empty.BackColor.IsEmpty) t.BackgroundColor = Appearance.Empty.BackColor;
            if (!Appearance.SelectedRow.BackColor.IsEmpty) t.DefaultCellStyle.SelectionBackColor = Appearance.SelectedRow.BackColor;
            if (!Appearance.FocusedRow.BackColor.IsEmpty) t.DefaultCellStyle.SelectionBackColor = Appearance.FocusedRow.BackColor;
            // A see-through (alpha 0) selection back colour leaves the row's own back colour showing: its text keeps the row's fore colour, not white.
            if (t.DefaultCellStyle.SelectionBackColor.A == 0) t.DefaultCellStyle.SelectionForeColor = t.DefaultCellStyle.ForeColor;
        }

        internal void SetVisible(GridColumn c, bool visible, int index)
        {
            VisibleColumns.Remove(c);
            c.visible = visible;
            if (visible) VisibleColumns.Insert(index < 0 ? VisibleColumns.Count : Math.Min(index, VisibleColumns.Count), c);
            ApplyDisplayOrder();
        }

        private void ApplyDisplayOrder()
        {
            var t = Table;
            if (t == null) return;
            int i = selectorCol != null ? 1 : 0;
            foreach (var c in VisibleColumns.Concat(Columns.Where(x => !x.visible)).ToList())
            {
                if (c.GridCol == null || c.GridCol.DataGridView != t) continue;
                c.GridCol.Visible = c.visible;
                c.GridCol.DisplayIndex = Math.Min(i++, t.Columns.Count - 1);
            }
        }

        public void BestFitColumns()
        {
            var t = Table;
            if (t == null) return;
            foreach (var c in Columns)
                if (c.GridCol != null && c.GridCol.DataGridView == t && !c.OptionsColumn.FixedWidth)
                    c.GridCol.Width = Math.Min(Math.Max(c.GridCol.GetPreferredWidth(DataGridViewAutoSizeColumnMode.AllCells, true), 30), 600);
            if (OptionsView.ColumnAutoWidth) t.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill;
        }

        // ---- rows ----
        public int RowCount
        {
            get
            {
                if (list == null) return 0;
                int n = list.Count;
                if (n > 0 && list[n - 1] is DataRowView drv && drv.IsNew) n--;
                return n;
            }
        }

        public int DataRowCount { get { return RowCount; } }

        public object GetRow(int rowHandle)
        {
            return list != null && rowHandle >= 0 && rowHandle < list.Count ? list[rowHandle] : null;
        }

        public DataRow GetDataRow(int rowHandle) { return (GetRow(rowHandle) as DataRowView)?.Row; }
        public DataRow GetFocusedDataRow() { return GetDataRow(FocusedRowHandle); }
        public object GetFocusedRow() { return GetRow(FocusedRowHandle); }
        public bool IsValidRowHandle(int rowHandle) { return GetRow(rowHandle) != null || (rowHandle == GridControl.NewItemRowHandle && Table != null && Table.AllowUserToAddRows); }
        /// <summary>
        /// In this stub this always returns false, because grouping is not shown here; in
        /// DevExpress, group rows have negative handles, and this returns true for them.
        /// </summary>
        public bool IsGroupRow(int rowHandle) { return false; }
        public bool IsNewItemRow(int rowHandle) { return rowHandle == GridControl.NewItemRowHandle || GetRow(rowHandle) is DataRowView drv && drv.IsNew; }
        public int GetVisibleIndex(int rowHandle) { return rowHandle; }
        public int GetRowHandle(int dataSourceIndex)
        {
            if (dataView == null) return dataSourceIndex;
            if (dataSourceIndex < 0 || dataSourceIndex >= dataView.Table.Rows.Count) return GridControl.InvalidRowHandle;
            DataRow r = dataView.Table.Rows[dataSourceIndex];
            for (int i = 0; i < dataView.Count; i++) if (dataView[i].Row == r) return i;
            return GridControl.InvalidRowHandle;
        }

        public int GetDataSourceRowIndex(int rowHandle)
        {
            if (dataView == null) return rowHandle;
            var r = GetDataRow(rowHandle);
            return r == null ? -1 : dataView.Table.Rows.IndexOf(r);
        }

        private string FieldOf(object fieldOrColumn)
        {
            return fieldOrColumn is GridColumn gc ? gc.FieldName : Convert.ToString(fieldOrColumn);
        }

        public object GetRowCellValue(int rowHandle, object fieldOrColumn)
        {
            string field = FieldOf(fieldOrColumn);
            object row = GetRow(rowHandle);
            if (row == null) return null;
            if (row is DataRowView drv)
            {
                if (drv.Row.Table.Columns.Contains(field)) return drv[field];
            }
            else
            {
                var p = TypeDescriptor.GetProperties(row).Find(field, true);
                if (p != null) return p.GetValue(row);
            }
            // A field that neither the DataRowView's table nor the row object's properties know is
            // read from a dictionary kept per row object; DevExpress instead asks the
            // CustomUnboundColumnData event for unbound column values.
            return unbound.TryGetValue(row, out var d) && d.TryGetValue(field, out var v) ? v : null;
        }

        public void SetRowCellValue(int rowHandle, object fieldOrColumn, object value)
        {
            string field = FieldOf(fieldOrColumn);
            object row = GetRow(rowHandle);
            if (row == null) return;
            // A value set on the cell whose editor is open replaces the editor's, which would otherwise be written back
            // over it when the editor closes (More Details' code on a line whose code cell was open).
            var t = Table;
            var edited = fieldOrColumn as GridColumn ?? Columns.ColumnByFieldName(field);
            if (t != null && t.IsCurrentCellInEditMode && edited?.GridCol != null && t.CurrentCell.ColumnIndex == edited.GridCol.Index && t.CurrentCell.RowIndex == GridRowOf(rowHandle))
            {
                t.CancelEdit();
                t.EndEdit();
            }
            object old = GetRowCellValue(rowHandle, field);
            if (row is DataRowView drv && drv.Row.Table.Columns.Contains(field))
            {
                DataColumn dcol = drv.Row.Table.Columns[field];
                object v = value ?? DBNull.Value;
                muted++;
                try
                {
                    if (v != DBNull.Value && !dcol.DataType.IsInstanceOfType(v)) v = Convert.ChangeType(v, dcol.DataType);
                    drv[field] = v;
                }
                catch (Exception) { return; }
                finally { muted--; }
            }
            else
            {
                var p = row is DataRowView ? null : TypeDescriptor.GetProperties(row).Find(field, true);
                if (p != null) { muted++; try { p.SetValue(row, value); } finally { muted--; } }
                else
                {
                    if (!unbound.TryGetValue(row, out var d)) unbound[row] = d = new Dictionary<string, object>();
                    // An unknown field is stored in that per-row dictionary rather than passed to
                    // CustomUnboundColumnData as DevExpress does, so the value lives only in this
                    // view and is lost when Bind clears the dictionary.
                    d[field] = value;
                }
            }
            Table?.InvalidateRow(rowHandle < Table.Rows.Count ? rowHandle : 0);
            object now = GetRowCellValue(rowHandle, field);
            var col = fieldOrColumn as GridColumn ?? Columns.ColumnByFieldName(field);
            if (col != null && !Equals(old, now)) CellValueChanged?.Invoke(this, new CellValueChangedEventArgs(rowHandle, col, now));
        }

        public object GetFocusedRowCellValue(object fieldOrColumn) { return GetRowCellValue(FocusedRowHandle, fieldOrColumn); }
        public object GetFocusedValue() { return FocusedColumn == null ? null : GetRowCellValue(FocusedRowHandle, FocusedColumn); }
        public void SetFocusedValue(object value) { if (FocusedColumn != null) SetRowCellValue(FocusedRowHandle, FocusedColumn, value); }
        public void SetFocusedRowCellValue(object fieldOrColumn, object value) { SetRowCellValue(FocusedRowHandle, fieldOrColumn, value); }

        private CurrencyManager Manager
        {
            get
            {
                var t = Table;
                if (t == null || list == null || t.BindingContext == null) return null;
                return t.BindingContext[bound] as CurrencyManager;
            }
        }

        public void AddNewRow()
        {
            if (!(list is IBindingList bl) || !bl.AllowNew) return;
            CloseEditor();
            var cm = Manager;
            if (cm != null && Table.DataSource == bound) cm.AddNew(); else bl.AddNew();
            int h = list.Count - 1;
            FocusRow(h);
            focused = h;
            InitNewRow?.Invoke(this, new InitNewRowEventArgs(h));
        }

        public void DeleteRow(int rowHandle)
        {
            object row = GetRow(rowHandle);
            if (row == null) return;
            if (row is DataRowView drv) drv.Delete(); else list.RemoveAt(rowHandle);
            RowDeleted?.Invoke(this, new DevExpress.Data.RowDeletedEventArgs(rowHandle, row));
        }

        public bool UpdateCurrentRow()
        {
            CloseEditor();
            int h = FocusedRowHandle;
            var drv = GetRow(h) as DataRowView;
            bool dirty = drv != null && (drv.IsNew || drv.IsEdit);
            if (dirty && !RaiseValidateRow(h)) return false;
            var cm = Manager;
            if (cm != null) cm.EndCurrentEdit(); else drv?.EndEdit();
            if (drv != null && drv.IsEdit) drv.EndEdit();
            if (dirty) RowUpdated?.Invoke(this, new RowObjectEventArgs(h, drv));
            return true;
        }

        private bool RaiseValidateRow(int h)
        {
            if (ValidateRow == null) return true;
            var e = new ValidateRowEventArgs(h, GetRow(h));
            ValidateRow(this, e);
            // In this stub an invalid row gives an OK-only warning box and the update is refused;
            // DevExpress's default instead shows the error text, asks whether to correct the
            // value, and lets the InvalidRowException event change that.
            if (!e.Valid) MessageBox.Show(string.IsNullOrEmpty(e.ErrorText) ? "The row is not valid." : e.ErrorText, "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning);
            return e.Valid;
        }

        public void BeginDataUpdate() { grid?.BeginUpdate(); }
        public void EndDataUpdate() { grid?.EndUpdate(); }
        public void BeginUpdate() { grid?.BeginUpdate(); }
        public void EndUpdate() { grid?.EndUpdate(); }
        public void RefreshRowCell(int rowHandle, GridColumn column) { if (Table != null && rowHandle >= 0 && rowHandle < Table.Rows.Count) Table.InvalidateRow(rowHandle); }
        public void RefreshData() { Table?.Refresh(); }
        public void MakeRowVisible(int rowHandle)
        {
            var t = Table;
            if (t != null && rowHandle >= 0 && rowHandle < t.Rows.Count && !t.Rows[rowHandle].Displayed) t.FirstDisplayedScrollingRowIndex = rowHandle;
        }

        // ---- focus ----
        private int HandleOf(int gridRow)
        {
            var t = Table;
            if (t == null || gridRow < 0 || gridRow >= t.Rows.Count) return GridControl.InvalidRowHandle;
            return t.Rows[gridRow].IsNewRow ? GridControl.NewItemRowHandle : gridRow;
        }

        private int GridRowOf(int handle)
        {
            var t = Table;
            if (t == null) return -1;
            if (handle == GridControl.NewItemRowHandle) { for (int i = t.Rows.Count - 1; i >= 0; i--) if (t.Rows[i].IsNewRow) return i; return -1; }
            return handle >= 0 && handle < t.Rows.Count ? handle : -1;
        }

        public int FocusedRowHandle
        {
            get
            {
                var t = Table;
                if (t != null && t.CurrentCell != null) return HandleOf(t.CurrentCell.RowIndex);
                if (focused >= 0 && focused >= RowCount) return RowCount > 0 ? RowCount - 1 : GridControl.InvalidRowHandle;
                return focused;
            }
            set
            {
                int prev = FocusedRowHandle;
                if (value >= RowCount && value != GridControl.NewItemRowHandle && RowCount > 0) value = RowCount - 1;
                if (FocusRow(value)) return;
                focused = value;
                if (prev != value && muted == 0) FocusedRowChanged?.Invoke(this, new FocusedRowChangedEventArgs(prev, value));
            }
        }

        // Moves the grid's current cell; true when the grid took the move (its events then tell of it).
        private bool FocusRow(int handle)
        {
            var t = Table;
            int r = GridRowOf(handle);
            if (t == null || r < 0) return false;
            DataGridViewColumn dc = FocusedColumn?.GridCol;
            if (dc == null || dc.DataGridView != t || !dc.Visible)
                dc = t.Columns.Cast<DataGridViewColumn>().Where(x => x.Visible).OrderBy(x => x.DisplayIndex).FirstOrDefault();
            if (dc == null) return false;
            try
            {
                t.CurrentCell = t.Rows[r].Cells[dc.Index];
                if (!t.MultiSelect && selectorCol == null && !t.Rows[r].Selected)
                {
                    muted++;
                    try { t.ClearSelection(); t.Rows[r].Selected = true; } finally { muted--; }
                    OnGridSelectionChanged(t, EventArgs.Empty);
                }
            }
            // a rebind while a column is being added runs before the rows have that column's cell
            catch (Exception e) when (e is InvalidOperationException || e is ArgumentOutOfRangeException) { return false; }
            return true;
        }

        public GridColumn FocusedColumn
        {
            get { return Table?.CurrentCell?.OwningColumn?.Tag as GridColumn ?? focusedColumn ?? VisibleColumns.FirstOrDefault(); }
            set
            {
                focusedColumn = value;
                var t = Table;
                if (t == null || value?.GridCol == null || !value.GridCol.Visible || t.CurrentCell == null) return;
                try { t.CurrentCell = t.Rows[t.CurrentCell.RowIndex].Cells[value.GridCol.Index]; } catch (InvalidOperationException) { }
            }
        }
        private GridColumn focusedColumn;

        public void MoveFirst() { FocusedRowHandle = 0; }
        public void MoveLast() { FocusedRowHandle = RowCount - 1; }
        public void MoveNext() { if (FocusedRowHandle < RowCount - 1) FocusedRowHandle = FocusedRowHandle + 1; }
        public void MovePrev() { if (FocusedRowHandle > 0) FocusedRowHandle = FocusedRowHandle - 1; }
        public void Focus() { Table?.Focus(); }

        // ---- selection ----
        private string SelectorField { get { return selectorCol != null ? OptionsSelection.CheckBoxSelectorField : null; } }

        internal bool IsSelectorColumn(int columnIndex) { return selectorCol != null && columnIndex == selectorCol.Index; }

        private object TickKey(int rowHandle) { object row = GetRow(rowHandle); return (row as DataRowView)?.Row ?? row; }

        public bool IsRowSelected(int rowHandle)
        {
            if (!string.IsNullOrEmpty(SelectorField))
            {
                object v = GetRowCellValue(rowHandle, SelectorField);
                return v is bool b ? b : v != null && v != DBNull.Value && Convert.ToInt64(v) != 0;
            }
            if (selectorCol != null) return TickKey(rowHandle) != null && ticked.Contains(TickKey(rowHandle));
            int r = GridRowOf(rowHandle);
            if (r >= 0) return Table.Rows[r].Selected;
            return (Table == null || Table.Rows.Count == 0) && rowHandle == FocusedRowHandle && GetRow(rowHandle) != null;
        }

        public int[] GetSelectedRows()
        {
            var t = Table;
            if (selectorCol == null && t != null && t.Rows.Count > 0)
                return t.SelectedRows.Cast<DataGridViewRow>().Select(r => HandleOf(r.Index)).Where(h => h >= 0).OrderBy(h => h).ToArray();
            var res = new List<int>();
            for (int i = 0; i < RowCount; i++) if (IsRowSelected(i)) res.Add(i);
            return res.ToArray();
        }

        public int SelectedRowsCount { get { return GetSelectedRows().Length; } }

        public void SelectRow(int rowHandle) { SetSelected(rowHandle, true); }
        public void UnselectRow(int rowHandle) { SetSelected(rowHandle, false); }
        public void ClearSelection() { for (int i = 0; i < RowCount; i++) SetSelected(i, false, false); RaiseSelectionChanged(CollectionChangeAction.Refresh, GridControl.InvalidRowHandle); }

        public void SelectAll()
        {
            for (int i = 0; i < RowCount; i++) SetSelected(i, true, false);
            RaiseSelectionChanged(CollectionChangeAction.Refresh, GridControl.InvalidRowHandle);
        }

        private void SetSelected(int rowHandle, bool on, bool raise = true)
        {
            if (IsRowSelected(rowHandle) == on) return;
            if (!string.IsNullOrEmpty(SelectorField))
            {
                muted++;
                try { SetRowCellValue(rowHandle, SelectorField, on); } finally { muted--; }
            }
            else if (selectorCol != null)
            {
                object key = TickKey(rowHandle);
                if (key == null) return;
                if (on) ticked.Add(key); else ticked.Remove(key);
            }
            if (selectorCol?.DataGridView != null) Table.InvalidateColumn(selectorCol.Index);
            // the grid's own row selection shows it (until the grid's own click moves it)
            int r = GridRowOf(rowHandle);
            if (r >= 0)
            {
                muted++;
                try { Table.Rows[r].Selected = on; } finally { muted--; }
                Table.InvalidateRow(r);
            }
            else if (selectorCol == null) return;
            if (raise) RaiseSelectionChanged(on ? CollectionChangeAction.Add : CollectionChangeAction.Remove, rowHandle);
        }

        internal void ToggleSelected(int gridRow)
        {
            int h = HandleOf(gridRow);
            if (h < 0) return;
            bool on = !IsRowSelected(h);
            var e = new DevExpress.Data.SelectionChangingEventArgs(on ? CollectionChangeAction.Add : CollectionChangeAction.Remove, h);
            SelectionChanging?.Invoke(this, e);
            if (!e.Cancel) SetSelected(h, on);
        }

        internal void ToggleAllSelected()
        {
            bool all = RowCount > 0 && SelectedRowsCount == RowCount;
            if (all) ClearSelection(); else SelectAll();
        }

        private void RaiseSelectionChanged(CollectionChangeAction action, int row)
        {
            SelectionChanged?.Invoke(this, new DevExpress.Data.SelectionChangedEventArgs(action, row));
        }
    }
}
