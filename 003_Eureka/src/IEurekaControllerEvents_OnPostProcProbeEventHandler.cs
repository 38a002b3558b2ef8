/*
 * Delegate mirroring OnPostProcProbe: Type is an untyped VARIANT, and Params is an IDispatch
 * object.
 */
namespace Eureka
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void IEurekaControllerEvents_OnPostProcProbeEventHandler([In, MarshalAs(UnmanagedType.Struct)] object Type, [In, MarshalAs(UnmanagedType.IDispatch)] object Params);
}
