/*
 * With no argument, the program shows the dialog. Otherwise it treats the first argument as the
 * add-in version and runs the cleanup with messages off, so it can run unattended.
 */
namespace SearchAndDeleteReg
{
    using System;
    using System.Windows.Forms;

    static class Program
    {
        /// <summary>
        /// The main entry point for the application.
        /// </summary>
        [STAThread]
        static void Main(string[] args)
        {
            Application.EnableVisualStyles();
            Application.SetCompatibleTextRenderingDefault(false);
            if (args.Length < 1)
                Application.Run(new Inputs());
            else
            {
                // Any further arguments are ignored, and a version string outside the known list
                // deletes nothing.
                CWDeleteRegistry deleteRegistry = new CWDeleteRegistry(args[0], false);
                if (deleteRegistry != null)
                {
                    deleteRegistry.DeleteCWToolbarKeysInSWReg();
                }
            }
        }
    }


}
