using System;
using System.Collections.Generic;
using System.Linq;
using System.Reflection;
using System.Runtime.ExceptionServices;
using System.Windows.Forms;

[assembly: Xunit.CollectionBehavior(DisableTestParallelization = true)]

namespace CWActivationUI.Tests
{
    /// <summary>
    /// Drives the dialogs as a user would: private handlers are called by name, and every window
    /// opened modally meanwhile is answered.
    /// </summary>
    internal static class Ui
    {
        const BindingFlags Any = BindingFlags.Instance | BindingFlags.NonPublic | BindingFlags.Public;

        public static T Get<T>(object o, string field)
        {
            return (T)o.GetType().GetField(field, Any).GetValue(o);
        }

        public static void Set(object o, string field, object value)
        {
            o.GetType().GetField(field, Any).SetValue(o, value);
        }

        public static void Call(object o, string method, params object[] args)
        {
            o.GetType().GetMethods(Any).First(m => m.Name == method && m.GetParameters().Length == args.Length).Invoke(o, args);
        }

        public static void Click(object o, string handler)
        {
            Call(o, handler, null, EventArgs.Empty);
        }

        /// <summary>
        /// Runs the action; each message box met is recorded as "caption|text" and its first
        /// button (OK) pressed, each other modal form is recorded by type name, handed to
        /// onDialog, and closed unless onDialog closed it; what onDialog throws is thrown at the end.
        /// </summary>
        public static List<string> Answer(Action action, Action<Form> onDialog = null)
        {
            var seen = new List<string>();
            var handed = new HashSet<Form>();
            Exception failure = null;
            var timer = new Timer { Interval = 200 };
            timer.Tick += (s, e) =>
            {
                Form f = Application.OpenForms.Cast<Form>().LastOrDefault(o => o.Visible && o.Modal && !handed.Contains(o));
                if (f == null)
                    return;
                if (f.GetType().Name == "MessageBoxForm")
                {
                    seen.Add(f.Text + "|" + Get<string>(f, "msgbox_text"));
                    Get<Button[]>(f, "buttons")[0].PerformClick();
                }
                else
                {
                    seen.Add(f.GetType().Name);
                    handed.Add(f);
                    // Handled outside this tick, so that the timer answers the boxes it opens.
                    f.BeginInvoke((Action)(() =>
                    {
                        try { onDialog?.Invoke(f); }
                        catch (Exception ex) { failure = failure ?? ex; }
                        if (f.Visible)
                            f.Close();
                    }));
                }
            };
            timer.Start();
            try { action(); }
            finally { timer.Stop(); timer.Dispose(); }
            if (failure != null)
                ExceptionDispatchInfo.Capture(failure).Throw();
            return seen;
        }

        /// <summary>
        /// Pumps messages until the condition holds (at most ten seconds).
        /// </summary>
        public static bool WaitFor(Func<bool> condition)
        {
            DateTime end = DateTime.Now.AddSeconds(10);
            while (!condition() && DateTime.Now < end)
            {
                Application.DoEvents();
                System.Threading.Thread.Sleep(20);
            }
            return condition();
        }
    }
}
