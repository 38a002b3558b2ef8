/*
 * Collection accessor reached through IDispatch. Item takes its key as an untyped VARIANT, so one
 * entry point accepts whatever key form the host supports. It returns the entry as a late-bound
 * IDispatch object.
 */
namespace Eureka
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, InterfaceType(ComInterfaceType.InterfaceIsIDispatch), Guid("BBA6776D-673E-4810-BF0D-C11ECEFE588B"), TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface IEurekaControllerFilesDisp
    {
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [DispId(2), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        object Item([In, MarshalAs(UnmanagedType.Struct)] object Item);
    }
}
