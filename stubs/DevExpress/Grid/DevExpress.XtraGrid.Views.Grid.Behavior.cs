// Stand-in for the DevExpress WinForms grid (not to be had here): the part of GridView that answers the
// DataGridView (user clicks, edits, focus moves, painting), filters, sorts, menus, layout and export.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Text.RegularExpressions;
using System.Windows.Forms;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid.ViewInfo;

namespace DevExpress.XtraGrid.Views.Grid
{
    public partial class GridView
    {
        private int updatedRow = -1;
        private string lastSelection = "";
        private bool selPending;

        private void Hook(DataGridView t)
        {
            t.CellFormatting += OnCellFormatting;
            t.CellPainting += OnCellPainting;
            t.CurrentCellChanged += OnCurrentCellChanged;
            t.RowValidating += OnRowValidating;
            t.RowValidated += OnRowValidated;
            t.SelectionChanged += OnGridSelectionChanged;
            t.CellValueChanged += OnGridCellValueChanged;
            t.CurrentCellDirtyStateChanged += OnDirtyStateChanged;
            t.CellBeginEdit += OnCellBeginEdit;
            t.EditingControlShowing += OnEditingControlShowing;
            t.CellEndEdit += OnCellEndEdit;
            t.CellValidating += OnCellValidating;
            t.DataError += OnDataError;
            t.CellMouseClick += OnCellMouseClick;
            t.CellClick += OnCellClick;
            t.Click += OnGridClick;
            t.DoubleClick += OnGridDoubleClick;
            t.MouseMove += OnGridMouseMove;
            t.MouseLeave += OnGridMouseLeave;
            t.MouseUp += OnGridMouseUp;
            t.UserAddedRow += OnUserAddedRow;
            t.UserDeletedRow += OnUserDeletedRow;
            t.DataBindingComplete += OnBindingComplete;
            t.ColumnWidthChanged += OnGridLayout;
            t.ColumnDisplayIndexChanged += OnGridLayout;
        }

        private void Unhook(DataGridView t)
        {
            t.CellFormatting -= OnCellFormatting;
            t.CellPainting -= OnCellPainting;
            t.CurrentCellChanged -= OnCurrentCellChanged;
            t.RowValidating -= OnRowValidating;
            t.RowValidated -= OnRowValidated;
            t.SelectionChanged -= OnGridSelectionChanged;
            t.CellValueChanged -= OnGridCellValueChanged;
            t.CurrentCellDirtyStateChanged -= OnDirtyStateChanged;
            t.CellBeginEdit -= OnCellBeginEdit;
            t.EditingControlShowing -= OnEditingControlShowing;
            t.CellEndEdit -= OnCellEndEdit;
            t.CellValidating -= OnCellValidating;
            t.DataError -= OnDataError;
            t.CellMouseClick -= OnCellMouseClick;
            t.CellClick -= OnCellClick;
            t.Click -= OnGridClick;
            t.DoubleClick -= OnGridDoubleClick;
            t.MouseMove -= OnGridMouseMove;
            t.MouseLeave -= OnGridMouseLeave;
            t.MouseUp -= OnGridMouseUp;
            t.UserAddedRow -= OnUserAddedRow;
            t.UserDeletedRow -= OnUserDeletedRow;
            t.DataBindingComplete -= OnBindingComplete;
            t.ColumnWidthChanged -= OnGridLayout;
            t.ColumnDisplayIndexChanged -= OnGridLayout;
        }

        private GridColumn ColumnAt(int index)
        {
            var t = Table;
            return t != null && index >= 0 && index < t.Columns.Count ? t.Columns[index].Tag as GridColumn : null;
        }

        private void OnBindingComplete(object sender, DataGridViewBindingCompleteEventArgs e)
        {
            if (e.ListChangedType != ListChangedType.Reset) return;
            muted++;
            try { ApplyDisplayOrder(); if (focused >= 0) FocusRow(Math.Min(focused, Math.Max(RowCount - 1, 0))); }
            finally { muted--; }
            lastRow = FocusedRowHandle;
        }

        private void OnGridLayout(object sender, DataGridViewColumnEventArgs e) { if (muted == 0) Layout?.Invoke(this, EventArgs.Empty); }

