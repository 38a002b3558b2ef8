/*
 * Delegate mirroring OnPostProcCsys: an int index and an IDispatch object T.
 */
namespace Eureka
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void IEurekaControllerEvents_OnPostProcCsysEventHandler(int Index, [In, MarshalAs(UnmanagedType.IDispatch)] object T);
}
