/*
 * Finds and deletes the add-in's saved toolbar entries under the current user's registry hive. The
 * constructor stores the version string and, for some versions, extra titles that also count as
 * matches. DeleteCWToolbarKeysInSWReg expands the version into the host-program versions it
 * supports and calls the private overload for each one. That overload builds a list of candidate
 * key paths from GetCommandManagerKeys and GetCustomAPIToolbarKeys, across both registry roots and
 * both root names, and only after the list is complete deletes each key that still opens. When
 * messages are on, one summary box lists what was removed for each host version.
 */
namespace SearchAndDeleteReg
{
    using System;
    using System.Collections.Generic;
    using System.Linq;
    using System.Windows.Forms;

    using Microsoft.Win32;

    /// <summary>
    /// One instance serves one add-in version string. Its fields are set in the constructor and
    /// only read afterwards, so a different version needs a new instance.
    /// </summary>
    class CWDeleteRegistry
    {
        //-------------------------------------------------------------------------------
        // Method   : SetRelatedTitles
        // Purpose  : Set the titles whose keys may be deleted..
        // Arguments: 
        // ReturnValue: void
        //-------------------------------------------------------------------------------
        private void SetRelatedTitles()
        {
            // Exact, case-sensitive comparison. For these four version strings one extra title is
            // added, so CommandManager tabs whose RefName contains that title are removed too.
            // Custom API toolbars are never checked against these titles.
            if (("CAMWorks 2020" == m_sCWVersion) || ("CAMWorks 2021" == m_sCWVersion) ||
                ("CAMWorks 2022" == m_sCWVersion) || ("CAMWorks 2023" == m_sCWVersion))
            {
                m_sRelatedTitles.Add("CAMWorks Additive Manufacturing");
            }
        }

        /// <summary>
        /// The add-in version string as given by the dialog or by the first command-line argument.
        /// It is matched exactly when choosing host versions, and as a substring when testing
        /// registry values.
        /// </summary>
        private string m_sCWVersion = "";
        /// <summary>
        /// When false, no message box is shown, so a command-line run finishes without waiting for
        /// the user.
        /// </summary>
        private bool m_bShowMsg;
        /// <summary>
        /// Extra substrings that also mark a CommandManager key for deletion. SetRelatedTitles
        /// fills it once.
        /// </summary>
        private List<string> m_sRelatedTitles = new List<string>();
        /// <summary>
        /// All reads and deletes are relative to the current user's hive, so only this user's
        /// toolbar layout is affected.
        /// </summary>
        RegistryKey m_BaseRegistryKey = Registry.CurrentUser;