        // ---- display: text, colours, custom drawing ----
        private void OnCellFormatting(object sender, DataGridViewCellFormattingEventArgs e)
        {
            if (e.RowIndex < 0) return;
            int h = HandleOf(e.RowIndex);
            if (IsSelectorColumn(e.ColumnIndex)) { e.Value = h >= 0 && IsRowSelected(h); return; }
            var c = ColumnAt(e.ColumnIndex);
            if (c == null) return;
            var dc = Table.Columns[e.ColumnIndex];
            if (string.IsNullOrEmpty(dc.DataPropertyName) && h >= 0) e.Value = GetRowCellValue(h, c.FieldName);
            // A lookup cell shows the display text of the row its key names, matched as the lookup matches keys (the key
            // "1" of a text column names the row whose int key is 1; Mono's combo cell compares them by type and shows "1").
            if ((dc is DataGridViewTextBoxColumn || dc is DataGridViewComboBoxColumn) && c.ColumnEdit != null && c.ColumnEdit.GetType().Name.Contains("LookUp"))
            {
                var m = c.ColumnEdit.GetType().GetMethod("GetDisplayText", new[] { typeof(object) });
                if (m != null) { try { e.Value = Convert.ToString(m.Invoke(c.ColumnEdit, new[] { e.Value })); e.FormattingApplied = true; } catch (Exception) { } }
            }
            // CustomColumnDisplayText is not raised here for check-box or combo-box columns, so
            // combo lookup columns keep their own text. DevExpress raises it for the cells of
            // lookup columns too.
            if (CustomColumnDisplayText != null && !(dc is DataGridViewCheckBoxColumn) && !(dc is DataGridViewComboBoxColumn))
            {
                object v = e.Value;
                string text = v == null || v == DBNull.Value ? "" : v is IFormattable f && !string.IsNullOrEmpty(e.CellStyle.Format) ? f.ToString(e.CellStyle.Format, null) : Convert.ToString(v);
                var a = new CustomColumnDisplayTextEventArgs { Column = c, Value = v, DisplayText = text, ListSourceRowIndex = GetDataSourceRowIndex(h) };
                CustomColumnDisplayText(this, a);
                if (a.DisplayText != text) { e.Value = a.DisplayText; e.FormattingApplied = true; }
            }
            if (RowStyle != null)
            {
                var ap = new CellAppearance();
                ap.Init(Color.Empty, Color.Empty, e.CellStyle.Font);
                var a = new RowStyleEventArgs { Appearance = ap, RowHandle = h };
                RowStyle(this, a);
                Apply(ap, e.CellStyle, a.HighPriority);
            }
            if (RowCellStyle != null)
            {
                var ap = new CellAppearance();
                ap.Init(Color.Empty, Color.Empty, e.CellStyle.Font);
                RowCellStyle(this, new RowCellStyleEventArgs { Appearance = ap, RowHandle = h, Column = c, CellValue = GetRowCellValue(h, c.FieldName) });
                Apply(ap, e.CellStyle, false);
            }
        }

        private static void Apply(CellAppearance ap, DataGridViewCellStyle st, bool overSelection)
        {
            if (ap.Options.UseBackColor && !ap.BackColor.IsEmpty && ap.BackColor.A > 0) { st.BackColor = ap.BackColor; if (overSelection) st.SelectionBackColor = ap.BackColor; }
            if (ap.Options.UseForeColor && !ap.ForeColor.IsEmpty) { st.ForeColor = ap.ForeColor; if (overSelection) st.SelectionForeColor = ap.ForeColor; }
            if (ap.HasFont) st.Font = ap.FontFor(st.Font);
        }

        private void OnCellPainting(object sender, DataGridViewCellPaintingEventArgs e)
        {
            // The selector's tick is the row's selection (Mono's check-box cell draws its own Value, which this
            // unbound column never holds); the header's is ticked when every row is.
            if (IsSelectorColumn(e.ColumnIndex))
            {
                e.PaintBackground(e.ClipBounds, (e.State & DataGridViewElementStates.Selected) != 0);
                bool on = e.RowIndex >= 0 ? IsRowSelected(HandleOf(e.RowIndex)) : RowCount > 0 && SelectedRowsCount == RowCount;
                var box = new Point(e.CellBounds.X + (e.CellBounds.Width - 13) / 2, e.CellBounds.Y + (e.CellBounds.Height - 13) / 2);
                CheckBoxRenderer.DrawCheckBox(e.Graphics, box, on ? System.Windows.Forms.VisualStyles.CheckBoxState.CheckedNormal : System.Windows.Forms.VisualStyles.CheckBoxState.UncheckedNormal);
                e.Handled = true;
                return;
            }
            if (CustomDrawCell == null || e.RowIndex < 0) return;
            var c = ColumnAt(e.ColumnIndex);
            if (c == null) return;
            var ap = new CellAppearance();
            ap.Init(e.CellStyle.BackColor, e.CellStyle.ForeColor, e.CellStyle.Font);
            string text = Convert.ToString(e.FormattedValue);
            var a = new RowCellCustomDrawEventArgs { Appearance = ap, Bounds = e.CellBounds, Cache = new DrawCache(e.Graphics), Column = c, RowHandle = HandleOf(e.RowIndex), CellValue = e.Value, DisplayText = text };
            CustomDrawCell(this, a);
            if (a.Handled) { e.Handled = true; return; }
            if (a.DisplayText != text && !(e.FormattedValue is bool) && !(e.FormattedValue is CheckState))
            {
                bool sel = (e.State & DataGridViewElementStates.Selected) != 0;
                e.PaintBackground(e.ClipBounds, sel);
                TextRenderer.DrawText(e.Graphics, a.DisplayText ?? "", e.CellStyle.Font, e.CellBounds, sel ? e.CellStyle.SelectionForeColor : e.CellStyle.ForeColor, TextFormatFlags.VerticalCenter | TextFormatFlags.Left | TextFormatFlags.EndEllipsis);
                e.Handled = true;
            }
        }

