/*
 * Collection accessor whose Item takes an Index marshaled as an untyped VARIANT. It returns the
 * selected page as a late-bound IDispatch object, which callers reach through dispatch calls or a
 * cast.
 */
namespace Eureka
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, InterfaceType(ComInterfaceType.InterfaceIsIDispatch), Guid("FC618036-2F70-4628-BC15-E8C561E4B274"), TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface IEurekaControllerStartupPagesDisp
    {
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [DispId(2), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        object Item([In, MarshalAs(UnmanagedType.Struct)] object Index);
    }
}
