/*
 * Declares a COM-imported, creatable collection of tool paths, whose members forward to the COM
 * object through their DispIds. Paths enter through Add and are looked up or taken out by a
 * VARIANT key.
 */
namespace Eureka {
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    [Guid("0B6A0DD7-98B3-47C4-91B5-2BDD1BD8FE5D")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport()]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class ToolpathsClass : IEurekaToolPathsDisp, Toolpaths {
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(2)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object Item([MarshalAs(UnmanagedType.Struct)] object Item);
        
        /// <summary>
        /// The key is a VARIANT, and the removed entry is returned as an untyped IDispatch object
        /// rather than discarded.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(3)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object Remove([MarshalAs(UnmanagedType.Struct)] object Item);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(4)]
        public virtual extern void Add([MarshalAs(UnmanagedType.IDispatch)] object Path);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(5)]
        public virtual extern void RemoveAll();
    }
}
