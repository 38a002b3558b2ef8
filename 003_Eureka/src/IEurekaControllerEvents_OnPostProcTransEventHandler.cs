/*
 * Delegate mirroring OnPostProcTrans; its single argument T is an IDispatch object.
 */
namespace Eureka
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void IEurekaControllerEvents_OnPostProcTransEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object T);
}