        // ---- focus and selection ----
        private void OnCurrentCellChanged(object sender, EventArgs e)
        {
            var t = Table;
            // The grid drops its current cell while the list resets (sort, filter); that is no move.
            if (t.CurrentCell == null && RowCount > 0) return;
            int h = t.CurrentCell == null ? GridControl.InvalidRowHandle : HandleOf(t.CurrentCell.RowIndex);
            if (h == lastRow) return;
            int prev = lastRow;
            lastRow = h;
            if (h != GridControl.InvalidRowHandle) focused = h;
            if (muted == 0) FocusedRowChanged?.Invoke(this, new FocusedRowChangedEventArgs(prev, h));
        }

        internal bool AllowLeaveRow(int gridRow)
        {
            if (muted > 0) return true;
            int h = HandleOf(gridRow);
            if (BeforeLeaveRow != null)
            {
                var a = new RowAllowEventArgs(h);
                BeforeLeaveRow(this, a);
                if (!a.Allow) return false;
            }
            return true;
        }

        private void OnRowValidating(object sender, DataGridViewCellCancelEventArgs e)
        {
            var t = Table;
            if (muted > 0 || t.Leaving) return;
            int h = HandleOf(e.RowIndex);
            var drv = GetRow(h) as DataRowView;
            if (t.IsCurrentRowDirty || drv != null && (drv.IsEdit || drv.IsNew))
            {
                if (!RaiseValidateRow(h)) { e.Cancel = true; return; }
                updatedRow = h;
            }
        }

        private void OnRowValidated(object sender, DataGridViewCellEventArgs e)
        {
            if (updatedRow < 0) return;
            int h = updatedRow;
            updatedRow = -1;
            RowUpdated?.Invoke(this, new RowObjectEventArgs(h, GetRow(h)));
        }

        // The grid passes through empty selections while it moves its current row, so the news is
        // given once the move is done, and only when the selected rows differ.
        private void OnGridSelectionChanged(object sender, EventArgs e)
        {
            if (muted > 0 || selectorCol != null) return;
            var t = Table;
            if (!t.IsHandleCreated) { CheckSelection(); return; }
            if (selPending) return;
            selPending = true;
            t.BeginInvoke((Action)CheckSelection);
        }

        private void CheckSelection()
        {
            selPending = false;
            string now = string.Join(",", GetSelectedRows());
            if (now == lastSelection) return;
            lastSelection = now;
            // Every change is reported as a single Refresh for the focused row, deferred by
            // BeginInvoke to after the current message, whereas DevExpress's SelectionChanged can
            // also report Add or Remove for a single row. While a selector column exists, the
            // grid's own selection changes are not reported here.
            RaiseSelectionChanged(CollectionChangeAction.Refresh, FocusedRowHandle);
        }

        // ---- editing ----
        private void OnGridCellValueChanged(object sender, DataGridViewCellEventArgs e)
        {
            if (muted > 0 || e.RowIndex < 0) return;
            var c = ColumnAt(e.ColumnIndex);
            if (c == null) return;
            var t = Table;
            int h = HandleOf(e.RowIndex);
            if (editRow == e.RowIndex && editCol == e.ColumnIndex && Equals(editStart, t.Rows[e.RowIndex].Cells[e.ColumnIndex].Value)) return;
            // A lookup cell posts the key of the row its text names (Mono's combo cell hands on the typed text itself).
            var cell = t.Rows[e.RowIndex].Cells[e.ColumnIndex];
            if (c.ColumnEdit is DevExpress.XtraEditors.Repository.RepositoryItemLookUpEditBase ri && cell.Value is string text && text.Length > 0
                && ri.GetDataSourceRowByKeyValue(text) == null && ri.GetDataSourceRowByDisplayValue(text) is object named)
            {
                muted++;
                try { cell.Value = ri.GetRowValue(named, ri.ValueMember.Length > 0 ? ri.ValueMember : ri.DisplayMember); }
                finally { muted--; }
            }
            if (string.IsNullOrEmpty(t.Columns[e.ColumnIndex].DataPropertyName))
            {
                object row = GetRow(h);
                if (row == null) return;
                if (!unbound.TryGetValue(row, out var d)) unbound[row] = d = new Dictionary<string, object>();
                d[c.FieldName] = t.Rows[e.RowIndex].Cells[e.ColumnIndex].Value;
            }
            // A handler that commits the row (UpdateCurrentRow) commits this cell again: that is not a second change.
            var key = (e.RowIndex, e.ColumnIndex);
            if (!raisingCells.Add(key)) return;
            try { CellValueChanged?.Invoke(this, new CellValueChangedEventArgs(h, c, GetRowCellValue(h, c.FieldName))); }
            finally { raisingCells.Remove(key); }
        }
        private readonly HashSet<(int, int)> raisingCells = new HashSet<(int, int)>();

