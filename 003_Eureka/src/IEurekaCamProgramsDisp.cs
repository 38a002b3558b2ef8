/*
 * Declares a dispatch-only COM collection interface with one lookup method and two removal
 * methods, each bound by its DispId.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace Eureka{
    [ComImport, Guid("26092A1C-EDD2-40D3-BB72-569686E7B9F7")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IEurekaCamProgramsDisp
    {
        /// <summary>
        /// The parameter is a VARIANT, so its accepted key types are not fixed here. The result is
        /// an untyped IDispatch object that the caller must cast or use late-bound.
        /// </summary>
        [DispId(2)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object Item([MarshalAs(UnmanagedType.Struct)] object Item);

        [DispId(3)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void RemoveAll();

        /// <summary>
        /// Takes a VARIANT in the same form as Item.
        /// </summary>
        [DispId(4)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Remove([MarshalAs(UnmanagedType.Struct)] object Item);
    }
}
