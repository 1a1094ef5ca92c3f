// Stand-in for DevExpress.XtraRichEdit.UI: the rich-text toolbars (bars and bar items of the BarManager stand-in).
// A click runs the item's command on the RichEditControl of its RichEditBarController (bold, cut, align, font...);
// items with no plain RichTextBox counterpart do nothing.
using System;
using System.Collections.ObjectModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.XtraBars;

namespace DevExpress.XtraRichEdit.UI
{
    public class FontBar : Bar { public RichEditControl Control { get; set; } }
    public class ParagraphBar : Bar { public RichEditControl Control { get; set; } }

    public class RepositoryItemFontEditRichEdit : DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    {
        public RepositoryItemFontEditRichEdit() { foreach (var f in FontFamily.Families) Items.Add(f.Name); }
    }

    /// <summary>Ties the bar items to one RichEditControl.</summary>
    public class RichEditBarController : System.ComponentModel.Component, System.ComponentModel.ISupportInitialize
    {
        public RichEditBarController(System.ComponentModel.IContainer container) : this() { container?.Add(this); }
        public void BeginInit() { }
        public void EndInit() { }
        public RichEditControl Control { get; set; }
        public RichEditBarItems BarItems { get; }
        public RichEditBarController() { BarItems = new RichEditBarItems(this); }
    }

    public class RichEditBarItems : Collection<BarItem>
    {
        readonly RichEditBarController owner;
        internal RichEditBarItems(RichEditBarController owner) { this.owner = owner; }
        protected override void InsertItem(int index, BarItem item)
        {
            base.InsertItem(index, item);
            if (item is RichEditCommandItem ci) ci.Controller = owner;
            if (item is RichEditEditItem ei) ei.Controller = owner;
        }
    }

    public class RichEditCommandItem : BarButtonItem
    {
        internal override void OnItemClick() { base.OnItemClick(); var c = Controller?.Control; if (c != null) Run(c); }
        internal RichEditBarController Controller;
        /// <summary>
        /// Any item that does not override Run does nothing when clicked in this stub, while
        /// DevExpress runs the item's rich-edit command (find, insert table, line spacing and so
        /// on).
        /// </summary>
        internal virtual void Run(RichEditControl c) { }
    }

    public class RichEditSubItem : BarSubItem { }

    public class RichEditEditItem : BarEditItem
    {
        internal RichEditBarController Controller;
        public RichEditEditItem() { EditValueChanged += (s, e) => { var c = Controller?.Control; if (c != null && EditValue != null) Run(c); }; }
        internal virtual void Run(RichEditControl c) { }
    }

