/*
 * Declares the dispatch interface of a server-side collection of tool path elements. It has
 * members named for indexed lookup, adding one element, appending another collection, and removing
 * by position, from either end or all at once. Each call reaches the server through IDispatch by
 * its DispId.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Runtime.Versioning;
using System.Security;

namespace Eureka
{
    [Guid("f6ba02d9-f147-4511-842e-e95cd4eaee0d")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [ComImport]
    public interface IEurekaToolPathElementsDisp
    {
        /// <summary>
        /// Index is marshalled as a VARIANT, so any boxed value can be passed. The result is an
        /// untyped IDispatch object that callers must cast themselves.
        /// </summary>
        [DispId(2)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        object Item(
            [MarshalAs(UnmanagedType.Struct)][In] object Index);

        [DispId(3)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void RemoveAll();

        [DispId(4)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Add(
            [MarshalAs(UnmanagedType.IDispatch)][In] object newElement);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(5)]
        void RemoveLast();

        [DispId(6)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void RemoveFirst();

        /// <summary>
        /// Index is a plain int here, unlike Item's VARIANT index, so only numeric positions can be
        /// passed.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(7)]
        void RemoveAt(int Index);

        /// <summary>
        /// Elements crosses as an IDispatch pointer, so it must be a COM object rather than a .NET
        /// list.
        /// </summary>
        [DispId(8)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void AppendElements(
            [MarshalAs(UnmanagedType.IDispatch)][In] object Elements);
    }
}