        private void OnDirtyStateChanged(object sender, EventArgs e)
        {
            var t = Table;
            if (!t.IsCurrentCellDirty || t.CurrentCell == null) return;
            var c = ColumnAt(t.CurrentCell.ColumnIndex);
            if (c != null) CellValueChanging?.Invoke(this, new CellValueChangedEventArgs(HandleOf(t.CurrentCell.RowIndex), c, t.CurrentCell.EditedFormattedValue));
            if (t.CurrentCell is DataGridViewCheckBoxCell || t.CurrentCell is DataGridViewComboBoxCell) t.CommitEdit(DataGridViewDataErrorContexts.Commit);
        }

        private int editRow = -1, editCol = -1;
        private object editStart;

        private void OnCellBeginEdit(object sender, DataGridViewCellCancelEventArgs e)
        {
            editRow = e.RowIndex; editCol = e.ColumnIndex;
            editStart = Table.Rows[e.RowIndex].Cells[e.ColumnIndex].Value;
            if (ShowingEditor == null) return;
            var a = new CancelEventArgs();
            ShowingEditor(this, a);
            e.Cancel = a.Cancel;
        }

        private void OnEditingControlShowing(object sender, DataGridViewEditingControlShowingEventArgs e)
        {
            if (e.Control is ComboBox cb && ColumnAt(Table.CurrentCell.ColumnIndex)?.ColumnEdit is DevExpress.XtraEditors.Repository.RepositoryItemLookUpEditBase)
            {
                lookupTyped = "";
                cb.KeyPress -= OnLookupKeyPress;
                cb.KeyPress += OnLookupKeyPress;
            }
            ShownEditor?.Invoke(this, EventArgs.Empty);
        }

        // Mono's list-style combo takes each typed key as a search of its own (GRC1 typed chose GRC2). As the lookup's
        // AutoComplete, the keys typed into the cell so far choose the first row whose text starts with them.
        private string lookupTyped = "";
        private void OnLookupKeyPress(object sender, KeyPressEventArgs e)
        {
            var cb = (ComboBox)sender;
            if (e.KeyChar == '\b' && lookupTyped.Length > 0) lookupTyped = lookupTyped.Substring(0, lookupTyped.Length - 1);
            else if (char.IsControl(e.KeyChar)) return;
            else lookupTyped += e.KeyChar;
            e.Handled = true;
            for (int i = 0; i < cb.Items.Count && lookupTyped.Length > 0; i++)
                if (cb.GetItemText(cb.Items[i]).StartsWith(lookupTyped, StringComparison.OrdinalIgnoreCase)) { cb.SelectedIndex = i; return; }
        }
        private void OnCellEndEdit(object sender, DataGridViewCellEventArgs e) { HiddenEditor?.Invoke(this, EventArgs.Empty); }

