/*
 * Declares a dispatch-only COM interface with one method, at DispId 4, that takes three IDispatch
 * objects and returns a bool.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace Eureka{
    [ComImport, Guid("BD3F6EC9-5E10-4166-85CC-B4134980ECEB")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IEurekaCircle3dDisp
    {
        /// <summary>
        /// Because all three arguments are typed as IDispatch, the managed compiler does not
        /// restrict which objects can be passed.
        /// </summary>
        [DispId(4)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool CreateBy3Points([MarshalAs(UnmanagedType.IDispatch)] object p1, [MarshalAs(UnmanagedType.IDispatch)] object p2, [MarshalAs(UnmanagedType.IDispatch)] object p3);
    }
}
