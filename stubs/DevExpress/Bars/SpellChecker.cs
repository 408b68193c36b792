// Stands in for DevExpress.XtraSpellChecker: dictionaries in the OpenOffice (Hunspell .dic/.aff, suffix and prefix
// rules) and plain word-list formats, a storage that shares them with every spell checker, and a spell checker
// that checks a control's text against the dictionaries of its culture and reports the words they do not know.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;
using System.Windows.Forms;

namespace DevExpress.XtraSpellChecker
{
    public enum SpellCheckMode { AsYouType, OnDemand }

    public class OptionsSpelling
    {
        public DevExpress.Utils.DefaultBoolean IgnoreUri { get; set; }
        public DevExpress.Utils.DefaultBoolean IgnoreEmails { get; set; }
        public DevExpress.Utils.DefaultBoolean IgnoreUpperCaseWords { get; set; }
        public DevExpress.Utils.DefaultBoolean IgnoreWordsWithNumbers { get; set; }
        public DevExpress.Utils.DefaultBoolean IgnoreRepeatedWords { get; set; }
    }

    /// <summary>A dictionary of words for one culture, read from its file on Load.</summary>
    public abstract class SpellCheckerDictionaryBase
    {
        protected readonly Dictionary<string, string> words = new Dictionary<string, string>(StringComparer.Ordinal);
        public CultureInfo Culture { get; set; } = CultureInfo.InvariantCulture;
        public string DictionaryPath { get; set; }
        public string AlphabetPath { get; set; }
        public string CacheKey { get; set; }
        public Encoding Encoding { get; set; } = Encoding.UTF8;
        public bool Loaded { get; protected set; }
        public int WordCount { get { return words.Count; } }
        public virtual void Load()
        {
            words.Clear();
            if (!string.IsNullOrEmpty(DictionaryPath) && File.Exists(DictionaryPath))
                foreach (var line in File.ReadLines(DictionaryPath, Encoding ?? Encoding.UTF8)) AddLine(line);
            Loaded = true;
        }
        protected virtual void AddLine(string line)
        {
            var w = line.Trim();
            if (w.Length > 0 && !words.ContainsKey(w)) words[w] = "";
        }
        public void AddWord(string word) { if (!string.IsNullOrEmpty(word)) words[word] = ""; }
        public virtual bool Contains(string word) { return words.ContainsKey(word); }
        internal bool Serves(CultureInfo culture)
        {
            if (Culture == null || Culture.Equals(CultureInfo.InvariantCulture) || culture == null) return true;
            return Culture.Name == culture.Name || Culture.TwoLetterISOLanguageName == culture.TwoLetterISOLanguageName;
        }
    }

    /// <summary>A plain list of words, one a line.</summary>
    public class SpellCheckerCustomDictionary : SpellCheckerDictionaryBase
    {
        public SpellCheckerCustomDictionary() { }
        public SpellCheckerCustomDictionary(string dictionaryPath, CultureInfo culture) { DictionaryPath = dictionaryPath; Culture = culture; }
    }

