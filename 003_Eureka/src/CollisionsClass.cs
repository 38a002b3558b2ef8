/*
 * Declares a COM-imported collection of collisions whose only member is an indexed lookup
 * forwarded to the COM object.
 */
namespace Eureka {
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// CollisionsClass
    ///</summary>
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [Guid("19975823-CB70-4176-B690-B021C0C82169")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport()]
    public class CollisionsClass : IEurekaCollisionsDisp, Collisions {
        
        /// <summary>
        /// Index is marshalled as a VARIANT, and the entry comes back as an IDispatch object that
        /// the caller must cast.
        /// </summary>
        [DispId(2)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object Item([MarshalAs(UnmanagedType.Struct)] object Index);
    }
}
