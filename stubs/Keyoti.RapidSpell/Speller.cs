// Stand-in for Keyoti RapidSpell: the checking itself. Words are looked up in a word list (DictFilePath, or
// Debian's /usr/share/dict/words from the wamerican package) and in the user dictionary file (one word a
// line); suggestions are the listed words one edit away.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text.RegularExpressions;

namespace Keyoti.RapidSpell
{
    internal class Speller
    {
        public const string DefaultWordList = "/usr/share/dict/words";
        private static readonly Dictionary<string, HashSet<string>> lists_ = new Dictionary<string, HashSet<string>>();
        private static readonly Regex Token = new Regex(@"\S+@\S+\.\S+|\w+://\S+|www\.\S+|[A-Za-z0-9]+(?:'[A-Za-z]+)*");
        private HashSet<string> user_ = new HashSet<string>();
        private string userFile_;
        public HashSet<string> IgnoreAll = new HashSet<string>(StringComparer.OrdinalIgnoreCase);
        public bool IgnoreWordsWithDigits = true, IgnoreURLs = true, IgnoreCapitalized, AllowAnyCase;

        /// <summary>The main word list, or Nothing where none can be read.</summary>
        public HashSet<string> Words { get; private set; }

        public void Load(string dictFile, string userFile)
        {
            string path = string.IsNullOrEmpty(dictFile) ? DefaultWordList : dictFile;
            lock (lists_)
            {
                if (!lists_.TryGetValue(path, out var set) && File.Exists(path))
                    lists_[path] = set = new HashSet<string>(File.ReadAllLines(path).Select(l => l.Trim()).Where(l => l.Length > 0));
                Words = set;
            }
            userFile_ = userFile;
            user_ = new HashSet<string>(userFile != null && File.Exists(userFile) ? File.ReadAllLines(userFile).Select(l => l.Trim()) : new string[0]);
        }

        private bool Listed(string w) =>
            Words.Contains(w) || user_.Contains(w) || ((AllowAnyCase || char.IsUpper(w[0])) && (Words.Contains(w.ToLower()) || user_.Contains(w.ToLower())));

        public bool IsCorrect(string w)
        {
            if (Words == null || IgnoreAll.Contains(w)) return true;
            if (IgnoreURLs && (w.Contains("@") || w.Contains("://") || w.StartsWith("www."))) return true;
            if (w.Any(char.IsDigit)) return IgnoreWordsWithDigits;
            if (IgnoreCapitalized && w.All(c => !char.IsLetter(c) || char.IsUpper(c))) return true;
            return Listed(w) || (w.EndsWith("'s") && Listed(w.Substring(0, w.Length - 2)));
        }

        /// <summary>The next misspelled word at or after start, or Nothing.</summary>
        public Match NextError(string text, int start)
        {
            for (var m = Token.Match(text, Math.Max(0, Math.Min(start, text.Length))); m.Success; m = m.NextMatch())
                if (!IsCorrect(m.Value)) return m;
            return null;
        }

        /// <summary>Listed words one deletion, swap, change or insertion away, in the word's case.</summary>
        public List<string> Suggestions(string w)
        {
            if (Words == null) return new List<string>();
            string lw = w.ToLower();
            var c = new List<string>();
            const string abc = "abcdefghijklmnopqrstuvwxyz'";
            for (int i = 0; i <= lw.Length; i++)
            {
                if (i < lw.Length) c.Add(lw.Remove(i, 1));
                if (i < lw.Length - 1) c.Add(lw.Substring(0, i) + lw[i + 1] + lw[i] + lw.Substring(i + 2));
                foreach (char ch in abc)
                {
                    if (i < lw.Length) c.Add(lw.Substring(0, i) + ch + lw.Substring(i + 1));
                    c.Add(lw.Insert(i, ch.ToString()));
                }
            }
            return c.Distinct().Where(x => x.Length > 0 && x != lw && (Words.Contains(x) || user_.Contains(x)))
                .Select(x => char.IsUpper(w[0]) ? char.ToUpper(x[0]) + x.Substring(1) : x).Take(10).ToList();
        }

        /// <summary>Adds the word to the user dictionary file.</summary>
        public void Add(string w)
        {
            user_.Add(w);
            if (string.IsNullOrEmpty(userFile_)) return;
            Directory.CreateDirectory(Path.GetDirectoryName(Path.GetFullPath(userFile_)));
            File.AppendAllText(userFile_, w + Environment.NewLine);
        }
    }
}