    /// <summary>A Hunspell dictionary: stems with affix flags in the .dic file, the affix rules in the .aff (GrammarPath).</summary>
    public class SpellCheckerOpenOfficeDictionary : SpellCheckerDictionaryBase
    {
        class Affix { public bool Prefix; public string Flag, Strip, Add; public Regex Condition; public bool Cross; }
        readonly List<Affix> affixes = new List<Affix>();
        bool longFlags;
        public string GrammarPath { get; set; }
        public override void Load()
        {
            affixes.Clear(); longFlags = false;
            if (!string.IsNullOrEmpty(GrammarPath) && File.Exists(GrammarPath)) LoadAffixes(GrammarPath);
            bool first = true;
            words.Clear();
            if (!string.IsNullOrEmpty(DictionaryPath) && File.Exists(DictionaryPath))
                foreach (var line in File.ReadLines(DictionaryPath, Encoding ?? Encoding.UTF8))
                {
                    if (first) { first = false; int n; if (int.TryParse(line.Trim(), out n)) continue; }
                    AddLine(line);
                }
            Loaded = true;
        }
        protected override void AddLine(string line)
        {
            var l = line.Trim(); if (l.Length == 0) return;
            int slash = l.IndexOf('/');
            string w = slash < 0 ? l : l.Substring(0, slash), flags = slash < 0 ? "" : l.Substring(slash + 1).Split(' ', '\t')[0];
            string old; words[w] = words.TryGetValue(w, out old) ? old + flags : flags;
        }
        void LoadAffixes(string path)
        {
            var cross = new Dictionary<string, bool>();
            foreach (var raw in File.ReadLines(path, Encoding ?? Encoding.UTF8))
            {
                var p = raw.Split(new[] { ' ', '\t' }, StringSplitOptions.RemoveEmptyEntries);
                if (p.Length >= 2 && p[0] == "FLAG") longFlags = p[1] == "long";
                if (p.Length < 4 || (p[0] != "SFX" && p[0] != "PFX")) continue;
                int count;
                if ((p[2] == "Y" || p[2] == "N") && int.TryParse(p[3], out count) && p.Length == 4) { cross[p[1]] = p[2] == "Y"; continue; }
                if (p.Length < 5) continue;
                bool pre = p[0] == "PFX";
                string add = p[3].Split('/')[0], cond = p[4] == "." ? "" : p[4];
                affixes.Add(new Affix
                {
                    Prefix = pre, Flag = p[1], Strip = p[2] == "0" ? "" : p[2], Add = add == "0" ? "" : add,
                    Condition = cond.Length == 0 ? null : new Regex(pre ? "^" + cond : cond + "$", RegexOptions.CultureInvariant),
                    Cross = cross.ContainsKey(p[1]) && cross[p[1]]
                });
            }
        }
        bool HasFlag(string flags, string flag)
        {
            if (!longFlags) return flags.IndexOf(flag, StringComparison.Ordinal) >= 0;
            for (int i = 0; i + 1 < flags.Length; i += 2) if (flags.Substring(i, 2) == flag) return true;
            return false;
        }
        bool StemHas(string stem, Affix a) { string f; return words.TryGetValue(stem, out f) && HasFlag(f, a.Flag) && (a.Condition == null || a.Condition.IsMatch(stem)); }
        public override bool Contains(string word)
        {
            if (words.ContainsKey(word)) return true;
            foreach (var a in affixes)
            {
                if (a.Prefix)
                {
                    if (!word.StartsWith(a.Add, StringComparison.Ordinal) || word.Length <= a.Add.Length) continue;
                    var rest = a.Strip + word.Substring(a.Add.Length);
                    if (StemHas(rest, a)) return true;
                    if (a.Cross && affixes.Any(s => !s.Prefix && s.Cross && rest.EndsWith(s.Add, StringComparison.Ordinal) && rest.Length > s.Add.Length
                        && StemHas(rest.Substring(0, rest.Length - s.Add.Length) + s.Strip, s) && HasFlag(words[rest.Substring(0, rest.Length - s.Add.Length) + s.Strip], a.Flag))) return true;
                }
                else if (word.EndsWith(a.Add, StringComparison.Ordinal) && word.Length > a.Add.Length)
                {
                    if (StemHas(word.Substring(0, word.Length - a.Add.Length) + a.Strip, a)) return true;
                }
            }
            return false;
        }
    }

    public class DictionaryCollection : List<SpellCheckerDictionaryBase> { }

    /// <summary>Holds dictionaries that every spell checker uses.</summary>
    public class SharedDictionaryStorage : Component
    {
        internal static readonly List<SharedDictionaryStorage> All = new List<SharedDictionaryStorage>();
        public SharedDictionaryStorage() { All.Add(this); }
        public SharedDictionaryStorage(IContainer container) : this() { if (container != null) container.Add(this); }
        public DictionaryCollection Dictionaries { get; } = new DictionaryCollection();
        protected override void Dispose(bool disposing) { All.Remove(this); base.Dispose(disposing); }
    }

    public class CheckAsYouTypeOptions { public bool CheckControlsInParentContainer { get; set; } }

