/*
 * Declares the dispatch interface of a server-side toolbar collection, with a VARIANT-keyed lookup
 * and an Add that takes a name and returns an untyped object.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Runtime.Versioning;
using System.Security;

namespace Eureka
{
    [Guid("f332ffa7-7144-4708-bdb3-6336d680cc1a")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [ComImport]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IEurekaToolbars
    {
        [DispId(2)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object Item(
            [MarshalAs(UnmanagedType.Struct)] [In] object Index);

        /// <summary>
        /// The name is passed as a BSTR, and the result comes back as an untyped IDispatch object,
        /// so callers must cast it to the interface they expect.
        /// </summary>
        [DispId(3)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        object Add(
            [MarshalAs(UnmanagedType.BStr)] string Name);
    }
}
