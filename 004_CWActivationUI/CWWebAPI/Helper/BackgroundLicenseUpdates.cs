namespace CWWebAPI.Helper
{
    public class BackgroundLicenseUpdates
    {
        /// <summary>
        /// What this machine holds for an activation id.
        /// </summary>
        public enum ActivateState
        {
            Activatable, AlreadyActivated, ActivationIdDisabled
        }
    }
}
