/*
 * Wraps one translation file for one language. The constructor resolves the file through
 * LanguageTranslator and keeps the resulting LanguageFile, and the translate and lookup methods
 * then forward to it with the node name and key names fixed at construction. When the first load
 * finds an empty file, the constructor retries once, either without the subdirectory or from the
 * parent folder when that folder is named like a culture. CreateNewLanguageFile builds a separate
 * translator for another language and writes a DataSet's names into that file, leaving the loaded
 * file untouched.
 */
using System.IO;

namespace SharedStructures.API.Translate
{
    public class IDefaultTranslator
    {
        readonly string BaseLangPath = "";
        readonly string LanguageSubdirectory = "";
        readonly string LangFileName;
        readonly string NodeName;
        readonly string FieldNameKey;
        readonly string FieldIDKey;

        LanguageTranslator Translator;
        LanguageFile LangFile;

        
        public IDefaultTranslator(string BaseLangPath, string Language, string LangFileName, string NodeName, string FieldNameKey, string FieldIDKey, string LanguageSubdirectory = "")
        {
            this.BaseLangPath = BaseLangPath;
            this.LangFileName = LangFileName;
            this.NodeName = NodeName;
            this.FieldNameKey = FieldNameKey;
            this.FieldIDKey = FieldIDKey;
            this.LanguageSubdirectory = LanguageSubdirectory;

            // LanguageTranslator turns Language into a culture code, falling back to "en" for a
            // name it cannot map, and builds the folder BaseLangPath\code\LanguageSubdirectory;
            // for example "French" with no subdirectory gives BaseLangPath\fr.
            Translator = new LanguageTranslator(BaseLangPath, Language, LanguageSubdirectory);

            LangFile = Translator.GetLanguageFile(LangFileName);

            // If we have no values, try to look one directory up as this class is often extended by
            // programs requiring a directory manager. 
            if (!LangFile.HasValues)
            {
                // Attempt to use a default full path where language files are stored
                if (!string.IsNullOrWhiteSpace(LanguageSubdirectory))
                {
                    // Only one retry is made. A non-empty subdirectory is dropped, so
                    // BaseLangPath\fr\Quotes becomes BaseLangPath\fr. The parent-folder retry
                    // below runs only when no subdirectory was given, and if the retry is also
                    // empty, that empty file is kept.
                    LanguageSubdirectory = "";
                    Translator = new LanguageTranslator(BaseLangPath, Language, LanguageSubdirectory);
                    LangFile = Translator.GetLanguageFile(LangFileName);
                }
                else
                {
                    // Remove the directory with language files, such as Localization or Language and try again
                    var updatedPath = Path.GetDirectoryName(BaseLangPath);

                    
                    // For example, with BaseLangPath ending in "de\Extra", the parent ends in
                    // "de", a valid culture tag, so the lookup repeats from that parent. A parent
                    // ending in "Localization" fails the test and the empty file is kept.
                    if (PathIsLanguageDirectory(updatedPath))
                    {
                        this.BaseLangPath = BaseLangPath = updatedPath;
                        Translator = new LanguageTranslator(BaseLangPath, Language, LanguageSubdirectory);
                        LangFile = Translator.GetLanguageFile(LangFileName);
                    }
                }
            }
        }
        
        /// <summary>
        /// Returns true only when the last segment of the path is accepted as an IETF language tag;
        /// a tag the culture lookup rejects throws inside the try and yields false.
        /// </summary>
        private static bool PathIsLanguageDirectory(string basePath)
        {
            var pathTail = Path.GetFileName(basePath);
            try 
            {
                // System.Globalization.CultureInfo throws an error when we reference a bad culture code
                var culture = System.Globalization.CultureInfo.GetCultureInfoByIetfLanguageTag(pathTail);

                // The english name returns null when we can't find the culture code
                return !string.IsNullOrEmpty(culture.EnglishName);
            }
            catch (System.Exception) {}

            return false;
        }

        /// <summary>
        /// Translates the first table in place using the node and key names given to the
        /// constructor; when the file is empty the DataSet is left as it is.
        /// </summary>
        public void TranslateDataSet(ref System.Data.DataSet ds)
        {
            LangFile.TranslateDataSet(ref ds, NodeName, FieldNameKey, FieldIDKey);
        }

        /// <summary>
        /// Looks up the attribute named FieldIDKey followed by id, returning null when the file has
        /// no such entry.
        /// </summary>
        public string TranslateSingleValue(string id)
        {
            return LangFile.TranslateSingleValue(NodeName, FieldIDKey, id);
        }

        /// <summary>
        /// These parameters shadow the fields for this one call, so a single instance can read
        /// other nodes of the same file.
        /// </summary>
        public string TranslateSingleValue(string NodeName, string FieldIDKey, string id)
        {
            return LangFile.TranslateSingleValue(NodeName, FieldIDKey, id);
        }

        public System.Collections.Generic.Dictionary<string, string> GetAllValues(string NodeName, string FieldIDKey)
        {
            return LangFile.GetAllValues(NodeName, FieldIDKey);
        }

        /// <summary>
        /// Writes into the given language's file under the BaseLangPath and LanguageSubdirectory
        /// fields, one attribute per row, and returns that file's path. The instance's own LangFile
        /// is not reloaded, so its translations do not change.
        /// </summary>
        public string CreateNewLanguageFile(string language, ref System.Data.DataSet BaseDataSet)
        {
            var translator = new LanguageTranslator(BaseLangPath, language, LanguageSubdirectory);
            var langFile = translator.GetLanguageFile(LangFileName);
            langFile.SetDataSet(ref BaseDataSet, NodeName, FieldNameKey, FieldIDKey);

            return langFile.FilePath;
        }
        /// <summary>
        /// Like CreateNewLanguageFile, but writes one attribute per row for each name in
        /// FieldNameKeys. Each attribute is named by FieldIDKey, the row's ID and the field name.
        /// </summary>
        protected string CreateNewLanguageFileAdvanced(string language, ref System.Data.DataSet BaseDataSet, string[] FieldNameKeys)
        {
            var translator = new LanguageTranslator(BaseLangPath, language, LanguageSubdirectory);
            var langFile = translator.GetLanguageFile(LangFileName);
            langFile.SetDataSet(ref BaseDataSet, NodeName, FieldNameKeys, FieldIDKey);

            return langFile.FilePath;
        }

        /// <summary>
        /// Checks BaseLangPath\region\LangFileName with the region resolved at construction;
        /// LanguageSubdirectory is not part of this path.
        /// </summary>
        public bool Exists()
        {
            return System.IO.File.Exists(System.IO.Path.Combine(BaseLangPath, Translator.LanguageRegion, LangFileName));
        }
    } // End IDefaultTranslator Class
} // End SharedStructures namespace
