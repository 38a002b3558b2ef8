/*
 * Converts user-facing language names into culture codes and lists which languages have
 * translation folders. At construction it builds a table from English language names to IETF tags
 * out of the neutral cultures known to .NET, and GetCultureCodeFromLanguage uses that table only
 * after a direct culture-name lookup fails. GetAvailableLanguages goes the other way, turning
 * folder names such as "fr" into English names such as "French", which the table maps back to
 * "fr".
 */
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;

namespace SharedStructures.API.Translate
{
    /// <summary>
    /// LanguageMapper is an accessory class used primarily to map one language
    /// name to another. Such as "English" to "en" or "French" to "Fr".
    /// </summary>
    public class LanguageMapper
    {
        /// <summary>
        /// Keyed by English language name and filled once per instance.
        /// </summary>
        private Dictionary<string, string> NeutralLanguages;
        /// <summary>
        /// Set only by the constructor that takes a folder path; with the parameterless constructor
        /// it stays null.
        /// </summary>
        public string[] availableLanguages { get; private set; }

        public LanguageMapper()
        {
            InitializeLanguages();
        }

        public LanguageMapper(string pathToLanguagesFolder)
        {
            InitializeLanguages();
            availableLanguages = GetAvailableLanguages(pathToLanguagesFolder);
        }

        /// <summary>
        /// Initializes the programmatically accessible reference dictionaries on object creation.
        /// </summary>
        private void InitializeLanguages()
        { 
            // Map neutral languages programmatically so people don't have to type "en" vs "English"
            NeutralLanguages = new Dictionary<string, string>();
            foreach (CultureInfo culture in CultureInfo.GetCultures(CultureTypes.NeutralCultures))
            {
                // When two neutral cultures share an English name, the first one enumerated keeps
                // the entry, so Add never meets a duplicate key.
                if (!NeutralLanguages.ContainsKey(culture.EnglishName))
                    NeutralLanguages.Add(culture.EnglishName, culture.IetfLanguageTag);
            }
        }

        /// <summary>
        /// Maps a language name such as "English" to a language code such as "en"
        /// </summary>
        /// <param name="language">The English name of a language, such as "English" or "French"</param>
        /// <returns>Returns a language code that corresponds to the IetfLanguageTag appropriate to the given language name. </returns>
        public string GetCultureCodeFromLanguage(string language)
        {
            try
            { 
                // Input that is already a culture name, such as "fr" or "fr-CA", is resolved here.
                // A name like "French" throws and falls through to the table.
                return CultureInfo.GetCultureInfo(language).IetfLanguageTag; // Typical... usually works
            }
            catch (System.Exception) { } // Fall back to the neutral language map below

            // Returns "" when neither lookup succeeds; LanguageTranslator then substitutes "en".
            if (NeutralLanguages.TryGetValue(language, out string result))
                return result; // Language exists and maps to a known culture-language translation

            // Culture code not found. Return default
            return "";
        }

        /// <summary>
        /// Returns all programmatically available languages.
        /// </summary>
        /// <param name="pathToLanguageFiles">The path to the language file directory (e.g. "C:\Program Files...\Localization\").</param>
        /// <returns></returns>
        public string[] GetAvailableLanguages(string pathToLanguagesFolder)
        {
            // Only immediate subfolders are examined, and the folder must exist, because
            // EnumerateDirectories throws when it does not.
            var languages = new List<string>();

            // Search for any existing directories

            foreach (string directory in System.IO.Directory.EnumerateDirectories(pathToLanguagesFolder))
            {
                try
                {
                    // Each folder's name is read as a culture name; a name the lookup rejects
                    // throws and is skipped, so such folders do not appear in the list.
                    var languageName = CultureInfo.GetCultureInfo(Path.GetFileName(directory)).EnglishName;

                    languages.Add(languageName);
                }
                catch (Exception ex)
                {
                    // Do nothing. If the culture doesn't exist, then we don't want it in our language references
                }
            }

            // When no folder qualifies, including when there are no subfolders at all, the list
            // falls back to the single entry "English".
            if (languages.Count < 1)
                languages.Add("English"); // We should ALWAYS have at least English available

            return languages.ToArray();
        }


    }
}