        public CWDeleteRegistry(string isCWVersion, bool ibShowMsg)
        {
            m_sCWVersion = isCWVersion;
            m_bShowMsg = ibShowMsg;
            // SetRelatedTitles reads m_sCWVersion, so it has to run after the version is stored.
            SetRelatedTitles();
        }
        //-------------------------------------------------------------------------------
        // Method   : GetRegValueKind
        // Purpose  : retreives developer specified REG_KIND from string
        // Arguments: string iValueKindStr Name of REGKIND to convert
        // ReturnValue: REG_KIND
        //-------------------------------------------------------------------------------
        private RegistryValueKind GetRegValueKind(string iValueKindStr)
        {
            // Maps a name to a RegistryValueKind by exact, case-sensitive comparison. Any other
            // text, such as "dword" in lowercase, yields Unknown rather than an error.
            if (iValueKindStr.Equals("Binary"))
            {
                return RegistryValueKind.Binary;
            }
            else if (iValueKindStr.Equals("DWord"))
            {
                return RegistryValueKind.DWord;
            }
            else if (iValueKindStr.Equals("ExpandString"))
            {
                return RegistryValueKind.ExpandString;
            }
            else if (iValueKindStr.Equals("MultiString"))
            {
                return RegistryValueKind.MultiString;
            }
            else if (iValueKindStr.Equals("QWord"))
            {
                return RegistryValueKind.QWord;
            }
            else if (iValueKindStr.Equals("String"))
            {
                return RegistryValueKind.String;
            }
            else
            {
                return RegistryValueKind.Unknown;
            }
        }
        //-------------------------------------------------------------------------------
        // Method   : GetSupportedSolidWorksVersions
        // Purpose  : Get the SolidWorks versions supported by the selected CAMWorks version
        // Arguments: oListSupportedSWversions List receiving the SolidWorks versions
        // ReturnValue: void
        //-------------------------------------------------------------------------------
        public void GetSupportedSolidWorksVersions(ref List<string> oListSupportedSWversions)
        {
            // Appends to the caller's list without clearing it. Each block tests one exact version
            // string, and since these strings all differ, at most one block adds entries. A string
            // that matches none of them, such as a mistyped command-line argument, leaves the list
            // unchanged, and the caller then deletes nothing.
            if (m_sCWVersion == "CAMWorks 2011")
            {
                oListSupportedSWversions.Add("SolidWorks 2010");
                oListSupportedSWversions.Add("SolidWorks 2011");
            }

            if (m_sCWVersion == "CAMWorks 2012")
            {
                oListSupportedSWversions.Add("SolidWorks 2011");
                oListSupportedSWversions.Add("SolidWorks 2012");
                oListSupportedSWversions.Add("SolidWorks 2013");
            }

            if (m_sCWVersion == "CAMWorks 2013")
            {
                oListSupportedSWversions.Add("SolidWorks 2012");
                oListSupportedSWversions.Add("SolidWorks 2013");
                oListSupportedSWversions.Add("SolidWorks 2014");
            }


            if (m_sCWVersion == "CAMWorks 2014")
            {
                oListSupportedSWversions.Add("SolidWorks 2013");
                oListSupportedSWversions.Add("SolidWorks 2014");
            }

            if (m_sCWVersion == "CAMWorks 2015")
            {
                oListSupportedSWversions.Add("SolidWorks 2014");
                oListSupportedSWversions.Add("SolidWorks 2015");
            }
            if (m_sCWVersion == "CAMWorks 2016")
            {
                oListSupportedSWversions.Add("SolidWorks 2015");
                oListSupportedSWversions.Add("SolidWorks 2016");
            }
            if (m_sCWVersion == "CAMWorks 2017")
            {
                oListSupportedSWversions.Add("SolidWorks 2016");
                oListSupportedSWversions.Add("SolidWorks 2017");
            }
            if (m_sCWVersion == "CAMWorks 2018")
            {
                oListSupportedSWversions.Add("SolidWorks 2017");
                oListSupportedSWversions.Add("SolidWorks 2018");
                oListSupportedSWversions.Add("SolidWorks 2019");
            }
            if (m_sCWVersion == "CAMWorks 2019")
            {
                oListSupportedSWversions.Add("SolidWorks 2018");
                oListSupportedSWversions.Add("SolidWorks 2019");
                oListSupportedSWversions.Add("SolidWorks 2020");
            }
            if (m_sCWVersion == "CAMWorks 2020")
            {
                oListSupportedSWversions.Add("SolidWorks 2019");
                oListSupportedSWversions.Add("SolidWorks 2020");
            }
            if (m_sCWVersion == "CAMWorks 2021")
            {
                oListSupportedSWversions.Add("SolidWorks 2020");
                oListSupportedSWversions.Add("SolidWorks 2021");
            }
            if (m_sCWVersion == "CAMWorks 2022")
            {
                oListSupportedSWversions.Add("SolidWorks 2021");
                oListSupportedSWversions.Add("SolidWorks 2022");
            }
            if (m_sCWVersion == "CAMWorks 2023")
            {
                oListSupportedSWversions.Add("SolidWorks 2022");
                oListSupportedSWversions.Add("SolidWorks 2023");
            }
            // The last three names do not follow the name-plus-year pattern, and each maps to the
            // same four host versions.
            if (m_sCWVersion == "SOLIDWORKS CAM")
            {
                oListSupportedSWversions.Add("SolidWorks 2020");
                oListSupportedSWversions.Add("SolidWorks 2021");
                oListSupportedSWversions.Add("SolidWorks 2022");
                oListSupportedSWversions.Add("SolidWorks 2023");

            }
            if (m_sCWVersion == "CAMWorks TBM")
            {
                oListSupportedSWversions.Add("SolidWorks 2020");
                oListSupportedSWversions.Add("SolidWorks 2021");
                oListSupportedSWversions.Add("SolidWorks 2022");
                oListSupportedSWversions.Add("SolidWorks 2023");
            }
            if (m_sCWVersion == "SOLIDWORKS CAM TBM")
            {
                oListSupportedSWversions.Add("SolidWorks 2020");
                oListSupportedSWversions.Add("SolidWorks 2021");
                oListSupportedSWversions.Add("SolidWorks 2022");
                oListSupportedSWversions.Add("SolidWorks 2023");
            }
        }
        //-------------------------------------------------------------------------------
        // Method   : DeleteCWToolbarKeysInSWReg
        // Purpose  : Delete CAMWorks toolbar keys for all supported SolidWorks versions
        // 
        // ReturnValue: void
        //-------------------------------------------------------------------------------
        public void DeleteCWToolbarKeysInSWReg()
        {
            List<string> SWVerionListLocal = new List<string>();
            if (SWVerionListLocal == null)
            {
                if (m_bShowMsg)
                    MessageBox.Show("Failed!", "CAMWorks", MessageBoxButtons.OK, MessageBoxIcon.Error);
                return;
            }
            // Each entry is a host name, a space and a year. The callees build registry paths from
            // it and swap out that prefix, so the entries must keep this shape.
            GetSupportedSolidWorksVersions(ref SWVerionListLocal);
            // The report grows by one heading per host version, followed by either that version's
            // deleted paths or the no-key note.
            string sKeysDeleted = "Keys Deleted :" + "\n\n";
            for (int k = 0; k < SWVerionListLocal.Count; k++)
            {
                string sSWversion = SWVerionListLocal[k];
                // Empty entries are skipped so that no registry path is built from an empty
                // version.
                if (sSWversion.Length < 1)
                    continue;

                string sOutput = "";
                DeleteCWToolbarKeysInSWReg(sSWversion, ref sOutput);
                sKeysDeleted = sKeysDeleted + sSWversion + " :" + "\n";
                sKeysDeleted = sKeysDeleted + sOutput + "\n";
            }
            // Shown once after all host versions are done, so the user sees a single summary
            // rather than one box per version.
            if (m_bShowMsg)
            {
                MessageBox.Show(sKeysDeleted, "CAMWorks",
                                    MessageBoxButtons.OK);
            }
        }
        //-------------------------------------------------------------------------------
        // Method   : DeleteCWToolbarKeysInSWReg
        // Purpose  : Delete CAMWorks toolbar from SolidWorks
        // 
        // ReturnValue: void
        //-------------------------------------------------------------------------------
        private void DeleteCWToolbarKeysInSWReg(string isSWVersion, ref string osKeysDeleted)
        {
            // Collection runs before any deletion. Twelve lookups fill one list: first under the
            // host program's own root, then under the combined-name root. For each root, the plain
            // Software path is searched and then the Wow6432Node path, covering the assembly and
            // part CommandManager tabs and the custom API toolbars. Because everything is gathered
            // first, no key is deleted while a parent's subkey names are still being enumerated.
            List<string> lsCATKeysToDelete = new List<string>();
            if (lsCATKeysToDelete == null)
            {
                if (m_bShowMsg)
                    MessageBox.Show("Failed!", "CAMWorks", MessageBoxButtons.OK, MessageBoxIcon.Error);
                return;
            }
            // assembly context keys
            GetCommandManagerKeys(isSWVersion, "AssyContext", ref lsCATKeysToDelete, false, false);

            // part context keys
            GetCommandManagerKeys(isSWVersion, "PartContext", ref lsCATKeysToDelete, false, false);

            // assembly context keys
            GetCommandManagerKeys(isSWVersion, "AssyContext", ref lsCATKeysToDelete, true, false);

            // part context keys
            GetCommandManagerKeys(isSWVersion, "PartContext", ref lsCATKeysToDelete, true, false);


            // saved api toolbar definitions
            GetCustomAPIToolbarKeys(isSWVersion, ref lsCATKeysToDelete, false, false);
            GetCustomAPIToolbarKeys(isSWVersion, ref lsCATKeysToDelete, true, false);



            // assembly context keys
            GetCommandManagerKeys(isSWVersion, "AssyContext", ref lsCATKeysToDelete, false, true);

            // part context keys
            GetCommandManagerKeys(isSWVersion, "PartContext", ref lsCATKeysToDelete, false, true);

            // assembly context keys
            GetCommandManagerKeys(isSWVersion, "AssyContext", ref lsCATKeysToDelete, true, true);

            // part context keys
            GetCommandManagerKeys(isSWVersion, "PartContext", ref lsCATKeysToDelete, true, true);


            // saved api toolbar definitions
            GetCustomAPIToolbarKeys(isSWVersion, ref lsCATKeysToDelete, false, true);
            GetCustomAPIToolbarKeys(isSWVersion, ref lsCATKeysToDelete, true, true);

            // Collects only the paths that were actually removed.
            string sKeysDeleted = "";

            // nKeysFound counts candidates, not successful deletions, and it is what selects the message
            // below.
            int nKeysFound = lsCATKeysToDelete.Count;
            for (int k = 0; k < lsCATKeysToDelete.Count; k++)
            {
                string sKeyToDelete = lsCATKeysToDelete[k];
                // The key is reopened so that one that no longer exists is skipped instead of
                // being passed to DeleteSubKeyTree, which throws on a missing key.
                RegistryKey RegKey = m_BaseRegistryKey.OpenSubKey(sKeyToDelete);
                if (RegKey != null)
                {
                    // Removes the key together with all its subkeys and values. An exception
                    // raised here is not caught in this class.
                    m_BaseRegistryKey.DeleteSubKeyTree(sKeyToDelete);
                    sKeysDeleted = sKeysDeleted + sKeyToDelete + "\n";
                    RegKey.Close();
                }
            }

            // With nKeysFound = 3 and all three keys present, the output is three path lines. If
            // candidates were found but none could still be opened, the output is an empty string
            // rather than the no-key note.
            if (nKeysFound > 0)
                osKeysDeleted = sKeysDeleted;
            else
                osKeysDeleted = "	No CAMWorks key to be deleted.";
        }
        //-------------------------------------------------------------------------------
        // Method   : GetCommandManagerKeys
        // Purpose  : Get Name of all CommandManager keys of the given context that belong to CAMWorks
        // Arguments:  
        // ReturnValue: void
        //-------------------------------------------------------------------------------	
        private void GetCommandManagerKeys(string isSWVersion, string sContext, ref List<string> oListCATKeysToDelete, bool ibWow6432Node, bool ibCAMSolids)
        {
            // Replace drops the host name and its following space but keeps the year, forming the
            // combined-name root shown in the trailing comment.
            string sSWVerCAMSolids = isSWVersion.Replace("SolidWorks ", "CAMWorksSolids");// CAMWorksSolids2023

            string sSubKey = "";
            // For example, with ibWow6432Node true and ibCAMSolids false, the key read is
            // Software\Wow6432Node\<host name>\<host version>\User
            // Interface\CommandManager\<context>. Here <host version> is the list entry,
            // unchanged.
            if (ibWow6432Node)
            {
                if (ibCAMSolids)
                    sSubKey = @"Software\Wow6432Node\" + sSWVerCAMSolids + "\\";
                else
                    sSubKey = @"Software\Wow6432Node\SolidWorks" + "\\";
            }


            else
            {
                if (ibCAMSolids)
                    sSubKey = @"Software\" + sSWVerCAMSolids + "\\";
                else
                    sSubKey = @"Software\SolidWorks" + "\\";
            }
            sSubKey = sSubKey + isSWVersion + "\\User Interface\\CommandManager" + "\\" + sContext;
            RegistryKey Key = m_BaseRegistryKey.OpenSubKey(sSubKey);
            // If this user never ran that host version, the key does not exist and nothing is
            // added.
            if (Key == null) return;
            int SubKeyCount = Key.SubKeyCount;
            string[] RegKeyNames = Key.GetSubKeyNames();
            // Returns without adding anything when there are no subkeys, or when the name array
            // length differs from the count, which can happen if the key changes between the two
            // reads.
            if (SubKeyCount < 1 || RegKeyNames.GetLength(0) != SubKeyCount)
            {
                Key.Close();
                return;
            }

            // Each subkey is opened by its full path from the hive root, so that same path string
            // can be stored for later deletion.
            for (int i = 0; i < SubKeyCount; i++)
            {
                string sKeyName = sSubKey;
                sKeyName = sKeyName + @"\" + RegKeyNames[i];
                RegistryKey localkey = m_BaseRegistryKey.OpenSubKey(sKeyName);

                if (localkey != null)
                {
                    // When RefName is missing, GetValue returns the supplied default instead of
                    // null, so ToString does not fail.
                    string value = localkey.GetValue("RefName", "",
                            RegistryValueOptions.None).ToString();
                    bool bDelete = false;
                    // A case-sensitive substring match: any RefName that contains the version
                    // string anywhere qualifies, including a longer name that embeds it.
                    if (value.Contains(m_sCWVersion))
                        bDelete = true;
                    else
                    {
                        // Checked only when the version itself did not match. The first matching
                        // title ends the search.
                        foreach (string sTitle in m_sRelatedTitles)
                        {
                            if (value.Contains(sTitle))
                            {
                                bDelete = true;
                                break;
                            }
                        }
                    }

                    if (bDelete)
                    {
                        // Stored as a full path from the hive root, ready for DeleteSubKeyTree on
                        // the same base key.
                        oListCATKeysToDelete.Add(sKeyName);
                    }
                    // Each subkey is closed before the next one is opened, while Key stays open
                    // until the loop ends.
                    localkey.Close();
                }
            }
            Key.Close();
        }

