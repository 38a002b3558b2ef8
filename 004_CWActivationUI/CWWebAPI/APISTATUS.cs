namespace CWWebAPI
{
    /// <summary>
    /// Outcome of a library call.
    /// </summary>
    public enum APISTATUS
    {
        SUCCESS,
        Successfull,
        RETURN_SUCCESS,
        ERROR,
        RETURN_FAILED,
        WEB_ERROR,
        WEB_UNKNOWN_ERROR,
        UNKNOWN_EXP,
        ActivationIdExpired,
        InvalidActivationURL,
        LicenseFullfilled,
        InvalidAPIUsage_EProvidedIsServerActivationId,
        InvalidAPIUsage_EProvidedIsClientActivationId,
        REACHED_TO_MACHINE_ACTIVATED_LIMIT,
    }

    /// <summary>
    /// The last error of a call: a code of the ErrorCode resources and its message.
    /// </summary>
    public class ErrorObject
    {
        public int ErrorCode { get; set; }
        public string ErrorMessage { get; set; }
    }
}
