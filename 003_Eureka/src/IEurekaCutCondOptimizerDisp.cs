/*
 * Dispatch interface with two calls, routed by DispIds 2 and 3. SaveToFolderAndCreateEpf takes a
 * folder name as a BSTR and returns a bool result for the caller to check. OpenOptimizerWindow
 * takes no arguments and returns nothing.
 */
namespace Eureka
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, Guid("65BCD9C6-D489-433B-B111-F16519CD2EAB"), TypeLibType(TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IEurekaCutCondOptimizerDisp
    {
        [DispId(2), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool SaveToFolderAndCreateEpf([MarshalAs(UnmanagedType.BStr), In] string FolderName);
        [DispId(3), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OpenOptimizerWindow();
    }
}