        private void OnCellValidating(object sender, DataGridViewCellValidatingEventArgs e)
        {
            var t = Table;
            if (ValidatingEditor == null || !t.IsCurrentCellInEditMode || !t.IsCurrentCellDirty) return;
            var a = new DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs();
            SetProp(a, "Value", e.FormattedValue);
            SetProp(a, "Valid", true);
            ValidatingEditor(this, a);
            object valid = Prop(a, "Valid");
            if (valid != null && !Convert.ToBoolean(valid))
            {
                e.Cancel = true;
                string msg = Convert.ToString(Prop(a, "ErrorText"));
                if (msg != "") MessageBox.Show(msg, "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
        }

        private static void SetProp(object o, string name, object value)
        {
            var p = o.GetType().GetProperty(name);
            if (p == null || !p.CanWrite) return;
            try { p.SetValue(o, value is IConvertible && p.PropertyType != typeof(object) ? Convert.ChangeType(value, p.PropertyType) : value, null); } catch (Exception) { }
        }

        // A value the cell cannot show (a lookup code missing from its list) is shown blank.
        private void OnDataError(object sender, DataGridViewDataErrorEventArgs e) { e.ThrowException = false; }

        private void OnUserAddedRow(object sender, DataGridViewRowEventArgs e)
        {
            var t = Table;
            int r = t.CurrentCell != null ? t.CurrentCell.RowIndex : e.Row.Index - 1;
            if (r >= 0 && GetRow(r) != null) InitNewRow?.Invoke(this, new InitNewRowEventArgs(r));
        }

        private void OnUserDeletedRow(object sender, DataGridViewRowEventArgs e)
        {
            RowDeleted?.Invoke(this, new DevExpress.Data.RowDeletedEventArgs(e.Row.Index, e.Row.DataBoundItem));
        }

        /// <summary>
        /// This gives the DataGridView's editing control, null while no cell is in edit mode, not
        /// the DevExpress editor object that GridView.ActiveEditor returns.
        /// </summary>
        public Control ActiveEditor { get { return Table?.EditingControl; } }
        public void ShowEditor() { Table?.BeginEdit(true); }
        public void HideEditor() { Table?.CancelEdit(); Table?.EndEdit(); }
        public void CloseEditor() { var t = Table; if (t != null && t.IsCurrentCellInEditMode) t.EndEdit(); }
        public void PostEditor() { var t = Table; if (t != null && t.IsCurrentCellDirty) t.CommitEdit(DataGridViewDataErrorContexts.Commit); }

        // ---- mouse ----
        private void OnCellMouseClick(object sender, DataGridViewCellMouseEventArgs e)
        {
            if (e.RowIndex < 0) return;
            var t = Table;
            var cell = t.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, false);
            var m = grid.Shift(new MouseEventArgs(e.Button, e.Clicks, cell.X + e.X, cell.Y + e.Y, e.Delta));
            int h = HandleOf(e.RowIndex);
            RowCellClick?.Invoke(this, new RowCellClickEventArgs(m, h, ColumnAt(e.ColumnIndex)));
            RowClick?.Invoke(this, new RowClickEventArgs(m, h));
        }

        private void OnCellClick(object sender, DataGridViewCellEventArgs e)
        {
            var t = Table;
            if (e.RowIndex < 0 || e.ColumnIndex < 0 || t.IsCurrentCellInEditMode || t.CurrentCell == null) return;
            if (t.WasCurrent && t.CurrentCell.RowIndex == e.RowIndex && t.CurrentCell.ColumnIndex == e.ColumnIndex && !t.CurrentCell.ReadOnly && !t.ReadOnly) t.BeginEdit(false);
        }

        private void OnGridClick(object sender, EventArgs e) { Click?.Invoke(this, e); }
        private void OnGridDoubleClick(object sender, EventArgs e) { DoubleClick?.Invoke(this, e is MouseEventArgs m ? grid.Shift(m) : e); }
        private void OnGridMouseMove(object sender, MouseEventArgs e) { MouseMove?.Invoke(this, grid.Shift(e)); }
        private void OnGridMouseLeave(object sender, EventArgs e) { MouseLeave?.Invoke(this, e); }

        public GridHitInfo CalcHitInfo(Point p)
        {
            var hit = new GridHitInfo();
            var t = Table;
            if (t == null) return hit;
            var ht = t.HitTest(p.X - t.Left, p.Y - t.Top);
            hit.Column = ColumnAt(ht.ColumnIndex);
            hit.InColumn = ht.Type == DataGridViewHitTestType.ColumnHeader;
            hit.InRowCell = ht.Type == DataGridViewHitTestType.Cell;
            hit.InRow = hit.InRowCell || ht.Type == DataGridViewHitTestType.RowHeader;
            if (ht.RowIndex >= 0) hit.RowHandle = HandleOf(ht.RowIndex);
            return hit;
        }

        private void OnGridMouseUp(object sender, MouseEventArgs e)
        {
            if (e.Button != MouseButtons.Right) return;
            var t = Table;
            var hit = CalcHitInfo(grid.Shift(e).Location);
            if (hit.InRow && hit.RowHandle != GridControl.InvalidRowHandle && !IsRowSelected(hit.RowHandle)) FocusedRowHandle = hit.RowHandle;
            var actions = new Dictionary<object, Action>();
            var menu = new GridViewMenu();
            GridMenuType type = hit.InColumn ? GridMenuType.Column : hit.InRow ? GridMenuType.Row : GridMenuType.User;
            // The column menu here has only the sort, clear-sorting, best-fit and find-panel
            // items, where DevExpress's column menu also offers grouping, hiding and
            // column-chooser items. Row and user menus start empty, so they show only what a
            // PopupMenuShowing handler adds.
            if (type == GridMenuType.Column && OptionsMenu.EnableColumnMenu)
            {
                var col = hit.Column;
                Action<string, Action> add = (cap, act) => { var it = new DevExpress.Utils.Menu.DXMenuItem { Caption = cap }; menu.Items.Add(it); actions[it] = act; };
                if (col != null)
                {
                    add("Sort Ascending", () => col.SortOrder = DevExpress.Data.ColumnSortOrder.Ascending);
                    add("Sort Descending", () => col.SortOrder = DevExpress.Data.ColumnSortOrder.Descending);
                }
                add("Clear Sorting", ClearSorting);
                add("Best Fit (all columns)", BestFitColumns);
                add("Show Find Panel", ShowFindPanel);
            }
            var a = new PopupMenuShowingEventArgs { HitInfo = hit, Menu = menu, MenuType = type };
            PopupMenuShowing?.Invoke(this, a);
            if (!a.Allow) return;
            Point screen = t.PointToScreen(e.Location);
            if (a.CustomMenu != null)
            {
                var show = a.CustomMenu.GetType().GetMethod("ShowPopup", new[] { typeof(Point) });
                show?.Invoke(a.CustomMenu, new object[] { screen });
                return;
            }
            var strip = new ContextMenuStrip();
            foreach (var it in menu.Items)
            {
                object vis = Prop(it, "Visible");
                if (vis != null && !Convert.ToBoolean(vis)) continue;
                var item = it;
                strip.Items.Add(Convert.ToString(Prop(it, "Caption")), null, (s, ev) => { if (actions.TryGetValue(item, out var act)) act(); else RaiseMenuClick(item); });
            }
            if (strip.Items.Count > 0) strip.Show(screen);
        }

        // An item the code added tells of its click through its own Click event.
        private static void RaiseMenuClick(object item)
        {
            var m = item.GetType().GetMethod("PerformClick") ?? item.GetType().GetMethod("OnClick", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.Public);
            if (m != null) { m.Invoke(item, m.GetParameters().Length == 0 ? null : new object[] { EventArgs.Empty }); return; }
            var f = item.GetType().GetField("Click", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic);
            (f?.GetValue(item) as EventHandler)?.Invoke(item, EventArgs.Empty);
        }

        // ---- sorting ----
        internal void ApplySort(GridColumn c)
        {
            var t = Table;
            // Sorting is by one column at a time: giving a column a sort order clears every other
            // column's, whereas DevExpress keeps several sorted columns. A source that is neither
            // a DataView nor a sortable IBindingList is left unsorted.
            foreach (var o in Columns) if (o != c && o.SortOrder != DevExpress.Data.ColumnSortOrder.None && c.SortOrder != DevExpress.Data.ColumnSortOrder.None) o.ClearSortOrderSilently();
            string dir = c.SortOrder == DevExpress.Data.ColumnSortOrder.Descending ? " DESC" : " ASC";
            if (dataView != null && dataView.Table.Columns.Contains(c.FieldName))
            {
                try { dataView.Sort = c.SortOrder == DevExpress.Data.ColumnSortOrder.None ? "" : "[" + c.FieldName + "]" + dir; } catch (Exception) { }
            }
            else if (list is IBindingList bl && bl.SupportsSorting && c.SortOrder != DevExpress.Data.ColumnSortOrder.None)
            {
                var p = Props.Find(c.FieldName, true);
                if (p != null) bl.ApplySort(p, c.SortOrder == DevExpress.Data.ColumnSortOrder.Descending ? ListSortDirection.Descending : ListSortDirection.Ascending);
            }
            if (t != null && c.GridCol != null && c.GridCol.DataGridView == t && c.GridCol.SortMode != DataGridViewColumnSortMode.NotSortable)
                c.GridCol.HeaderCell.SortGlyphDirection = c.SortOrder == DevExpress.Data.ColumnSortOrder.None ? SortOrder.None : c.SortOrder == DevExpress.Data.ColumnSortOrder.Descending ? SortOrder.Descending : SortOrder.Ascending;
        }

        public void ClearSorting()
        {
            foreach (var c in Columns) c.ClearSortOrderSilently();
            if (dataView != null) dataView.Sort = "";
            else if (list is IBindingList bl && bl.SupportsSorting) bl.RemoveSort();
        }

        // ---- filtering and the find panel ----
        public string ActiveFilterString
        {
            get { return activeFilter ?? ""; }
            set { activeFilter = value; ApplyFilter(true); }
        }

        public string FindFilterText
        {
            get { return grid == null ? "" : grid.FindBox.Text; }
            set { if (grid == null) return; ShowFindPanel(); grid.FindBox.Text = value ?? ""; }
        }

        public void ShowFindPanel() { findVisible = true; if (grid != null) grid.FindPanel.Visible = true; }
        public void HideFindPanel() { findVisible = OptionsFind.AlwaysVisible; if (grid != null) { grid.FindPanel.Visible = findVisible; if (!findVisible) grid.FindBox.Text = ""; } }
        public void ClearFindFilter() { if (grid != null) grid.FindBox.Text = ""; }

        // The grid's filter language, where it differs from a DataView's, in the forms the code uses.
        private static string ToRowFilter(string s)
        {
            if (string.IsNullOrWhiteSpace(s)) return null;
            string today = DateTime.Today.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture);
            string tomorrow = DateTime.Today.AddDays(1).ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture);
            // Only IsThisDay, Contains and StartsWith are rewritten; any other function of
            // DevExpress's criteria language reaches the DataView as written, and the catch below
            // drops a filter the DataView cannot parse, leaving the previous filter in place.
            s = Regex.Replace(s, @"(\[[^\]]+\])\s+IsThisDay\(\)", "($1 >= #" + today + "# AND $1 < #" + tomorrow + "#)", RegexOptions.IgnoreCase);
            s = Regex.Replace(s, @"Contains\((\[[^\]]+\]),\s*'((?:[^']|'')*)'\)", "$1 LIKE '%$2%'", RegexOptions.IgnoreCase);
            s = Regex.Replace(s, @"StartsWith\((\[[^\]]+\]),\s*'((?:[^']|'')*)'\)", "$1 LIKE '$2%'", RegexOptions.IgnoreCase);
            return s;
        }

