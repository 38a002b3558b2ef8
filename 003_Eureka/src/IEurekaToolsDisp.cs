/*
 * Declares a dispatch interface whose only member is a VARIANT-keyed Item lookup, which returns an
 * untyped IDispatch object.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Runtime.Versioning;
using System.Security;

namespace Eureka
{
    [Guid("f332fff8-7144-4708-bdb3-6336d680cc1a")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [ComImport]
    public interface IEurekaToolsDisp
    {
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [DispId(2)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        object Item(
            [MarshalAs(UnmanagedType.Struct)] [In] object Index);
    }
}
