/*
 * Name-to-value store for one startup page. SetParamValue writes a value under a parameter name,
 * and GetParamValue reads one back, with names and values passed as BSTR strings. Because values
 * are always strings, callers format and parse any numeric settings themselves.
 */
namespace Eureka
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FDispatchable), Guid("FC618038-2F70-4628-BC15-E8C561E4B274")]
    public interface IEurekaControllerStartupPageDisp
    {
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(2), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        string GetParamValue([MarshalAs(UnmanagedType.BStr), In] string ParamName);
        [DispId(1), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void SetParamValue([MarshalAs(UnmanagedType.BStr), In] string ParamName, [MarshalAs(UnmanagedType.BStr), In] string ParamValue);
    }
}