        private static string LikeText(string s)
        {
            var sb = new System.Text.StringBuilder();
            foreach (char ch in s)
            {
                if (ch == '*' || ch == '%' || ch == '[' || ch == ']') sb.Append('[').Append(ch).Append(']');
                else if (ch == '\'') sb.Append("''");
                else sb.Append(ch);
            }
            return sb.ToString();
        }

        internal void ApplyFilter(bool columnFilterChanged)
        {
            var parts = new List<string>();
            if (!string.IsNullOrEmpty(baseRowFilter)) parts.Add(baseRowFilter);
            string af = ToRowFilter(activeFilter);
            if (af != null) parts.Add(af);
            foreach (var c in Columns) { string cf = ToRowFilter(c.FilterInfo?.FilterString); if (cf != null) parts.Add(cf); }
            string find = grid != null && findVisible ? grid.FindBox.Text.Trim() : "";
            // The whole trimmed text is one substring looked for in the string form of each
            // visible column. A source without a DataView gets no find filter, and the text is not
            // split into words or field prefixes as DevExpress's find panel splits it.
            if (find != "" && dataView != null)
            {
                var ors = VisibleColumns.Where(c => dataView.Table.Columns.Contains(c.FieldName))
                    .Select(c => "CONVERT([" + c.FieldName.Replace("]", "\\]") + "], 'System.String') LIKE '%" + LikeText(find) + "%'").ToList();
                if (ors.Count > 0) parts.Add(string.Join(" OR ", ors));
            }
            string filter = string.Join(" AND ", parts.Select(p => "(" + p + ")"));
            try
            {
                if (dataView != null) { if (dataView.RowFilter != filter) dataView.RowFilter = filter; }
                else if (list is IBindingListView blv && blv.SupportsFiltering) blv.Filter = filter;
            }
            catch (Exception) { }
            if (columnFilterChanged && muted == 0) ColumnFilterChanged?.Invoke(this, EventArgs.Empty);
        }

