/*
 * Tests that write XML language files into per-culture subfolders of a temporary directory, build
 * an IDefaultTranslator or LanguageMapper over that directory, and check what each one reads back.
 * xUnit creates a new instance for each test, so every test gets its own folder, and Dispose
 * removes that folder recursively afterwards.
 */
using System;
using System.Data;
using System.IO;
using SharedStructures.API.Translate;
using Xunit;

namespace SharedStructures.Tests
{
    public class TranslateTests : IDisposable
    {
        /// <summary>
        /// A fresh GUID per instance keeps tests from seeing each other's language files.
        /// </summary>
        readonly string baseDir = Path.Combine(Path.GetTempPath(), "lang-" + Guid.NewGuid().ToString("N"));

        public void Dispose()
        {
            Directory.Delete(baseDir, true);
        }

        /// <summary>
        /// The culture folder is created first because File.WriteAllText does not create
        /// directories. The culture can be a nested path, as in the parent-retry test.
        /// </summary>
        void Write(string culture, string file, string xml)
        {
            Directory.CreateDirectory(Path.Combine(baseDir, culture));
            File.WriteAllText(Path.Combine(baseDir, culture, file), xml);
        }

        [Fact]
        public void TranslatesDataSetAndSingleValuesFromTheLanguageFile()
        {
            // cls_2 is present but empty, and cls_3 is absent, so the two untranslated cases are
            // told apart.
            Write("fr", "Classes.xml", "<classData cls_1=\"Acier\" cls_2=\"\" />");
            var translator = new IDefaultTranslator(baseDir, "French", "Classes.xml", "classData", "Name", "cls_");

            var table = new DataTable();
            table.Columns.Add("cls_", typeof(long));
            table.Columns.Add("Name", typeof(string));
            table.Rows.Add(1L, "Steel");
            table.Rows.Add(2L, "Hidden");
            table.Rows.Add(3L, "Brass");
            var ds = new DataSet();
            ds.Tables.Add(table);

            translator.TranslateDataSet(ref ds);

            // Rows 1, 2 and 3 go in. Row 1 becomes "Acier", row 2 with its empty translation is
            // expected to be dropped, and row 3 keeps "Brass", which leaves 2 rows.
            Assert.Equal(2, ds.Tables[0].Rows.Count);
            Assert.Equal("Acier", ds.Tables[0].Rows[0]["Name"]);
            Assert.Equal("Brass", ds.Tables[0].Rows[1]["Name"]);
            Assert.Equal("Acier", translator.TranslateSingleValue("1"));
            Assert.Null(translator.TranslateSingleValue("3"));
            Assert.True(translator.Exists());
        }

        [Fact]
        public void UnknownLanguageFallsBackToEnglishFolder()
        {
            Write("en", "Classes.xml", "<classData cls_1=\"Steel\" />");
            // No folder matches this language, so the translator is expected to read from "en".
            var translator = new IDefaultTranslator(baseDir, "NoSuchLanguage", "Classes.xml", "classData", "Name", "cls_");
            Assert.Equal("Steel", translator.TranslateSingleValue("1"));
        }

        [Fact]
        public void AnEmptyFirstLoadRetriesFromAParentNamedLikeACultureAndKeepsThatPath()
        {
            // The file sits under de/fr, and the translator's base de/Extra has no fr folder, so a
            // hit must come from the parent "de".
            Write(Path.Combine("de", "fr"), "Classes.xml", "<classData cls_1=\"Acier\" />");
            var translator = new IDefaultTranslator(Path.Combine(baseDir, "de", "Extra"), "French", "Classes.xml", "classData", "Name", "cls_");
            Assert.Equal("Acier", translator.TranslateSingleValue("1"));
            Assert.True(translator.Exists());
        }

        [Fact]
        public void MissingFileListsNoValuesAndANewFileIsWrittenBesideAnotherRoot()
        {
            var translator = new IDefaultTranslator(baseDir, "French", "Classes.xml", "classData", "Name", "cls_");
            // No fr file exists yet, so listing yields nothing.
            Assert.Empty(translator.GetAllValues("classData", "cls_"));

            // A German file with an unrelated element already exists. Both lookups below expect
            // the old and new entries to sit side by side.
            Write("de", "Classes.xml", "<translations><other x_1=\"Eins\" /></translations>");
            var table = new DataTable();
            table.Columns.Add("cls_", typeof(long));
            table.Columns.Add("Name", typeof(string));
            table.Rows.Add(1L, "Stahl");
            var ds = new DataSet();
            ds.Tables.Add(table);
            translator.CreateNewLanguageFile("German", ref ds);

            var german = new IDefaultTranslator(baseDir, "German", "Classes.xml", "classData", "Name", "cls_");
            Assert.Equal("Stahl", german.TranslateSingleValue("1"));
            Assert.Equal("Eins", german.TranslateSingleValue("other", "x_", "1"));
        }

        [Fact]
        public void MapperListsTheLanguagesOfAFolderAndEnglishWhenNone()
        {
            Write("en", "a.xml", "<a />");
            Write("de", "a.xml", "<a />");
            Directory.CreateDirectory(Path.Combine(baseDir, "notalanguage"));

            // The "notalanguage" folder is expected to be ignored, which gives exactly two
            // languages.
            var languages = new LanguageMapper(baseDir).availableLanguages;
            Assert.Contains("English", languages);
            Assert.Contains("German", languages);
            Assert.Equal(2, languages.Length);

            var empty = Path.Combine(baseDir, "empty");
            Directory.CreateDirectory(empty);
            Assert.Equal(new[] { "English" }, new LanguageMapper(empty).availableLanguages);
        }
    }
}
