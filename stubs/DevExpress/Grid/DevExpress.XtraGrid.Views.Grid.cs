// Stand-in for the DevExpress WinForms suite (not to be had here); laid from the compile-only skeleton.
namespace DevExpress.XtraGrid.Views.Grid
{
    public class CustomRowCellEditEventArgs : System.EventArgs
    {
        public CustomRowCellEditEventArgs() { }
        public object Column { get; set; }
        public object RepositoryItem { get; set; }
        public object RowHandle { get; set; }
    }

    public class DragOverGridEventArgs : System.EventArgs
    {
        public DragOverGridEventArgs() { }
        public object Action { get; set; }
        public object Cursor { get; set; }
        public static object GetDragOverGridEventArgs(params object[] args) { return null; }
        public object Handled { get; set; }
        public object InsertIndicatorLocation { get; set; }
        public object InsertType { get; set; }
    }

    public enum DrawFocusRectStyle { CellFocus = 0, RowFocus = 1, RowFullFocus = 2 }

    public enum GridBestFitMode { Fast = 0 }

    public enum GridFindPanelLocation { Panel = 0 }

    public enum GridMenuType { Column = 0, Row = 1 }

    public enum GridMultiSelectMode { CheckBoxRowSelect = 0, RowSelect = 1 }

    public class GridView : DevExpress.XtraGrid.Views.Base.BaseView, System.ComponentModel.ISupportInitialize
    {
        public GridView() { }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
        public object ActiveEditor { get; set; }
        public object ActiveFilterString { get; set; }
        public object AddNewRow(params object[] args) { return null; }
        public object Appearance { get; set; }
        public event System.EventHandler<DevExpress.XtraGrid.Views.Base.RowAllowEventArgs> BeforeLeaveRow;
        public object BeginDataUpdate(params object[] args) { return null; }
        public object BeginUpdate(params object[] args) { return null; }
        public object BestFitColumns(params object[] args) { return null; }
        public object BorderStyle { get; set; }
        public object CalcHitInfo(params object[] args) { return null; }
        public event System.EventHandler<DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs> CellValueChanged;
        public event System.EventHandler<DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs> CellValueChanging;
        public object ClearFindFilter(params object[] args) { return null; }
        public object ClearSorting(params object[] args) { return null; }
        public event System.EventHandler Click;
        public object CloseEditor(params object[] args) { return null; }
        public event System.EventHandler ColumnFilterChanged;
        public object Columns(params object[] args) { return null; }
        public event System.EventHandler<DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs> CustomColumnDisplayText;
        public event System.EventHandler<DevExpress.XtraGrid.Views.Base.RowCellCustomDrawEventArgs> CustomDrawCell;
        public event System.EventHandler<DevExpress.XtraGrid.Views.Grid.CustomRowCellEditEventArgs> CustomRowCellEdit;
        public object DataRowCount { get; set; }
        public object DeleteRow(params object[] args) { return null; }
        public event System.EventHandler DoubleClick;
        public object EndDataUpdate(params object[] args) { return null; }
        public object EndUpdate(params object[] args) { return null; }
        public object ExportToXlsx(params object[] args) { return null; }
        public object FindFilterText { get; set; }
        public object Focus(params object[] args) { return null; }
        public object FocusedColumn { get; set; }
        public event System.EventHandler<DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs> FocusedRowChanged;
        public object FocusedRowHandle { get; set; }
        public object FocusRectStyle { get; set; }
        public object GetDataRow(params object[] args) { return null; }
        public object GetDataSourceRowIndex(params object[] args) { return null; }
        public object GetFocusedDataRow(params object[] args) { return null; }
        public object GetFocusedRow(params object[] args) { return null; }
        public object GetFocusedRowCellValue(params object[] args) { return null; }
        public object GetFocusedValue(params object[] args) { return null; }
        public object GetRow(params object[] args) { return null; }
        public object GetRowCellValue(params object[] args) { return null; }
        public object GetRowHandle(params object[] args) { return null; }
        public object GetSelectedRows(params object[] args) { return null; }
        public object GetVisibleIndex(params object[] args) { return null; }
        public object GridControl { get; set; }
        public object GroupFormat { get; set; }
        public event System.EventHandler HiddenEditor;
        public event System.EventHandler<DevExpress.XtraGrid.Views.Grid.InitNewRowEventArgs> InitNewRow;
        public object IsGroupRow(params object[] args) { return null; }
        public object IsNewItemRow(params object[] args) { return null; }
        public object IsRowSelected(params object[] args) { return null; }
        public object IsValidRowHandle(params object[] args) { return null; }
        public event System.EventHandler Layout;
        public object MakeRowVisible(params object[] args) { return null; }
        public event System.EventHandler MouseLeave;
        public event System.EventHandler<System.Windows.Forms.MouseEventArgs> MouseMove;
        public object Name { get; set; }
        public object OptionsBehavior { get; set; }
        public object OptionsCustomization { get; set; }
        public object OptionsFilter { get; set; }
        public object OptionsFind { get; set; }
        public object OptionsHint { get; set; }
        public object OptionsLayout { get; set; }
        public object OptionsMenu { get; set; }
        public object OptionsNavigation { get; set; }
        public object OptionsSelection { get; set; }
        public object OptionsView { get; set; }
        public object PaintAppearance { get; set; }
        public object PopulateColumns(params object[] args) { return null; }
        public event System.EventHandler<DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs> PopupMenuShowing;
        public object PostEditor(params object[] args) { return null; }
        public object RefreshRowCell(params object[] args) { return null; }
        public object RestoreLayoutFromStream(params object[] args) { return null; }
        public event System.EventHandler<DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs> RowCellClick;
        public event System.EventHandler<DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs> RowCellStyle;
        public event System.EventHandler<DevExpress.XtraGrid.Views.Grid.RowClickEventArgs> RowClick;
        public object RowCount { get; set; }
        public event System.EventHandler<DevExpress.Data.RowDeletedEventArgs> RowDeleted;
        public event System.EventHandler<DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs> RowStyle;
        public event System.EventHandler<DevExpress.XtraGrid.Views.Base.RowObjectEventArgs> RowUpdated;
        public object SaveLayoutToStream(params object[] args) { return null; }
        public object SaveLayoutToXml(params object[] args) { return null; }
        public object SelectAll(params object[] args) { return null; }
        public object SelectedRowsCount { get; set; }
        public event System.EventHandler<DevExpress.Data.SelectionChangedEventArgs> SelectionChanged;
        public event System.EventHandler<DevExpress.Data.SelectionChangingEventArgs> SelectionChanging;
        public object SelectRow(params object[] args) { return null; }
        public object SetFocusedValue(params object[] args) { return null; }
        public object SetRowCellValue(params object[] args) { return null; }
        public object ShowEditor(params object[] args) { return null; }
        public object ShowFindPanel(params object[] args) { return null; }
        public event System.EventHandler<System.ComponentModel.CancelEventArgs> ShowingEditor;
        public event System.EventHandler ShownEditor;
        public object SortInfo { get; set; }
        public object UpdateCurrentRow(params object[] args) { return null; }
        public event System.EventHandler<DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs> ValidateRow;
        public event System.EventHandler<DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs> ValidatingEditor;
        public object VisibleColumns(params object[] args) { return null; }
    }

