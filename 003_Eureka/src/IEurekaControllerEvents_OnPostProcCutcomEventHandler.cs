/*
 * Delegate mirroring OnPostProcCutcom: bool and int values plus an IDispatch parameter object.
 */
namespace Eureka
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void IEurekaControllerEvents_OnPostProcCutcomEventHandler(bool Activate, int Side, [In, MarshalAs(UnmanagedType.IDispatch)] object Params);
}
