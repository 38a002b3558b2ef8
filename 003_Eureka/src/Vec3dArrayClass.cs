/*
 * Declares a COM-imported, creatable array of 3D vectors whose members forward to the COM object
 * through their DispIds. Entries are added as IDispatch objects, read through Item, and removed
 * from either end, at an index, or all at once.
 */
namespace Eureka {
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    [Guid("C82A1596-93BF-4419-B5DF-C673D1052F2B")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport()]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class Vec3dArrayClass : IEurekaVec3dArrayDisp, Vec3dArray {
        
        /// <summary>
        /// Index crosses as a VARIANT, and the entry comes back as an untyped IDispatch object that
        /// the caller casts.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(2)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object Item([MarshalAs(UnmanagedType.Struct)] object Index);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(3)]
        public virtual extern void RemoveAll();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(4)]
        public virtual extern void Add([MarshalAs(UnmanagedType.IDispatch)] object newElement);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(5)]
        public virtual extern void RemoveLast();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(6)]
        public virtual extern void RemoveFirst();
        
        /// <summary>
        /// Unlike Item, the index here is a plain int rather than a VARIANT.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(7)]
        public virtual extern void RemoveAt(int Index);
    }
}
