/*
 * Declares the dispatch interface of a server-side tool path collection. Lookup and removal take a
 * VARIANT key, adding takes an IDispatch object, and every call is forwarded by DispId.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Runtime.Versioning;
using System.Security;

namespace Eureka
{
    [Guid("0b6a0dd6-98b3-47c4-91b5-2bdd1bd8fe5d")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [ComImport]
    public interface IEurekaToolPathsDisp
    {
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(2)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object Item(
            [MarshalAs(UnmanagedType.Struct)][In] object Item);

        /// <summary>
        /// Returns an untyped IDispatch object, which callers cast to the type they expect.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(3)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object Remove(
            [MarshalAs(UnmanagedType.Struct)][In] object Item);

        /// <summary>
        /// Path crosses as an IDispatch pointer, so it must be a COM object.
        /// </summary>
        [DispId(4)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Add(
            [MarshalAs(UnmanagedType.IDispatch)][In] object Path);

        [DispId(5)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void RemoveAll();
    }
}