    public class AddSpacingAfterParagraphItem : RichEditCommandItem { }
    public class AddSpacingBeforeParagraphItem : RichEditCommandItem { }
    public class CapitalizeEachWordCaseItem : RichEditCommandItem { }
    public class ChangeFontColorItem : RichEditCommandItem { internal override void Run(RichEditControl c) { using (var d = new ColorDialog()) if (d.ShowDialog() == DialogResult.OK) c.SelectionColor = d.Color; } }
    public class ChangeFontHighlightColorItem : RichEditCommandItem { }
    public class ChangeFontNameItem : RichEditEditItem { internal override void Run(RichEditControl c) { c.SetSelectionFont(Convert.ToString(EditValue), 0); } }
    public class ChangeFontSizeItem : RichEditEditItem { internal override void Run(RichEditControl c) { c.SetSelectionFont(null, Convert.ToSingle(EditValue)); } }
    public class ChangeParagraphBackColorItem : RichEditCommandItem { }
    public class ChangeParagraphLineSpacingItem : RichEditSubItem { }
    /// <summary>
    /// Picking a style does nothing here because Run is not overridden, whereas DevExpress applies
    /// the chosen style.
    /// </summary>
    public class ChangeStyleItem : RichEditEditItem { }
    public class ChangeTextCaseItem : RichEditSubItem { }
    /// <summary>
    /// Only the selection font is reset to the control font; colors, highlight and paragraph
    /// settings stay, while DevExpress clears all character formatting.
    /// </summary>
    public class ClearFormattingItem : RichEditCommandItem { internal override void Run(RichEditControl c) { c.SelectionFont = c.Font; } }
    public class CopyItem : RichEditCommandItem { internal override void Run(RichEditControl c) { c.Copy(); } }
    public class CutItem : RichEditCommandItem { internal override void Run(RichEditControl c) { c.Cut(); } }
    public class DecreaseIndentItem : RichEditCommandItem { internal override void Run(RichEditControl c) { c.SelectionIndent = Math.Max(0, c.SelectionIndent - 20); } }
    public class EditPageFooterItem : RichEditCommandItem { }
    public class EditPageHeaderItem : RichEditCommandItem { }
    public class FindItem : RichEditCommandItem { }
    public class FontSizeDecreaseItem : RichEditCommandItem { internal override void Run(RichEditControl c) { c.SetSelectionFont(null, Math.Max(1, (c.SelectionFont ?? c.Font).Size - 1)); } }
    public class FontSizeIncreaseItem : RichEditCommandItem { internal override void Run(RichEditControl c) { c.SetSelectionFont(null, (c.SelectionFont ?? c.Font).Size + 1); } }
    public class IncreaseIndentItem : RichEditCommandItem { internal override void Run(RichEditControl c) { c.SelectionIndent += 20; } }
    public class InsertBookmarkItem : RichEditCommandItem { }
    public class InsertFloatingPictureItem : RichEditCommandItem { }
    public class InsertHyperlinkItem : RichEditCommandItem { }
    public class InsertObjectItem : RichEditCommandItem { }
    /// <summary>
    /// A form-feed character is inserted as text; the Print of this stub draws it inside a line and
    /// starts no new page.
    /// </summary>
    public class InsertPageBreakItem2 : RichEditCommandItem { internal override void Run(RichEditControl c) { c.SelectedText = "\f"; } }
    public class InsertPageCountItem : RichEditCommandItem { }
    public class InsertPageNumberItem : RichEditCommandItem { }
    public class InsertSymbolItem : RichEditCommandItem { }
    public class InsertTableItem : RichEditCommandItem { }
    public class InsertTextBoxItem : RichEditCommandItem { }
    public class MakeTextLowerCaseItem : RichEditCommandItem { internal override void Run(RichEditControl c) { c.SelectedText = c.SelectedText.ToLower(); } }
    public class MakeTextUpperCaseItem : RichEditCommandItem { internal override void Run(RichEditControl c) { c.SelectedText = c.SelectedText.ToUpper(); } }
    public class PasteItem : RichEditCommandItem { internal override void Run(RichEditControl c) { c.Paste(); } }
    /// <summary>
    /// Pastes the same way as PasteItem; DevExpress opens a Paste Special dialog instead.
    /// </summary>
    public class PasteSpecialItem : RichEditCommandItem { internal override void Run(RichEditControl c) { c.Paste(); } }
    public class RemoveSpacingAfterParagraphItem : RichEditCommandItem { }
    public class RemoveSpacingBeforeParagraphItem : RichEditCommandItem { }
    public class ReplaceItem : RichEditCommandItem { }
    public class RtlDecreaseIndentItem : RichEditCommandItem { }
    public class RtlIncreaseIndentItem : RichEditCommandItem { }
    public class RtlToggleBulletedListItem : RichEditCommandItem { }
    public class RtlToggleMultiLevelListItem : RichEditCommandItem { }
    public class RtlToggleNumberingListItem : RichEditCommandItem { }
    public class SetDoubleParagraphSpacingItem : RichEditCommandItem { }
    public class SetSesquialteralParagraphSpacingItem : RichEditCommandItem { }
    public class SetSingleParagraphSpacingItem : RichEditCommandItem { }
    public class ShowEditStyleFormItem : RichEditCommandItem { }
    public class ShowFontFormItem : RichEditCommandItem { }
    public class ShowLineSpacingFormItem : RichEditCommandItem { }
    public class ShowParagraphFormItem : RichEditCommandItem { }
    public class SwitchToDraftViewItem : RichEditCommandItem { }
    public class SwitchToPrintLayoutViewItem : RichEditCommandItem { }
    public class SwitchToSimpleViewItem : RichEditCommandItem { }
    public class ToggleBulletedListItem : RichEditCommandItem { internal override void Run(RichEditControl c) { c.SelectionBullet = !c.SelectionBullet; } }
    public class ToggleFontBoldItem : RichEditCommandItem { internal override void Run(RichEditControl c) { c.ToggleStyle(FontStyle.Bold); } }
    public class ToggleFontDoubleStrikeoutItem : RichEditCommandItem { }
    public class ToggleFontDoubleUnderlineItem : RichEditCommandItem { }
    public class ToggleFontItalicItem : RichEditCommandItem { internal override void Run(RichEditControl c) { c.ToggleStyle(FontStyle.Italic); } }
    public class ToggleFontStrikeoutItem : RichEditCommandItem { internal override void Run(RichEditControl c) { c.ToggleStyle(FontStyle.Strikeout); } }
    public class ToggleFontSubscriptItem : RichEditCommandItem { }
    public class ToggleFontSuperscriptItem : RichEditCommandItem { }
    public class ToggleFontUnderlineItem : RichEditCommandItem { internal override void Run(RichEditControl c) { c.ToggleStyle(FontStyle.Underline); } }
    public class ToggleMultiLevelListItem : RichEditCommandItem { }
    public class ToggleNumberingListItem : RichEditCommandItem { }
    public class ToggleParagraphAlignmentArabicJustifyGroupItem : RichEditSubItem { }
    public class ToggleParagraphAlignmentArabicJustifyItem : RichEditCommandItem { }
    public class ToggleParagraphAlignmentCenterItem : RichEditCommandItem { internal override void Run(RichEditControl c) { c.SelectionAlignment = HorizontalAlignment.Center; } }
    public class ToggleParagraphAlignmentDistributeItem : RichEditCommandItem { }
    public class ToggleParagraphAlignmentJustifyHighItem : RichEditCommandItem { }
    public class ToggleParagraphAlignmentJustifyItem : RichEditCommandItem { }
    public class ToggleParagraphAlignmentJustifyLowItem : RichEditCommandItem { }
    public class ToggleParagraphAlignmentJustifyMediumItem : RichEditCommandItem { }
    public class ToggleParagraphAlignmentLeftItem : RichEditCommandItem { internal override void Run(RichEditControl c) { c.SelectionAlignment = HorizontalAlignment.Left; } }
    public class ToggleParagraphAlignmentRightItem : RichEditCommandItem { internal override void Run(RichEditControl c) { c.SelectionAlignment = HorizontalAlignment.Right; } }
    public class ToggleParagraphAlignmentThaiDistributeItem : RichEditCommandItem { }
    public class ToggleParagraphLeftToRightItem : RichEditCommandItem { }
    public class ToggleParagraphRightToLeftItem : RichEditCommandItem { }
    public class ToggleShowHorizontalRulerItem : RichEditCommandItem { }
    public class ToggleShowVerticalRulerItem : RichEditCommandItem { }
    public class ToggleShowWhitespaceItem : RichEditCommandItem { }
    public class ToggleTextCaseItem : RichEditCommandItem { }
    public class ZoomInItem : RichEditCommandItem { internal override void Run(RichEditControl c) { c.ZoomFactor = Math.Min(5f, c.ZoomFactor + 0.1f); } }
    public class ZoomOutItem : RichEditCommandItem { internal override void Run(RichEditControl c) { c.ZoomFactor = Math.Max(0.2f, c.ZoomFactor - 0.1f); } }
}
