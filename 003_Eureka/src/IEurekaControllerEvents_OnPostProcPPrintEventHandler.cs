/*
 * Delegate mirroring OnPostProcPPrint; both Text and Type arrive as untyped VARIANT-marshaled
 * objects.
 */
namespace Eureka
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void IEurekaControllerEvents_OnPostProcPPrintEventHandler([In, MarshalAs(UnmanagedType.Struct)] object Text, [In, MarshalAs(UnmanagedType.Struct)] object Type);
}
