/*
 * Declares a COM-imported collection of controller axes. Lookup is its only member and is
 * performed by the COM object.
 */
namespace Eureka {
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// ControllerAxesClass
    ///</summary>
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [Guid("9BFF3DD8-B55A-4CB7-9C89-A5337B3AA4FA")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport()]
    public class ControllerAxesClass : IEurekaControllerAxesDisp, ControllerAxes {
        
        /// <summary>
        /// Index becomes a VARIANT, so the COM side decides which key types it accepts. The
        /// returned IDispatch needs a cast or late binding.
        /// </summary>
        [DispId(2)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object Item([MarshalAs(UnmanagedType.Struct)] object Index);
    }
}
