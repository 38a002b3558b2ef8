/*
 * Keeps the signed-in company, machine and employee details in static fields, alongside metric
 * mode and language, which are also saved in the user-scoped application settings. The getters
 * read the saved setting directly, while the setters write it, save it, and then copy the saved
 * value into the static metricMode or language field. Those static copies start as false and
 * "English" and change only through the setters, so they can differ from the saved values until a
 * setter runs.
 */
namespace SharedStructures
{
    public static class userSettings
    {
        #region Company-Specific
        public static int CompanyID = 0;
        public static string CompanyName = "";
        public static int EUsers = 0;
        public static int CUsers = 0;
        #endregion

        #region Organization
        public static string MachineName = "";
        #endregion

        #region Employee-Specific
        public static int UserID = 0;
        public static string FullName = "";
        public static int RoleID = 0;
        public static string RoleName = "";
        #endregion

        #region Public Variables
        public static int LoginID = 0;
        public static bool AdminLogOutFlag = false;
        public static bool GetMetricMode()
        {
            return Properties.Settings.Default.MetricMode;
        }
        public static bool metricMode = false;
        public static void SetMetricMode(bool metricMode)
        {
            Properties.Settings.Default.MetricMode = metricMode;
            Properties.Settings.Default.Save();
            userSettings.metricMode = Properties.Settings.Default.MetricMode;
        }

        public static int audioMode = 0;
        public static string GetLanguage()
        {
            return Properties.Settings.Default.Language;
        }
        public static string language = "English";
        public static void SetLanguage(string languageName)
        {
            Properties.Settings.Default.Language = languageName;
            Properties.Settings.Default.Save();
            userSettings.language = Properties.Settings.Default.Language;
        }
        #endregion
    }
}
