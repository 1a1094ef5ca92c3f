// Stand-in for the DevExpress WinForms suite (not to be had here); laid from the compile-only skeleton.
namespace DevExpress.XtraRichEdit.UI
{
    public class AddSpacingAfterParagraphItem : DevExpress.XtraBars.BarButtonItem
    {
        public AddSpacingAfterParagraphItem() { }
    }

    public class AddSpacingBeforeParagraphItem : DevExpress.XtraBars.BarButtonItem
    {
        public AddSpacingBeforeParagraphItem() { }
    }

    public class CapitalizeEachWordCaseItem : DevExpress.XtraBars.BarButtonItem
    {
        public CapitalizeEachWordCaseItem() { }
    }

    public class ChangeFontColorItem : DevExpress.XtraBars.BarButtonItem
    {
        public ChangeFontColorItem() { }
    }

    public class ChangeFontHighlightColorItem : DevExpress.XtraBars.BarButtonItem
    {
        public ChangeFontHighlightColorItem() { }
    }

    public class ChangeFontNameItem : DevExpress.XtraBars.BarButtonItem
    {
        public ChangeFontNameItem() { }
    }

    public class ChangeFontSizeItem : DevExpress.XtraBars.BarButtonItem
    {
        public ChangeFontSizeItem() { }
    }

    public class ChangeParagraphBackColorItem : DevExpress.XtraBars.BarButtonItem
    {
        public ChangeParagraphBackColorItem() { }
    }

    public class ChangeParagraphLineSpacingItem : DevExpress.XtraBars.BarButtonItem
    {
        public ChangeParagraphLineSpacingItem() { }
    }

    public class ChangeStyleItem : DevExpress.XtraBars.BarButtonItem
    {
        public ChangeStyleItem() { }
    }

    public class ChangeTextCaseItem : DevExpress.XtraBars.BarButtonItem
    {
        public ChangeTextCaseItem() { }
    }

    public class ClearFormattingItem : DevExpress.XtraBars.BarButtonItem
    {
        public ClearFormattingItem() { }
    }

    public class CopyItem : DevExpress.XtraBars.BarButtonItem
    {
        public CopyItem() { }
    }

    public class CutItem : DevExpress.XtraBars.BarButtonItem
    {
        public CutItem() { }
    }

    public class DecreaseIndentItem : DevExpress.XtraBars.BarButtonItem
    {
        public DecreaseIndentItem() { }
    }

    public class EditPageFooterItem : DevExpress.XtraBars.BarButtonItem
    {
        public EditPageFooterItem() { }
    }

    public class EditPageHeaderItem : DevExpress.XtraBars.BarButtonItem
    {
        public EditPageHeaderItem() { }
    }

    public class FindItem : DevExpress.XtraBars.BarButtonItem
    {
        public FindItem() { }
    }

    public class FontBar
    {
        public FontBar() { }
    }

    public class FontSizeDecreaseItem : DevExpress.XtraBars.BarButtonItem
    {
        public FontSizeDecreaseItem() { }
    }

    public class FontSizeIncreaseItem : DevExpress.XtraBars.BarButtonItem
    {
        public FontSizeIncreaseItem() { }
    }

    public class IncreaseIndentItem : DevExpress.XtraBars.BarButtonItem
    {
        public IncreaseIndentItem() { }
    }

    public class InsertBookmarkItem : DevExpress.XtraBars.BarButtonItem
    {
        public InsertBookmarkItem() { }
    }

    public class InsertFloatingPictureItem : DevExpress.XtraBars.BarButtonItem
    {
        public InsertFloatingPictureItem() { }
    }

    public class InsertHyperlinkItem : DevExpress.XtraBars.BarButtonItem
    {
        public InsertHyperlinkItem() { }
    }

    public class InsertObjectItem : DevExpress.XtraBars.BarButtonItem
    {
        public InsertObjectItem() { }
    }

    public class InsertPageBreakItem2
    {
        public InsertPageBreakItem2() { }
    }

    public class InsertPageCountItem : DevExpress.XtraBars.BarButtonItem
    {
        public InsertPageCountItem() { }
    }

    public class InsertPageNumberItem : DevExpress.XtraBars.BarButtonItem
    {
        public InsertPageNumberItem() { }
    }

    public class InsertSymbolItem : DevExpress.XtraBars.BarButtonItem
    {
        public InsertSymbolItem() { }
    }

    public class InsertTableItem : DevExpress.XtraBars.BarButtonItem
    {
        public InsertTableItem() { }
    }

