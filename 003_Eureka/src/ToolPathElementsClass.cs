/*
 * Declares a COM-imported collection of tool path elements, created through its CLSID, whose
 * methods are runtime-supplied stubs forwarding to the COM object. Elements are read through Item,
 * grown with Add or AppendElements, and trimmed with the Remove methods.
 */
namespace Eureka {
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    [Guid("19975913-CB70-4176-B690-B021C0C82169")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport()]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class ToolPathElementsClass : IEurekaToolPathElementsDisp, ToolPathElements {
        
        /// <summary>
        /// Index crosses as a VARIANT, while RemoveAt takes a plain int. The element comes back as
        /// an untyped IDispatch object that the caller casts.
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
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(7)]
        public virtual extern void RemoveAt(int Index);
        
        /// <summary>
        /// Elements is marshaled as IDispatch, so a whole collection object can be passed and
        /// appended in one call instead of adding items one by one.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(8)]
        public virtual extern void AppendElements([MarshalAs(UnmanagedType.IDispatch)] object Elements);
    }
}
