/*
 * Dispatch interface that manages breakpoints on one file by line index. AddBreakpoint creates one
 * and returns it, RemoveBreakpoint drops the one at a given index, and RemoveAllBreakpoints clears
 * them all. All three calls are routed by DispIds 7 to 9.
 */
namespace Eureka
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, InterfaceType(ComInterfaceType.InterfaceIsIDispatch), Guid("BBA6776F-673E-4810-BF0D-C11ECEFE588B"), TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface IEurekaControllerFileDisp
    {
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(8)]
        void RemoveBreakpoint(int LineIndex);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(9)]
        void RemoveAllBreakpoints();
        /// <summary>
        /// The result is marshaled as an interface pointer and exposed as the Breakpoint type, so
        /// callers get a typed object rather than a bare object.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(7)]
        Breakpoint AddBreakpoint(int LineIndex);
    }
}
