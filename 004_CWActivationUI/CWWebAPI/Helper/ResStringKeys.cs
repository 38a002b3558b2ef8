/*
 * Each constant's value is exactly its own name, so the key passed to a lookup is the same text
 * whether it is written through the constant or as a literal. Renaming a constant leaves lookups
 * unchanged only as long as its string value stays the same.
 */
namespace CWWebAPI.Helper
{
    /// <summary>
    /// Keys of the activation texts the activation dialog reads.
    /// </summary>
    public static class ResStringKeys
    {
        public const string MSG_WAIT_WHILE_FETCHING = "MSG_WAIT_WHILE_FETCHING";
        public const string MSG_EXPIRED_ACT_ID = "MSG_EXPIRED_ACT_ID";
        public const string MSG_NOT_VALIDACT_ID = "MSG_NOT_VALIDACT_ID";
        public const string MSG_NO_LIC_LEFT = "MSG_NO_LIC_LEFT";
        public const string MSG_DEACTIVATE_LICENSE = "MSG_DEACTIVATE_LICENSE";
        public const string MSG_SERVER_ACT_ID = "MSG_SERVER_ACT_ID";
        public const string MSG_CLIENT_ACT_ID = "MSG_CLIENT_ACT_ID";
        public const string ERROR_CAPTION = "ERROR_CAPTION";
        public const string ALERT_INCORRECT_ACTIVATION_ID = "ALERT_INCORRECT_ACTIVATION_ID";
        /// <summary>
        /// Message and title keys come in pairs, one for the text and one with _TITLE for its
        /// caption.
        /// </summary>
        public const string ALREADY_ACTIVATED_ID = "ALREADY_ACTIVATED_ID";
        public const string ALREADY_ACTIVATED_ID_TITLE = "ALREADY_ACTIVATED_ID_TITLE";
        public const string ACTIVATION_ID_DISABLED = "ACTIVATION_ID_DISABLED";
        public const string DISABLED_ACTIVATION_TITLE = "DISABLED_ACTIVATION_TITLE";
    }
}
