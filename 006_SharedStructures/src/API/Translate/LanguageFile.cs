/*
 * Loads one XML translation file into memory and reads or writes its entries. Each entry is an
 * attribute on the first element with a given tag, named by an ID key followed by a row ID. A
 * missing file, or one the process may not read, leaves an empty document, which HasValues reports
 * so callers can fall back. Reads return null when the element or attribute is absent, while
 * writes create them as needed and save the whole document after every single value.
 * TranslateDataSet and the SetDataSet overloads apply these reads and writes row by row to the
 * first table of a DataSet.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.IO;
using System.Xml;
using System.Windows.Forms;

namespace SharedStructures.API.Translate
{
    public class LanguageFile
    {
        /// <summary>
        /// Gets the path of the XML translation file. 
        /// </summary>
        public string FilePath { get; private set; }

        /// <summary>
        /// Whether the XML translation file has non-zero, non-null values.
        /// </summary>
        public bool HasValues
        {
            get
            {
                // Any child node counts, so a file holding only an XML declaration or an empty
                // root element still reports true.
                return this.Doc.HasChildNodes;
            }
        }

        /// <summary>
        /// The XML translation file loaded into an XmlDocument.
        /// </summary>
        private XmlDocument Doc { get; set; }

        /// <summary>
        /// Creates a blank language file object.
        /// </summary>
        public LanguageFile() { }

        /// <summary>
        /// Creates a language file object from an existing XML file.
        /// </summary>
        /// <param name="baseFolder">The path of the XML file.</param>
        /// <param name="filePath">The path of the XML file.</param>
        public LanguageFile(string baseFolder, string filePath)
        {
            // The file is read once here; later changes to it on disk are not seen by this object.
            LoadLanguageFile(baseFolder, filePath);
        }

        #region Initializations
        /// <summary>
        /// Loads an XML language translation file to a variable.
        /// </summary>
        /// <param name="baseFolder">The path to the directory containing the XML translation file. (e.g. "C:\Program Files...\Localization").</param> 
        /// <param name="filePath">The relative path to the XML translation file. (e.g. "en\MyTranslationFile.xml").</param>
        private void LoadLanguageFile(string baseFolder, string filePath)
        {
            // The two parts are joined with Path.Combine, so a rooted filePath replaces baseFolder
            // entirely.
            FilePath = Path.Combine(baseFolder, filePath);

            Doc = new XmlDocument();
            // Clearing the resolver stops the document from fetching external DTDs or entities
            // while loading.
            Doc.XmlResolver = null;
            
            // A missing file skips Load and leaves the document empty. Only access-denied errors
            // are swallowed, so malformed XML still throws out of the constructor.
            try
            {
                if (File.Exists(FilePath))
                    Doc.Load(FilePath);
            }
            catch (UnauthorizedAccessException)
            {
            }
        }
        #endregion

        #region Getters
        /// <summary>
        /// Gets the translation in the selected language for a attribute id in a node tag and returns null if none matches.
        /// </summary>
        /// <param name="node">The xml node tag (e.g. materialData).</param>
        /// <param name="key">The xml attribute id (e.g. mat_68 -> what we want to translate).</param>
        /// <returns></returns>
        public string GetValue(string node, string key)
        {
            // GetElementsByTagName searches the whole document, and its indexer yields null when
            // nothing matches, so only the first element with this tag is ever read.
            var translationNode = ((XmlElement)Doc.GetElementsByTagName(node)[0]); // Get the root node
            if (translationNode == null)
                return null;

            // Attribute names must match exactly, including letter case.
            XmlAttribute attr = translationNode.GetAttributeNode(key);

            if (attr == null)
                return null; // No translation found... out of luck

            return attr.Value;
        }

        /// <summary>
        /// Returns all existing attribute values for a selected node.
        /// </summary>
        /// <param name="node">An xml node tag.</param>
        /// <param name="idKey"></param>
        /// <returns></returns>
        public Dictionary<string, string> GetAllValues(string node, string idKey)
        {
            var dict = new Dictionary<string, string>();

            var translationNode = ((XmlElement)Doc.GetElementsByTagName(node)[0]); // Get the root node
            if (translationNode == null)
                return dict;

            foreach (XmlAttribute attr in translationNode.Attributes)
            {
                // Every occurrence of idKey is removed from the name, so with idKey "mat_" the
                // attribute "mat_12" becomes key "12". Two attributes that reduce to the same key
                // cannot both be added to the dictionary.
                var attrClean = attr.LocalName.Replace(idKey, "");

                dict.Add(attrClean, attr.Value);
            }

            return dict;
        }
        #endregion

        #region Setters
        /// <summary>
        /// Uses the first element with the tag or creates one, sets or creates the attribute, makes
        /// sure the folder exists and saves the whole file, so writing N values saves the file N
        /// times.
        /// </summary>
        private void SetValue(string node, string key, string value)
        {
            var existingNodes = Doc.GetElementsByTagName(node);
            var translationNode = existingNodes.Count < 1? (XmlElement)AppendNode(node) : (XmlElement)existingNodes[0];
            XmlAttribute attr = translationNode.GetAttributeNode(key) ?? AppendAttribute(translationNode, key);

            attr.Value = value;

            // Ensure the directory is created.
            System.IO.Directory.CreateDirectory(System.IO.Path.GetDirectoryName(FilePath));
            
            // Save
            Doc.Save(FilePath);
        }
        #endregion

        #region Appenders
        private XmlAttribute AppendAttribute(XmlElement element, string key)
        {
            XmlAttribute xmlAttribute = Doc.CreateAttribute(key);
            element.Attributes.Append(xmlAttribute);
            return xmlAttribute;
        }
        private XmlNode AppendNode(string node)
        {
            XmlElement newNode = Doc.CreateElement(node);
            // The element becomes the root of a previously empty file, or a child of the root
            // that a file already has, since a document holds only one root.
            (Doc.DocumentElement ?? (XmlNode)Doc).AppendChild(newNode);
            return newNode;
        }
        #endregion

        #region Conversions
        public string TranslateSingleValue(string nodeName, string idKey, string id)
        {
            // The attribute name is the key followed by the ID, so idKey "mat_" with id "12" reads
            // attribute "mat_12".
            return GetValue(nodeName, idKey + id);
        }

        public void TranslateDataSet(ref DataSet ds, string nodeName, string fieldNameKey, string fieldIDKey)
        {
            // An empty or missing file leaves every row untouched.
            if (!HasValues)
                return;

            var rowsToRemove = new List<DataRow>();

            foreach (DataRow row in ds.Tables[0].Rows)
            {
                // fieldIDKey serves both as the ID column name and as the attribute prefix, so a
                // row whose ID column holds 12, with key "mat_", looks up "mat_12".
                var translatedValue = GetValue(nodeName, string.Format("{0}{1}", fieldIDKey, row[fieldIDKey]));

                // Rows with no attribute keep their original name, while rows with an attribute
                // take its value, even when it is blank.
                if (translatedValue != null)
                {
                    row.SetField<string>(fieldNameKey, translatedValue ?? "");

                    // Delete rows whose translation exists but is empty
                    if (string.IsNullOrWhiteSpace(translatedValue))
                        rowsToRemove.Add(row);
                }
            }

            // Removal waits until the loop ends, because removing rows while enumerating the same
            // Rows collection would break the enumeration; a failure removing one row is ignored
            // and the rest continue.
            foreach (DataRow row in rowsToRemove)
            {
                try { 
                    ds.Tables[0].Rows.Remove(row);
                }
                catch (Exception) { }
            }
        }

        public void SetDataSet(ref DataSet ds, string nodeName, string fieldNameKey, string fieldIDKey)
        {
            try
            {
                foreach (DataRow row in ds.Tables[0].Rows)
                {
                    // Writes each row's name column under the attribute built from fieldIDKey and
                    // the row's ID; every call saves the file.
                    SetValue(nodeName, string.Format("{0}{1}", fieldIDKey, row[fieldIDKey]), row.Field<string>(fieldNameKey));
                }
            }
            catch (UnauthorizedAccessException ex)
            {
                // Missing permission ends the process after a message, and any other exception
                // propagates to the caller.
                ThrowAccessPermissionsAndDie(ex, FilePath);
            }
        }

        public void SetDataSet(ref DataSet ds, string nodeName, string[] fieldNameKeys, string fieldIDKey)
        {
            try
            {
                foreach (DataRow row in ds.Tables[0].Rows)
                {
                    foreach (string fieldNameKey in fieldNameKeys)
                    {
                        // With name keys "Name" and "Desc", a row whose ID is 12 under key "mat_"
                        // produces the attributes "mat_12Name" and "mat_12Desc".
                        SetValue(nodeName, string.Format("{0}{1}{2}",
                                                        fieldIDKey,
                                                        row[fieldIDKey],
                                                        fieldNameKey),
                                                        row.Field<string>(fieldNameKey));
                    }

                }
            }
            catch (UnauthorizedAccessException ex)
            {
                ThrowAccessPermissionsAndDie(ex, FilePath);
            }
        }
        #endregion

        #region Errors
        private static void ThrowAccessPermissionsAndDie(UnauthorizedAccessException ex, string path)
        {
            // Shows a modal message naming the path, then ends the whole process with exit code 1,
            // so the calling code never continues past this point.
            MessageBox.Show("You do not have sufficient permissions to read or write to \"" + path + "\". Please contact your system administrator or verify that you have read and write access to the file and directory.");
            Environment.Exit(1);
        }
        #endregion
    } // End LanguageFile class
} // End SharedStructures namespace