    public enum GroupFooterShowMode { Hidden = 0 }

    public class InitNewRowEventArgs : System.EventArgs
    {
        public InitNewRowEventArgs() { }
        public object RowHandle { get; set; }
    }

    public enum NewItemRowPosition { Bottom = 0, None = 1 }

    public class PopupMenuShowingEventArgs : System.EventArgs
    {
        public PopupMenuShowingEventArgs() { }
        public object HitInfo { get; set; }
        public object Menu { get; set; }
        public object MenuType { get; set; }
        public object ShowCustomMenu(params object[] args) { return null; }
    }

    public class RowCellClickEventArgs : System.EventArgs
    {
        public RowCellClickEventArgs() { }
        public object Column { get; set; }
        public object RowHandle { get; set; }
    }

    public class RowCellStyleEventArgs : System.EventArgs
    {
        public RowCellStyleEventArgs() { }
        public object Appearance { get; set; }
        public object CellValue { get; set; }
        public object Column { get; set; }
        public object RowHandle { get; set; }
    }

    public class RowClickEventArgs : System.EventArgs
    {
        public RowClickEventArgs() { }
    }

    public class RowStyleEventArgs : System.EventArgs
    {
        public RowStyleEventArgs() { }
        public object Appearance { get; set; }
        public object HighPriority { get; set; }
        public object RowHandle { get; set; }
    }
}
