/*
 * Declares a COM-imported class whose CLSID is given by its Guid attribute, so constructing it
 * with new asks COM to create that object. Its one member is forwarded by the runtime to the COM
 * implementation.
 */
namespace Eureka {
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// BreakpointsClass
    ///</summary>
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [Guid("F85F350D-AB66-498C-BC86-E4562C4295E7")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport()]
    public class BreakpointsClass : IEurekaBreakpointsDisp, Breakpoints {
        
        /// <summary>
        /// Index is marshalled as a VARIANT, so whatever the caller boxes is handed to the COM side
        /// unchanged. The result comes back as a raw IDispatch object that callers must cast or
        /// late-bind.
        /// </summary>
        [DispId(2)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object Item([MarshalAs(UnmanagedType.Struct)] object Index);
    }
}
