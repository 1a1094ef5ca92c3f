// Stand-in for the DevExpress WinForms grid (not to be had here): grid columns, their options and the
// column collection of a view. Each column drives one DataGridView column of its view's grid.
using System.Collections.Generic;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid;

namespace DevExpress.XtraGrid.Columns
{
    /// <summary>
    /// Each grid column mirrors its settings onto one DataGridView column of its view. Setters for
    /// caption, options, format, sort, filter and visibility call back into the owning view to
    /// sync, rebuild, sort or filter. The collection attaches each added column to its view and
    /// rebuilds the grid on add and on clear. A column outside a view only stores its values.
    /// </summary>
    public class ColumnFilterInfo
    {
        public ColumnFilterInfo() { }
        public ColumnFilterInfo(string filterString) { FilterString = filterString; }
        public string FilterString { get; }
    }

    public class GridColumnSortInfo
    {
        public GridColumnSortInfo(GridColumn column, DevExpress.Data.ColumnSortOrder sortOrder) { Column = column; SortOrder = sortOrder; }
        public GridColumn Column { get; }
        public DevExpress.Data.ColumnSortOrder SortOrder { get; }
    }

    public class GridColumnSortInfoCollection : List<GridColumnSortInfo>
    {
        /// <summary>
        /// Add only sets the column's SortOrder and never keeps the item, so the list stays empty.
        /// This is unlike DevExpress, whose collection holds the sort infos added to it.
        /// </summary>
        public new void Add(GridColumnSortInfo info) { if (info.Column != null) info.Column.SortOrder = info.SortOrder; }
    }

    public class ColumnFormatInfo
    {
        internal GridColumn Owner;
        private object formatType; private string formatString;
        public object FormatType { get { return formatType; } set { formatType = value; Owner?.Changed(); } }
        public string FormatString { get { return formatString; } set { formatString = value; Owner?.Changed(); } }
        // DataGridView takes "c2" where the grid takes "{0:c2}" as well.
        internal string NetFormat
        {
            get
            {
                string s = formatString ?? "";
                if (s.StartsWith("{0:") && s.EndsWith("}")) s = s.Substring(3, s.Length - 4);
                return s;
            }
        }
    }

    public class OptionsColumn
    {
        internal GridColumn Owner;
        private bool allowEdit = true, readOnly, allowFocus = true;
        private object allowSort;
        public bool AllowEdit { get { return allowEdit; } set { allowEdit = value; Owner?.Changed(); } }
        public bool ReadOnly { get { return readOnly; } set { readOnly = value; Owner?.Changed(); } }
        public bool AllowFocus { get { return allowFocus; } set { allowFocus = value; Owner?.Changed(); } }
        public object AllowSort { get { return allowSort; } set { allowSort = value; Owner?.Changed(); } }
        /// <summary>
        /// FixedWidth, ShowCaption, Printable, ShowInCustomizationForm and TabStop are only stored
        /// and change nothing in the grid. This is unlike DevExpress, where they affect layout,
        /// headers, printing and keyboard navigation.
        /// </summary>
        public bool FixedWidth { get; set; }
        public bool ShowCaption { get; set; } = true;
        public object Printable { get; set; }
        public bool ShowInCustomizationForm { get; set; } = true;
        public bool TabStop { get; set; } = true;
    }

    public class GridColumn : System.ComponentModel.Component
    {
        internal GridView View;
        internal System.Windows.Forms.DataGridViewColumn GridCol;
        internal bool visible = true;
        private string fieldName = "", caption;
        private int width = 75;
        private DevExpress.XtraEditors.Repository.RepositoryItem columnEdit;
        private DevExpress.Data.ColumnSortOrder sortOrder;
        private ColumnFilterInfo filterInfo;

        public GridColumn()
        {
            OptionsColumn = new OptionsColumn { Owner = this };
            DisplayFormat = new ColumnFormatInfo { Owner = this };
        }

        public string Name { get; set; }
        public string FieldName { get { return fieldName; } set { fieldName = value ?? ""; if (View != null) View.RebuildColumns(); } }
        public string Caption { get { return caption ?? fieldName; } set { caption = value; Changed(); } }
        public int Width { get { return GridCol != null ? GridCol.Width : width; } set { width = value; if (GridCol != null) GridCol.Width = value; } }
        public bool Visible { get { return visible; } set { if (View != null) View.SetVisible(this, value, -1); else visible = value; } }
        public int VisibleIndex
        {
            get { return View == null ? (visible ? 0 : -1) : View.VisibleColumns.IndexOf(this); }
            set { if (View != null) View.SetVisible(this, value >= 0, value); else visible = value >= 0; }
        }
        public int AbsoluteIndex { get { return View == null ? -1 : View.Columns.IndexOf(this); } }
        public OptionsColumn OptionsColumn { get; }
        public ColumnFormatInfo DisplayFormat { get; }
        public CellAppearance AppearanceCell { get; } = new CellAppearance();
        public CellAppearance AppearanceHeader { get; } = new CellAppearance();
        public DevExpress.Data.UnboundColumnType UnboundType { get; set; }
        public bool ReadOnly { get { return !OptionsColumn.AllowEdit || OptionsColumn.ReadOnly || (View != null && !View.IsEditable); } }

        public DevExpress.XtraEditors.Repository.RepositoryItem ColumnEdit
        {
            get { return columnEdit; }
            set { columnEdit = value; if (View != null) View.RebuildColumns(); }
        }

        public DevExpress.Data.ColumnSortOrder SortOrder
        {
            get { return sortOrder; }
            set { sortOrder = value; if (View != null) View.ApplySort(this); }
        }

        internal void ClearSortOrderSilently()
        {
            sortOrder = DevExpress.Data.ColumnSortOrder.None;
            if (GridCol != null && GridCol.SortMode != System.Windows.Forms.DataGridViewColumnSortMode.NotSortable) GridCol.HeaderCell.SortGlyphDirection = System.Windows.Forms.SortOrder.None;
        }

        public ColumnFilterInfo FilterInfo
        {
            get { return filterInfo; }
            set { filterInfo = value; if (View != null) View.ApplyFilter(true); }
        }

        public void ClearFilter() { FilterInfo = null; }

        // Grouping is shown as sorting by the column.
        public void Group() { SortOrder = DevExpress.Data.ColumnSortOrder.Ascending; }

        public int GetBestWidth()
        {
            return GridCol != null ? GridCol.GetPreferredWidth(System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells, true) : width;
        }

        internal void Changed() { if (View != null) View.SyncColumn(this); }
    }

    public class GridColumnCollection : List<GridColumn>
    {
        internal GridView View;
        public GridColumn this[string fieldName] { get { return ColumnByFieldName(fieldName); } }

        public GridColumn ColumnByFieldName(string fieldName)
        {
            return Find(c => string.Equals(c.FieldName, fieldName, System.StringComparison.OrdinalIgnoreCase));
        }

        public GridColumn AddField(string fieldName) { var c = new GridColumn { FieldName = fieldName }; Add(c); return c; }

        public new void Add(GridColumn column)
        {
            if (Contains(column)) return;
            base.Add(column);
            column.View = View;
            if (column.visible) View.VisibleColumns.Add(column);
            View.RebuildColumns();
        }

        public new void Clear()
        {
            foreach (var c in this) { c.View = null; c.GridCol = null; }
            base.Clear();
            View.VisibleColumns.Clear();
            View.RebuildColumns();
        }
    }
}
