/*
 * Declares a COM-imported circle class whose one member builds the circle from three points on the
 * COM side.
 */
namespace Eureka {
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// Circle3dClass
    ///</summary>
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [Guid("BD3F6EC8-5E10-4166-85CC-B4134980ECEB")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport()]
    public class Circle3dClass : IEurekaCircle3dDisp, Circle3d {
        
        /// <summary>
        /// p1, p2 and p3 are passed as IDispatch pointers, so each must be a COM-visible object.
        /// The bool reports whether creation succeeded and is returned as-is under PreserveSig.
        /// </summary>
        [DispId(4)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool CreateBy3Points([MarshalAs(UnmanagedType.IDispatch)] object p1, [MarshalAs(UnmanagedType.IDispatch)] object p2, [MarshalAs(UnmanagedType.IDispatch)] object p3);
    }
}
