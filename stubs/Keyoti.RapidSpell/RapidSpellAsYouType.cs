// Stand-in for the commercial Keyoti RapidSpell spell-checking component, written for this program
// from what Form1.Designer.vb sets. It is inert: it does no spell checking (the designer sets its
// TextBoxBase to Nothing, so no text box was attached anyway). It only adds itself to the form's
// components container and stores the designer's property values.
// The designer sets the enums only through CType(number, ...), so they declare no members.
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Keyoti.RapidSpell
{
    public enum LanguageType { }
    public enum SuggestionsMethodType { }
    public enum UnderlineStyle { }

    public class RapidSpellAsYouType : Component
    {
        public RapidSpellAsYouType(IContainer container)
        {
            if (container != null) container.Add(this);
        }

        public string AddMenuText { get; set; }
        public string IgnoreAllMenuText { get; set; }
        public string IgnoreMenuText { get; set; }
        public string OptionsFileName { get; set; }
        public string RemoveDuplicateWordText { get; set; }
        public string DictFilePath { get; set; }
        public string UserDictionaryFile { get; set; }

        public bool AllowAnyCase { get; set; }
        public bool AllowMixedCase { get; set; }
        public bool AutoCorrectEnabled { get; set; }
        public bool CheckAsYouType { get; set; }
        public bool CheckCompoundWords { get; set; }
        public bool CheckDisabledTextBoxes { get; set; }
        public bool CheckReadOnlyTextBoxes { get; set; }
        public bool ContextMenuStripEnabled { get; set; }
        public bool FindCapitalizedSuggestions { get; set; }
        public bool IgnoreCapitalizedWords { get; set; }
        public bool IgnoreIncorrectSentenceCapitalization { get; set; }
        public bool IgnoreInEnglishLowerCaseI { get; set; }
        public bool IgnoreURLsAndEmailAddresses { get; set; }
        public bool IgnoreWordsWithDigits { get; set; }
        public bool IgnoreXML { get; set; }
        public bool IncludeUserDictionaryInSuggestions { get; set; }
        public bool LookIntoHyphenatedText { get; set; }
        public bool OptionsEnabled { get; set; }
        public bool SeparateHyphenWords { get; set; }
        public bool ShowAddMenuOption { get; set; }
        public bool ShowCutCopyPasteMenuOnTextBoxBase { get; set; }
        public bool ShowSuggestionsContextMenu { get; set; }
        public bool ShowSuggestionsWhenTextIsSelected { get; set; }
        public bool SuggestSplitWords { get; set; }
        public bool UpdateAllTextBoxes { get; set; }
        public bool V2Parser { get; set; }
        public bool WarnDuplicates { get; set; }

        public int ConsiderationRange { get; set; }
        public Color UnderlineColor { get; set; }
        public LanguageType GUILanguage { get; set; }
        public LanguageType LanguageParser { get; set; }
        public SuggestionsMethodType SuggestionsMethod { get; set; }
        public UnderlineStyle UnderlineStyle { get; set; }
        public Options.UserOptions.StorageType OptionsStorageLocation { get; set; }

        /// <summary>The text box to check; the designer sets Nothing.</summary>
        public TextBoxBase TextBoxBase { get; set; }
        /// <summary>Another text component to check; the designer sets Nothing (type unknown, so Object).</summary>
        public object TextComponent { get; set; }
    }
}

namespace Keyoti.RapidSpell.Options
{
    // The designer names the type Keyoti.RapidSpell.Options.UserOptions.StorageType. A class with a
    // nested enum keeps that path without adding a namespace named UserOptions.
    public static class UserOptions
    {
        public enum StorageType { }
    }
}