    public class InsertTextBoxItem : DevExpress.XtraBars.BarButtonItem
    {
        public InsertTextBoxItem() { }
    }

    public class MakeTextLowerCaseItem : DevExpress.XtraBars.BarButtonItem
    {
        public MakeTextLowerCaseItem() { }
    }

    public class MakeTextUpperCaseItem : DevExpress.XtraBars.BarButtonItem
    {
        public MakeTextUpperCaseItem() { }
    }

    public class ParagraphBar
    {
        public ParagraphBar() { }
    }

    public class PasteItem : DevExpress.XtraBars.BarButtonItem
    {
        public PasteItem() { }
    }

    public class PasteSpecialItem : DevExpress.XtraBars.BarButtonItem
    {
        public PasteSpecialItem() { }
    }

    public class RemoveSpacingAfterParagraphItem : DevExpress.XtraBars.BarButtonItem
    {
        public RemoveSpacingAfterParagraphItem() { }
    }

    public class RemoveSpacingBeforeParagraphItem : DevExpress.XtraBars.BarButtonItem
    {
        public RemoveSpacingBeforeParagraphItem() { }
    }

    public class ReplaceItem : DevExpress.XtraBars.BarButtonItem
    {
        public ReplaceItem() { }
    }

    public class RepositoryItemFontEditRichEdit
    {
        public RepositoryItemFontEditRichEdit() { }
    }

    public class RichEditBarController : System.ComponentModel.Component
    {
        public RichEditBarController() { }
        public RichEditBarController(object arg0, params object[] args) : this() { }
    }

    public class RtlDecreaseIndentItem : DevExpress.XtraBars.BarButtonItem
    {
        public RtlDecreaseIndentItem() { }
    }

    public class RtlIncreaseIndentItem : DevExpress.XtraBars.BarButtonItem
    {
        public RtlIncreaseIndentItem() { }
    }

    public class RtlToggleBulletedListItem : DevExpress.XtraBars.BarButtonItem
    {
        public RtlToggleBulletedListItem() { }
    }

    public class RtlToggleMultiLevelListItem : DevExpress.XtraBars.BarButtonItem
    {
        public RtlToggleMultiLevelListItem() { }
    }

    public class RtlToggleNumberingListItem : DevExpress.XtraBars.BarButtonItem
    {
        public RtlToggleNumberingListItem() { }
    }

    public class SetDoubleParagraphSpacingItem : DevExpress.XtraBars.BarButtonItem
    {
        public SetDoubleParagraphSpacingItem() { }
    }

    public class SetSesquialteralParagraphSpacingItem : DevExpress.XtraBars.BarButtonItem
    {
        public SetSesquialteralParagraphSpacingItem() { }
    }

    public class SetSingleParagraphSpacingItem : DevExpress.XtraBars.BarButtonItem
    {
        public SetSingleParagraphSpacingItem() { }
    }

    public class ShowEditStyleFormItem : DevExpress.XtraBars.BarButtonItem
    {
        public ShowEditStyleFormItem() { }
    }

    public class ShowFontFormItem : DevExpress.XtraBars.BarButtonItem
    {
        public ShowFontFormItem() { }
    }

    public class ShowLineSpacingFormItem : DevExpress.XtraBars.BarButtonItem
    {
        public ShowLineSpacingFormItem() { }
    }

    public class ShowParagraphFormItem : DevExpress.XtraBars.BarButtonItem
    {
        public ShowParagraphFormItem() { }
    }

    public class SwitchToDraftViewItem : DevExpress.XtraBars.BarButtonItem
    {
        public SwitchToDraftViewItem() { }
    }

    public class SwitchToPrintLayoutViewItem : DevExpress.XtraBars.BarButtonItem
    {
        public SwitchToPrintLayoutViewItem() { }
    }

    public class SwitchToSimpleViewItem : DevExpress.XtraBars.BarButtonItem
    {
        public SwitchToSimpleViewItem() { }
    }

    public class ToggleBulletedListItem : DevExpress.XtraBars.BarButtonItem
    {
        public ToggleBulletedListItem() { }
    }

    public class ToggleFontBoldItem : DevExpress.XtraBars.BarButtonItem
    {
        public ToggleFontBoldItem() { }
    }

    public class ToggleFontDoubleStrikeoutItem : DevExpress.XtraBars.BarButtonItem
    {
        public ToggleFontDoubleStrikeoutItem() { }
    }

    public class ToggleFontDoubleUnderlineItem : DevExpress.XtraBars.BarButtonItem
    {
        public ToggleFontDoubleUnderlineItem() { }
    }

