/*
 * Declares a dispatch-only COM interface with a single Item lookup method, bound to DispId 2.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace Eureka{
    [ComImport, Guid("19975824-CB70-4176-B690-B021C0C82169")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IEurekaCollisionsDisp
    {
        /// <summary>
        /// Index is sent as a VARIANT, and the element comes back as a late-bound IDispatch object
        /// that callers cast or use dynamically.
        /// </summary>
        [DispId(2)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object Item([MarshalAs(UnmanagedType.Struct)] object Index);
    }
}
