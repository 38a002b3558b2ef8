/*
 * Defines the handler signature for one controller event: an on/off flag plus two COM objects
 * passed as IDispatch references.
 */
namespace Eureka
{
    /// <summary>
    /// ComVisible(false) keeps this delegate type itself out of what COM clients can see.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IEurekaControllerEvents_OnPotProcTlcorEventHandler(bool Activate, [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.IDispatch)] object T, [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Params);
}