    public class ToggleFontItalicItem : DevExpress.XtraBars.BarButtonItem
    {
        public ToggleFontItalicItem() { }
    }

    public class ToggleFontStrikeoutItem : DevExpress.XtraBars.BarButtonItem
    {
        public ToggleFontStrikeoutItem() { }
    }

    public class ToggleFontSubscriptItem : DevExpress.XtraBars.BarButtonItem
    {
        public ToggleFontSubscriptItem() { }
    }

    public class ToggleFontSuperscriptItem : DevExpress.XtraBars.BarButtonItem
    {
        public ToggleFontSuperscriptItem() { }
    }

    public class ToggleFontUnderlineItem : DevExpress.XtraBars.BarButtonItem
    {
        public ToggleFontUnderlineItem() { }
    }

    public class ToggleMultiLevelListItem : DevExpress.XtraBars.BarButtonItem
    {
        public ToggleMultiLevelListItem() { }
    }

    public class ToggleNumberingListItem : DevExpress.XtraBars.BarButtonItem
    {
        public ToggleNumberingListItem() { }
    }

    public class ToggleParagraphAlignmentArabicJustifyGroupItem : DevExpress.XtraBars.BarButtonItem
    {
        public ToggleParagraphAlignmentArabicJustifyGroupItem() { }
    }

    public class ToggleParagraphAlignmentArabicJustifyItem : DevExpress.XtraBars.BarButtonItem
    {
        public ToggleParagraphAlignmentArabicJustifyItem() { }
    }

    public class ToggleParagraphAlignmentCenterItem : DevExpress.XtraBars.BarButtonItem
    {
        public ToggleParagraphAlignmentCenterItem() { }
    }

    public class ToggleParagraphAlignmentDistributeItem : DevExpress.XtraBars.BarButtonItem
    {
        public ToggleParagraphAlignmentDistributeItem() { }
    }

    public class ToggleParagraphAlignmentJustifyHighItem : DevExpress.XtraBars.BarButtonItem
    {
        public ToggleParagraphAlignmentJustifyHighItem() { }
    }

    public class ToggleParagraphAlignmentJustifyItem : DevExpress.XtraBars.BarButtonItem
    {
        public ToggleParagraphAlignmentJustifyItem() { }
    }

    public class ToggleParagraphAlignmentJustifyLowItem : DevExpress.XtraBars.BarButtonItem
    {
        public ToggleParagraphAlignmentJustifyLowItem() { }
    }

    public class ToggleParagraphAlignmentJustifyMediumItem : DevExpress.XtraBars.BarButtonItem
    {
        public ToggleParagraphAlignmentJustifyMediumItem() { }
    }

    public class ToggleParagraphAlignmentLeftItem : DevExpress.XtraBars.BarButtonItem
    {
        public ToggleParagraphAlignmentLeftItem() { }
    }

    public class ToggleParagraphAlignmentRightItem : DevExpress.XtraBars.BarButtonItem
    {
        public ToggleParagraphAlignmentRightItem() { }
    }

    public class ToggleParagraphAlignmentThaiDistributeItem : DevExpress.XtraBars.BarButtonItem
    {
        public ToggleParagraphAlignmentThaiDistributeItem() { }
    }

    public class ToggleParagraphLeftToRightItem : DevExpress.XtraBars.BarButtonItem
    {
        public ToggleParagraphLeftToRightItem() { }
    }

    public class ToggleParagraphRightToLeftItem : DevExpress.XtraBars.BarButtonItem
    {
        public ToggleParagraphRightToLeftItem() { }
    }

    public class ToggleShowHorizontalRulerItem : DevExpress.XtraBars.BarButtonItem
    {
        public ToggleShowHorizontalRulerItem() { }
    }

    public class ToggleShowVerticalRulerItem : DevExpress.XtraBars.BarButtonItem
    {
        public ToggleShowVerticalRulerItem() { }
    }

    public class ToggleShowWhitespaceItem : DevExpress.XtraBars.BarButtonItem
    {
        public ToggleShowWhitespaceItem() { }
    }

    public class ToggleTextCaseItem : DevExpress.XtraBars.BarButtonItem
    {
        public ToggleTextCaseItem() { }
    }

    public class ZoomInItem : DevExpress.XtraBars.BarButtonItem
    {
        public ZoomInItem() { }
    }

    public class ZoomOutItem : DevExpress.XtraBars.BarButtonItem
    {
        public ZoomOutItem() { }
    }
}
