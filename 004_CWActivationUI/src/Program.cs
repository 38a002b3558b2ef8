/*
 * Starts the activation UI from command-line arguments. The first argument selects a mode, the
 * second a dialog or direction, and the rest give the server flag, product name and window
 * position passed to each form's constructor. The chosen dialog runs as the application's main
 * form, and for most dialogs a log entry is written after it closes.
 */
using CWWebAPI.Model;
using System;
using System.Windows.Forms;

namespace CWActivationUI
{
    static class Program
    {
        /// <summary>
        /// The main entry point for the application.
        /// </summary>
        [STAThread]
        static void Main(String[] args)
        {
            Application.EnableVisualStyles();
            Application.SetCompatibleTextRenderingDefault(false);

            //activationFlag,state,isServer,productName,xpos,ypos
            if (args.Length < 6)
                return;

            // Mode 1 picks one of five dialogs by the second argument; other values of either
            // argument open nothing. For example, "1 3 true Name 100 200" opens the license list
            // dialog with the server flag set at position 100,200.
            if (Int16.Parse(args[0]) == 1)
            {

                switch (Int16.Parse(args[1]))
                {
                    case 1:
                        Application.Run(new ActivationForm(State.ACTIVATION_STATE,
                            Boolean.Parse(args[2]), args[3],
                            Int32.Parse(args[4]), Int32.Parse(args[5])));
                        // Application.Run blocks until the form closes, so this entry is written
                        // only after the dialog has finished.
                        CWWebAPI.Logger.LogInstance.WriteLog(State.ACTIVATION_STATE.ToString(), Boolean.Parse(args[2]), "Main", "", "", "");
                        break;
                    case 2:
                        Application.Run(new DeactivationForm(State.DEACTIVATION_STATE,
                            Boolean.Parse(args[2]), args[3],
                            Int32.Parse(args[4]), Int32.Parse(args[5])));
                        CWWebAPI.Logger.LogInstance.WriteLog(State.DEACTIVATION_STATE.ToString(), Boolean.Parse(args[2]), "Main", "", "", "");
                        break;
                    case 3:
                        Application.Run(new ShowLicensesDialog(State.MANAGELOCALLINCESES_STATE,
                           Boolean.Parse(args[2]), args[3],
                           Int32.Parse(args[4]), Int32.Parse(args[5]),true));
                        CWWebAPI.Logger.LogInstance.WriteLog(State.MANAGELOCALLINCESES_STATE.ToString(), Boolean.Parse(args[2]), "Main", "", "", "");
                        break;
                    case 4:
                        Application.Run(new ReactivateForm(State.REACTIVATION_STATE,
                             Boolean.Parse(args[2]), args[3],
                             Int32.Parse(args[4]), Int32.Parse(args[5])));
                        CWWebAPI.Logger.LogInstance.WriteLog(State.REACTIVATION_STATE.ToString(), Boolean.Parse(args[2]), "Main", "", "", "");
                        break;
                    case 5:
                        // The connection test starts with an error object holding code -1 and an
                        // empty message, and no log entry is written for it.
                        Application.Run(new TestConnectionDialog(State.TETSCONNECTION_STATE,
                             Boolean.Parse(args[2]), args[3],
                             Int32.Parse(args[4]), Int32.Parse(args[5]),new CWWebAPI.ErrorObject()
                             {
                                 ErrorCode=-1,
                                 ErrorMessage=""
                             }));
                        break;
                }
            }
            else if (Int16.Parse(args[0]) == 2)
            {
                // Mode 2 opens manual activation with an empty set of strings. It treats a second
                // argument of 1 as activation and any other number as deactivation.
                Application.Run(new ManualActivation(Int16.Parse(args[1]) == 1 ? State.ACTIVATION_STATE : State.DEACTIVATION_STATE,
                             Boolean.Parse(args[2]), args[3],
                             Int32.Parse(args[4]), Int32.Parse(args[5]), new System.Collections.Generic.HashSet<string>()));
            }
        }
    }
}