        // ---- layout ----
        public void SaveLayoutToXml(string path) { using (var fs = System.IO.File.Create(path)) SaveLayoutToStream(fs); }
        public void SaveLayoutToStream(System.IO.Stream stream) { SaveLayoutToStream(stream, null); }
        /// <summary>
        /// The options argument is ignored, and the XML is this stub's own: a GridLayout element
        /// with one Column element per column holding only field name, caption, visible index,
        /// width and sort order. DevExpress writes a fuller layout in a different schema, which the
        /// restore below does not read; a file that is not XML is skipped without error there.
        /// </summary>
        public void SaveLayoutToStream(System.IO.Stream stream, object options)
        {
            var x = new System.Xml.Linq.XElement("GridLayout", Columns.Select(c => new System.Xml.Linq.XElement("Column",
                new System.Xml.Linq.XAttribute("FieldName", c.FieldName), new System.Xml.Linq.XAttribute("Caption", c.Caption ?? ""),
                new System.Xml.Linq.XAttribute("VisibleIndex", c.VisibleIndex), new System.Xml.Linq.XAttribute("Width", c.Width),
                new System.Xml.Linq.XAttribute("SortOrder", (int)c.SortOrder))));
            x.Save(stream);
        }

        public void RestoreLayoutFromXml(string path) { using (var fs = System.IO.File.OpenRead(path)) RestoreLayoutFromStream(fs); }
        public void RestoreLayoutFromStream(System.IO.Stream stream)
        {
            System.Xml.Linq.XElement x;
            try { x = System.Xml.Linq.XElement.Load(stream); } catch (System.Xml.XmlException) { return; }
            var cols = x.Elements("Column").ToList();
            foreach (var e in cols.OrderBy(e => (int)e.Attribute("VisibleIndex") < 0 ? int.MaxValue : (int)e.Attribute("VisibleIndex")))
            {
                var c = Columns.ColumnByFieldName((string)e.Attribute("FieldName"));
                if (c == null) continue;
                c.Caption = (string)e.Attribute("Caption");
                c.Width = (int)e.Attribute("Width");
                c.VisibleIndex = (int)e.Attribute("VisibleIndex");
                var so = (DevExpress.Data.ColumnSortOrder)(int)e.Attribute("SortOrder");
                if (so != c.SortOrder) c.SortOrder = so;
            }
        }

