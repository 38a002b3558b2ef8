namespace CWWebAPI.Model
{
    /// <summary>
    /// The dialog states. The _STATE names Program passes share their values with the names
    /// ManualActivation switches on; the activation dialog's state is also the DemoDialog that
    /// ActivationForm tests.
    /// </summary>
    public enum State
    {
        InitialState,
        DemoDialog,
        ACTIVATION = DemoDialog,
        DEACTIVATION,
        REACTIVATION,
        MANAGELOCALLINCESES_STATE,
        TETSCONNECTION_STATE,
        RA,
        ACTIVATION_STATE = ACTIVATION,
        DEACTIVATION_STATE = DEACTIVATION,
        REACTIVATION_STATE = REACTIVATION,
    }
}
