/*
 * Resolves where one language's translation files live and opens them. The language name becomes a
 * culture code through LanguageMapper, and that code is joined under a base folder with an
 * optional subdirectory. GetLanguageFile then pairs this folder with a file name to load a
 * LanguageFile.
 */
namespace SharedStructures.API.Translate
{
    /// <summary>
    /// This class is responsible for mapping any translation functions to the proper culture code.
    /// </summary>
    public class LanguageTranslator
    {
        private LanguageMapper LangMapper;

        /// <summary>
        /// Language Culture Code (e.g. "en", "fr", etc.)
        /// </summary>
        public string LanguageRegion { get; private set; }

        /// <summary>
        /// Fully qualified language file path.
        /// An empty string if SetLanguageFilesBasePath has not been called prior to accessing this field.
        /// </summary>
        public string LanguageFilesPath { get; private set; }

        /// <summary>
        /// Initializes an empty translator instance. Call SetLanguage and SetLanguagesFilesBasePath prior to calling GetLanguageFile to
        /// initialize properly.
        /// </summary>
        public LanguageTranslator()
        {
            // Only the mapper is created; LanguageRegion and LanguageFilesPath stay null.
            LangMapper = new LanguageMapper();
        }

        /// <summary>
        /// Initializes an instance of the LanguageTranslator instance.
        /// </summary>
        /// <param name="basePath">The path to the language file directory (e.g. "C:\Program Files...\Localization\").</param>
        /// <param name="language">A language supported by LanguageMapper (e.g. "English").</param>
        public LanguageTranslator(string basePath, string language, string subdirectory = "")
        {
            // The language must be resolved before the path is set, because the path includes
            // LanguageRegion; reversing the two calls would build the path before the region
            // exists.
            LangMapper = new LanguageMapper();

            // Try to set the language region based on the users selection
            SetLanguage(language);

            // Locate the language files
            SetLanguageFilesBasePath(basePath, subdirectory);
        }

        /// <summary>
        /// Stores the language culture string to the private variable LanguageRegion.
        /// </summary>
        /// <param name="language"></param>
        private void SetLanguage(string language)
        {
            // Any name the mapper cannot resolve becomes "en", so LanguageRegion is never blank
            // once this runs.
            LanguageRegion = LangMapper.GetCultureCodeFromLanguage(language);

            if (string.IsNullOrWhiteSpace(LanguageRegion))
            {
                LanguageRegion = "en"; // English is the fallback language
            }
        }

        /// <summary>
        /// Sets the path to the language file directory that needs to be translated.
        /// </summary>
        /// <param name="pathToLanguagesFolder">The path to the language file directory (e.g. "C:\Program Files...\Localization\").</param>
        /// <param name="subdirectory">An optional name of a subdirectory to append after the TwoLetterCodeTag directory (e.g. "en\<subdirectory>").</param>
        private void SetLanguageFilesBasePath(string pathToLanguagesFolder, string subdirectory="")
        {
            // Path.Combine skips the empty default subdirectory, so base "Localization" with
            // region "fr" gives "Localization\fr", while subdirectory "Quotes" gives
            // "Localization\fr\Quotes".
            LanguageFilesPath = System.IO.Path.Combine(pathToLanguagesFolder, LanguageRegion, subdirectory);
        }

        /// <summary>
        /// Instantiates a language file object. Pass the actual file name and extension of the
        /// language file like "MassReports.xml".
        /// </summary>
        /// <param name="fileName">The file name of the language file (not the path). Usually like "CompanyWindow.xml"</param>
        public LanguageFile GetLanguageFile(string fileName)
        {
            // Each call creates a new LanguageFile and reads the file from disk again; a missing
            // file yields an object whose HasValues is false.
            return new LanguageFile(LanguageFilesPath, fileName);
        }
    }
}