        // ---- export and printing: the visible columns and rows as shown ----
        internal string DisplayText(int h, GridColumn c)
        {
            object v = GetRowCellValue(h, c.FieldName);
            string fmt = c.DisplayFormat.NetFormat;
            string text = v == null || v == DBNull.Value ? "" : v is IFormattable f && fmt != "" ? f.ToString(fmt, null) : Convert.ToString(v);
            if (CustomColumnDisplayText != null)
            {
                var a = new CustomColumnDisplayTextEventArgs { Column = c, Value = v, DisplayText = text, ListSourceRowIndex = GetDataSourceRowIndex(h) };
                CustomColumnDisplayText(this, a);
                text = a.DisplayText;
            }
            return text;
        }

        internal List<string[]> ExportRows(out List<GridColumn> cols)
        {
            var vis = VisibleColumns.ToList();
            cols = vis;
            var rows = new List<string[]> { vis.Select(c => c.Caption).ToArray() };
            for (int h = 0; h < RowCount; h++) rows.Add(vis.Select(c => DisplayText(h, c)).ToArray());
            return rows;
        }

        public void ExportToCsv(string path)
        {
            var rows = ExportRows(out _);
            System.IO.File.WriteAllLines(path, rows.Select(r => string.Join(",", r.Select(v => v.IndexOfAny(new[] { ',', '"', '\n', '\r' }) >= 0 ? "\"" + v.Replace("\"", "\"\"") + "\"" : v))));
        }

        public void ExportToXlsx(string path) { using (var fs = System.IO.File.Create(path)) ExportToXlsx(fs, null); }
        public void ExportToXlsx(System.IO.Stream stream) { ExportToXlsx(stream, null); }
        /// <summary>
        /// The options argument is ignored. Plain values of unedited columns are written as they
        /// are and all else as display text, with no cell formatting, where DevExpress's export
        /// carries the grid's appearance and formats.
        /// </summary>
        public void ExportToXlsx(System.IO.Stream stream, object options)
        {
            var rows = ExportRows(out var cols);
            var values = new List<object[]> { rows[0] };
            for (int h = 0; h < RowCount; h++)
            {
                int row = h;
                values.Add(cols.Select((c, i) =>
                {
                    object v = GetRowCellValue(row, c.FieldName);
                    bool number = v is IConvertible && !(v is string || v is DateTime || v is bool || v is char) && c.ColumnEdit == null && CustomColumnDisplayText == null;
                    return number ? v : rows[row + 1][i];
                }).ToArray());
            }
            DevExpress.Export.XlsxWriter.Write(stream, values);
        }

        /// <summary>
        /// This previews the shown text only, Arial 8 in equal-width columns with a bold caption
        /// row repeated on each page, not DevExpress's print preview of the grid with its
        /// appearance and layout.
        /// </summary>
        public void ShowPrintPreview()
        {
            var rows = ExportRows(out _);
            int next = 0;
            using (var doc = new System.Drawing.Printing.PrintDocument())
            {
                doc.BeginPrint += (s, e) => next = 1;
                doc.PrintPage += (s, e) =>
                {
                    using (var f = new Font("Arial", 8))
                    using (var bold = new Font("Arial", 8, FontStyle.Bold))
                    {
                        DevExpress.XtraPrinting.PrintPages.Begin(s, e.Graphics);
                        var r = e.MarginBounds;
                        var fmt = DevExpress.XtraPrinting.PrintPages.TextFormat;
                        int n = Math.Max(rows[0].Length, 1);
                        float w = r.Width / (float)n, y = r.Top, lh = f.GetHeight(e.Graphics) + 2;
                        for (int i = 0; i < rows[0].Length; i++) e.Graphics.DrawString(rows[0][i], bold, Brushes.Black, new RectangleF(r.Left + i * w, y, w, lh), fmt);
                        y += lh;
                        while (next < rows.Count && y + lh <= r.Bottom)
                        {
                            for (int i = 0; i < rows[next].Length; i++) e.Graphics.DrawString(rows[next][i], f, Brushes.Black, new RectangleF(r.Left + i * w, y, w, lh), fmt);
                            y += lh; next++;
                        }
                        e.HasMorePages = next < rows.Count;
                    }
                };
                DevExpress.XtraPrinting.PrintPages.ShowPreview(doc, grid?.FindForm());
            }
        }
    }
}
