// Stand-in for Keyoti RapidSpell: the enums the suite's designer files set.
namespace Keyoti.RapidSpell
{
    public enum LanguageType { English, ENGLISH = English }
    public enum SuggestionsMethodType { HashingSuggestions, HunspellNorvig }
    public enum UnderlineStyle { Wavy, Squiggle, Dot }
    public enum OperationScope { SelectionStart, WholeText, WholeDocument, EntireDocument, All }
}
namespace Keyoti.RapidSpell.Options
{
    public class UserOptions
    {
        public enum StorageType { XMLFile, IsolatedStorage }
    }
}
