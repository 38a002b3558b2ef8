/*
 * Declares a dispatch-only COM interface with a single Item lookup method, bound to DispId 2.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace Eureka{
    [ComImport, Guid("7E75154F-45EC-42C2-A2FC-FD5D15439260")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IEurekaControllerAxesDisp
    {
        /// <summary>
        /// Index is sent as a VARIANT. The result is an untyped IDispatch object, so any cast to a
        /// specific interface is left to the caller.
        /// </summary>
        [DispId(2)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object Item([MarshalAs(UnmanagedType.Struct)] object Index);
    }
}
