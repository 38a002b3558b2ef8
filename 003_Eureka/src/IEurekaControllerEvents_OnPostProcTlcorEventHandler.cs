/*
 * Delegate mirroring OnPostProcTlcor: a bool flag, then two IDispatch objects, T and Params.
 */
namespace Eureka
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void IEurekaControllerEvents_OnPostProcTlcorEventHandler(bool Activate, [In, MarshalAs(UnmanagedType.IDispatch)] object T, [In, MarshalAs(UnmanagedType.IDispatch)] object Params);
}