    /// <summary>Checks the text of the controls it is given against the dictionaries of its culture.</summary>
    public class SpellChecker : Component
    {
        readonly Dictionary<Control, OptionsSpelling> options = new Dictionary<Control, OptionsSpelling>();
        readonly Dictionary<Control, bool> showMenu = new Dictionary<Control, bool>(), canCheck = new Dictionary<Control, bool>();
        public SpellChecker() { }
        public SpellChecker(IContainer container) { if (container != null) container.Add(this); }
        public CultureInfo Culture { get; set; } = CultureInfo.CurrentCulture;
        public Control ParentContainer { get; set; }
        /// <summary>
        /// Only stored in this stub, which never checks while the user types; in DevExpress,
        /// AsYouType underlines misspelled words in the edited control as its text changes.
        /// </summary>
        public SpellCheckMode SpellCheckMode { get; set; }
        public bool LoadOnDemand { get; set; }
        public bool UseSharedDictionaries { get; set; } = true;
        public DictionaryCollection Dictionaries { get; } = new DictionaryCollection();
        public CheckAsYouTypeOptions CheckAsYouTypeOptions { get; } = new CheckAsYouTypeOptions();
        public OptionsSpelling OptionsSpelling { get; } = new OptionsSpelling();
        public void SetSpellCheckerOptions(Control control, OptionsSpelling value) { options[control] = value; }
        public OptionsSpelling GetSpellCheckerOptions(Control control) { OptionsSpelling o; return options.TryGetValue(control, out o) ? o : OptionsSpelling; }
        /// <summary>
        /// The value is stored but never read here, so no spelling menu appears; in DevExpress it
        /// decides whether the control's context menu offers suggestions for a misspelled word.
        /// </summary>
        public void SetShowSpellCheckMenu(Control control, bool value) { showMenu[control] = value; }
        public void SetCanCheckText(Control control, bool value) { canCheck[control] = value; }

        IEnumerable<SpellCheckerDictionaryBase> ActiveDictionaries
        {
            get
            {
                var all = UseSharedDictionaries ? Dictionaries.Concat(SharedDictionaryStorage.All.SelectMany(s => s.Dictionaries)) : Dictionaries;
                foreach (var d in all.Where(x => x.Serves(Culture)))
                {
                    if (!d.Loaded) { try { d.Load(); } catch (IOException) { } catch (UnauthorizedAccessException) { } }
                    if (d.WordCount > 0) yield return d;
                }
            }
        }
        bool IsKnown(List<SpellCheckerDictionaryBase> dicts, string word)
        {
            var lower = word.ToLower(Culture ?? CultureInfo.CurrentCulture);
            var title = lower.Length > 0 ? char.ToUpper(lower[0]) + lower.Substring(1) : lower;
            return dicts.Any(d => d.Contains(word) || d.Contains(lower) || d.Contains(title));
        }
        /// <summary>The words of the text that no dictionary of the checker's culture knows.</summary>
        internal List<string> FindUnknownWords(string text)
        {
            var dicts = ActiveDictionaries.ToList();
            var result = new List<string>();
            if (dicts.Count == 0 || string.IsNullOrEmpty(text)) return result;
            foreach (Match m in Regex.Matches(text, @"[\p{L}\d'’-]+"))
            {
                var w = m.Value.Trim('\'', '’', '-');
                // The skipping rules here are fixed, and the OptionsSpelling Ignore settings, of
                // the checker or of a control, are never read; in DevExpress those settings decide
                // which upper-case words, words with numbers, addresses and repeated words are
                // ignored.
                if (w.Length < 2 || w.Any(char.IsDigit) || w.ToUpperInvariant() == w || Regex.IsMatch(w, @"^(https?|www|ftp)")) continue;
                if (!result.Contains(w) && !IsKnown(dicts, w)) result.Add(w);
            }
            return result;
        }
        /// <summary>Checks the control's text and reports the words that the dictionaries do not know.</summary>
        public void Check(Control control)
        {
            if (control == null) return;
            bool can;
            if (canCheck.TryGetValue(control, out can) && !can) return;
            var unknown = FindUnknownWords(control.Text);
            if (unknown.Count == 0) return;
            // This stub only lists the unknown words in a message box, unlike DevExpress, whose
            // Check opens a spelling dialog that offers suggestions and can replace words in the
            // control.
            MessageBox.Show(control.FindForm(), "Words not found in the dictionary:" + Environment.NewLine + string.Join(Environment.NewLine, unknown), "Spelling", MessageBoxButtons.OK, MessageBoxIcon.Information);
        }
    }
}
