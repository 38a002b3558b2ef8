/*
 * Declares a COM-imported axis class with a matching get and set pair for offsets. Both members
 * pick an offset by the same two values, offsetType and OffsetNumber, so a value written by one
 * call is read by passing the same pair to the other.
 */
namespace Eureka {
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// ControllerAxisClass
    ///</summary>
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [Guid("2FC88C08-2A5A-424C-899C-8724F8D96081")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport()]
    public class ControllerAxisClass : IEurekaControllerAxisDisp, ControllerAxis {
        
        /// <summary>
        /// offsetType is marshalled as a VARIANT and OffsetNumber as a plain int. The double is
        /// returned directly under PreserveSig.
        /// </summary>
        [DispId(8)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern double GetAxisOffset([MarshalAs(UnmanagedType.Struct)] object offsetType, int OffsetNumber);
        
        /// <summary>
        /// NewValue is stored under the same offsetType and OffsetNumber pair that GetAxisOffset
        /// reads.
        /// </summary>
        [DispId(9)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void SetAxisOffset([MarshalAs(UnmanagedType.Struct)] object offsetType, int OffsetNumber, double NewValue);
    }
}
