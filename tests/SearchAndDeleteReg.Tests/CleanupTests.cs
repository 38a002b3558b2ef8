/*
 * Creates toolbar keys under the current user's hive at the paths CWDeleteRegistry searches, runs
 * its cleanup, and checks which keys remain. Before anything is made, FirstMissing records the
 * shallowest key of each path that is not yet there, and finally deletes that key. This removes
 * everything the test created and nothing that existed before it.
 */
using System.Collections.Generic;
using System.Reflection;
using System.Windows.Forms;
using Microsoft.Win32;
using Xunit;

namespace SearchAndDeleteReg.Tests
{
    // Keys are made under the current user's hive (Mono keeps it below the home folder). Names are
    // taken from the program itself: the version the dialog preselects and the host versions that
    // CWDeleteRegistry lists for it.
    public class CleanupTests
    {
        static string PreselectedVersion()
        {
            using (var form = new Inputs())
            {
                // Reads the private combo box by reflection; its selected item is the version
                // text.
                var combo = (ComboBox)typeof(Inputs).GetField("cwversion_combo", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(form);
                return combo.SelectedItem.ToString();
            }
        }

        static string HostRoot(string hostVersion, bool wow)
        {
            // The host name is the text before the last space, so "Name 12" gives
            // Software\Name\Name 12\User Interface\, with Wow6432Node\ placed after Software when
            // wow is true.
            string hostName = hostVersion.Substring(0, hostVersion.LastIndexOf(' '));
            return "Software\\" + (wow ? "Wow6432Node\\" : "") + hostName + "\\" + hostVersion + "\\User Interface\\";
        }

        static void MakeKey(string path, string name, string value)
        {
            // CreateSubKey creates any missing keys along the path.
            using (var key = Registry.CurrentUser.CreateSubKey(path))
                key.SetValue(name, value);
        }

        static bool Exists(string path)
        {
            using (var key = Registry.CurrentUser.OpenSubKey(path))
                return key != null;
        }

        // The shallowest key of the path that is not there yet: deleting it removes all that the test makes.
        static string FirstMissing(string path)
        {
            // For A\B\C with only A present, the walk checks A and then A\B, and returns A\B. Null
            // means the whole path already exists, so nothing is to be deleted.
            string sofar = "";
            foreach (string part in path.TrimEnd('\\').Split('\\'))
            {
                sofar += part;
                if (!Exists(sofar))
                    return sofar;
                sofar += "\\";
            }
            return null;
        }

        static void DeleteMade(string made)
        {
            // With false, DeleteSubKeyTree does not throw when the key is already gone.
            if (made != null)
                Registry.CurrentUser.DeleteSubKeyTree(made, false);
        }

        static string FirstHost(string version)
        {
            var hosts = new List<string>();
            // The list is filled through ref, and its first entry is used as the host version.
            new CWDeleteRegistry(version, false).GetSupportedSolidWorksVersions(ref hosts);
            return hosts[0];
        }

        [Fact]
        public void CleanupDeletesMatchingToolbarKeysAndKeepsOthers()
        {
            string version = PreselectedVersion();
            string host = FirstHost(version);
            // The product name is the version text before its last space.
            string product = version.Substring(0, version.LastIndexOf(' '));
            string part = HostRoot(host, false) + "CommandManager\\PartContext\\";
            string api = HostRoot(host, true) + "Custom API Toolbars\\";
            string madePart = FirstMissing(part), madeApi = FirstMissing(api);
            try
            {
                // Tab1 and Tab3 carry RefNames containing the version or the product name and must
                // be deleted, while Tab2's unrelated RefName must stay. Under the API toolbars,
                // Bar1's Title is the version itself.
                MakeKey(part + "Tab1", "RefName", version + " Tools");
                MakeKey(part + "Tab2", "RefName", "Sketch");
                MakeKey(part + "Tab3", "RefName", product + " Additive Manufacturing");
                MakeKey(api + "Bar1", "Title", version);

                new CWDeleteRegistry(version, false).DeleteCWToolbarKeysInSWReg();

                Assert.False(Exists(part + "Tab1"));
                Assert.True(Exists(part + "Tab2"));
                Assert.False(Exists(part + "Tab3"));
                Assert.False(Exists(api + "Bar1"));
            }
            finally
            {
                DeleteMade(madePart);
                DeleteMade(madeApi);
            }
        }

        [Fact]
        public void UnknownVersionDeletesNothingAndNoKeyGivesTheNote()
        {
            string version = PreselectedVersion();
            string host = FirstHost(version);
            string assy = HostRoot(host, false) + "CommandManager\\AssyContext\\";
            string made = FirstMissing(assy);
            try
            {
                MakeKey(assy + "Tab1", "RefName", version);
                // The version with " X" appended matches no key, so Tab1 survives.
                new CWDeleteRegistry(version + " X", false).DeleteCWToolbarKeysInSWReg();
                Assert.True(Exists(assy + "Tab1"));

                // The private overload takes the host version and a text parameter passed by
                // reference, and Invoke copies the new value of that parameter back into args[1].
                var overload = typeof(CWDeleteRegistry).GetMethod("DeleteCWToolbarKeysInSWReg", BindingFlags.NonPublic | BindingFlags.Instance);
                var args = new object[] { host, "" };
                overload.Invoke(new CWDeleteRegistry("none", false), args);
                // With a version that matches nothing the text contains "No ". With the right
                // version it is the deleted key's path followed by a newline, compared without
                // regard to case.
                Assert.Contains("No ", (string)args[1]);

                args = new object[] { host, "" };
                overload.Invoke(new CWDeleteRegistry(version, false), args);
                Assert.Equal(assy + "Tab1\n", (string)args[1], ignoreCase: true);
            }
            finally
            {
                DeleteMade(made);
            }
        }
    }
}
