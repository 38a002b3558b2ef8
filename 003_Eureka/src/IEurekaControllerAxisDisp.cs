/*
 * Declares a dispatch-only COM interface with a matching get and set method for an axis offset,
 * both keyed by a VARIANT offset type and an int offset number.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace Eureka{
    [ComImport, Guid("7F4CE219-F5BC-4A1C-A3C7-EB585679061A")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IEurekaControllerAxisDisp
    {
        /// <summary>
        /// Returns the offset as a double.
        /// </summary>
        [DispId(8)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        double GetAxisOffset([MarshalAs(UnmanagedType.Struct)] object offsetType, int OffsetNumber);

        /// <summary>
        /// Takes the same offsetType and OffsetNumber key pair as GetAxisOffset, followed by
        /// NewValue. Dispatch passes the arguments by position, so their order must not change.
        /// </summary>
        [DispId(9)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SetAxisOffset([MarshalAs(UnmanagedType.Struct)] object offsetType, int OffsetNumber, double NewValue);
    }
}
