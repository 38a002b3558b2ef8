/*
 * Declares a dispatch-only COM interface with members for writing output, showing and hiding,
 * adding or inserting a CamOperation by name, returning XML as a string and reading from a file
 * path. Each member is bound by its DispId rather than by its order in the interface.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace Eureka{
    [ComImport, Guid("26092A1A-EDD2-40D3-BB72-569686E7B9F7")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IEurekaCamProgramDisp
    {
        [DispId(6)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool WriteOutputFile();

        [DispId(7)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int Show();

        [DispId(8)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Hide();

        [DispId(9)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        CamOperation AddOperation([MarshalAs(UnmanagedType.BStr)] string Name);

        /// <summary>
        /// The BSTR result is marshaled into a managed string.
        /// </summary>
        [DispId(10)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string WriteXml();

        /// <summary>
        /// FilePath is sent as a BSTR. The bool result, like the one from WriteOutputFile, is
        /// converted from the automation return value.
        /// </summary>
        [DispId(11)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool ReadFromFile([MarshalAs(UnmanagedType.BStr)] string FilePath);

        /// <summary>
        /// Pos is sent as a plain int, so this interface does not fix whether positions start at
        /// zero or one, or how out-of-range values are handled.
        /// </summary>
        [DispId(14)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        CamOperation InsertOperationAt([MarshalAs(UnmanagedType.BStr)] string Name, int Pos);
    }
}