        /// <summary>
        /// Uses the same root choice and enumeration as GetCommandManagerKeys, but under Custom API
        /// Toolbars with no context level. It matches the Title value against the version string
        /// only, without the related titles.
        /// </summary>
        private void GetCustomAPIToolbarKeys(string isSWVersion, ref List<string> oListCATKeysToDelete, bool ibWow6432Node, bool ibCAMSolids)
        {
            string sSWVerCAMSolids = isSWVersion.Replace("SolidWorks ", "CAMWorksSolids");// CAMWorksSolids2023

            string sSubKey = "";
            if (ibWow6432Node)
            {
                if (ibCAMSolids)
                    sSubKey = @"Software\Wow6432Node\" + sSWVerCAMSolids + "\\";
                else
                    sSubKey = @"Software\Wow6432Node\SolidWorks" + "\\";
            }
            else
            {
                if (ibCAMSolids)
                    sSubKey = @"Software\" + sSWVerCAMSolids + "\\";
                else
                    sSubKey = @"Software\SolidWorks" + "\\";
            }
            sSubKey = sSubKey + isSWVersion + "\\User Interface\\Custom API Toolbars";
            RegistryKey Key = m_BaseRegistryKey.OpenSubKey(sSubKey);
            if (Key == null) return;
            int SubKeyCount = Key.SubKeyCount;
            string[] RegKeyNames = Key.GetSubKeyNames();
            if (SubKeyCount < 1 || RegKeyNames.GetLength(0) != SubKeyCount)
            {
                Key.Close();
                return;
            }

            for (int i = 0; i < SubKeyCount; i++)
            {
                string sKeyName = sSubKey;
                sKeyName = sKeyName + @"\" + RegKeyNames[i];
                RegistryKey localkey = m_BaseRegistryKey.OpenSubKey(sKeyName);

                if (localkey != null)
                {
                    // A key is listed only when its Title contains the version string, compared
                    // case-sensitively.
                    if (localkey.GetValue("Title", "",
                            RegistryValueOptions.None).ToString().Contains(m_sCWVersion))
                        oListCATKeysToDelete.Add(sKeyName);

                    localkey.Close();
                }
            }
            Key.Close();
        }
    }
}
