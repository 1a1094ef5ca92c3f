// Stand-in for DevExpress.XtraRichEdit.Design: the font-size and style combo boxes of the rich-text bars.
namespace DevExpress.XtraRichEdit.Design
{
    /// <summary>
    /// Sizes are a fixed list here.
    /// </summary>
    public class RepositoryItemRichEditFontSizeEdit : DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    {
        public RepositoryItemRichEditFontSizeEdit()
        {
            foreach (var s in new[] { 8, 9, 10, 11, 12, 14, 16, 18, 20, 24, 28, 36, 48, 72 }) Items.Add(s.ToString());
        }
        public RichEditControl Control { get; set; }
    }

    public class RepositoryItemRichEditStyleEdit : DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    {
        /// <summary>
        /// Offers only "Normal"; DevExpress lists the bound document's styles.
        /// </summary>
        public RepositoryItemRichEditStyleEdit() { Items.Add("Normal"); }
        public RichEditControl Control { get; set; }
    }
}
