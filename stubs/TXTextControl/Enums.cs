// Stand-in for TX Text Control: the enums and settings the suite's files use, with the names they use.
using System;

namespace TXTextControl
{
    public enum StreamType { RichTextFormat, AdobePDF, InternalUnicodeFormat, BinaryFormat }
    public enum StringStreamType { RichTextFormat }
    public enum BinaryStreamType { InternalUnicodeFormat }
    public enum EditMode { Edit, ReadOnly, ReadAndSelect, ReadOnlyFormFields, ReadWriteProtection, AllowEditing, ApplyFormFields }
    public enum ViewMode { PageView, Normal, PrintLayout, PageBreaks, FullScreen }
    public enum TableAddPosition { After, Before, Below, BelowPosition, Bottom }
    public enum TextFieldPosition { OutsideTextField, FIELD_END }
    public enum ApplicationFieldFormat { MSWord, MSWordTXFormFields, HideMergeFields, FIELD_BOTH, RTFonly }
    public enum NumberFormat { PageNumberArabic, ArabicFullWidth }
    public enum ImageSaveMode { Auto, Filename }

    [Flags]
    public enum AppendSettings
    {
        None = 0, StartWithNewParagraph = 1, AppendText = 2, AppendAsText = 4, AppendAfter = 8, MergeParagraph = 16,
        DeleteAll = 32, AppendAtEnd = 64, InsertPageBreak = 128, MergeFormattingAllText = 256, MergeDocument = 512
    }

    [Flags]
    public enum HeaderFooterType { Header = 1, Footer = 2, FirstPageHeader = 4, FirstPageFooter = 8, FooterPrimary = Footer }

    /// <summary>Which field types a load keeps as application fields.</summary>
    public class LoadSettings
    {
        public ApplicationFieldFormat ApplicationFieldFormat { get; set; }
        public string[] ApplicationFieldTypeNames { get; set; }
    }

    /// <summary>Page size (hundredths of an inch) a save or PDF uses.</summary>
    public class SaveSettings
    {
        public System.Drawing.Size PageSize { get; set; }
    }

    /// <summary>A text position (0-based) for TextControl.InputPosition.</summary>
    public class InputPosition
    {
        public InputPosition(int textPosition) : this(textPosition, TextFieldPosition.OutsideTextField) { }
        public InputPosition(int textPosition, TextFieldPosition fieldPosition) { TextPosition = textPosition; TextFieldPosition = fieldPosition; }
        public int TextPosition { get; }
        public TextFieldPosition TextFieldPosition { get; }
    }
}
