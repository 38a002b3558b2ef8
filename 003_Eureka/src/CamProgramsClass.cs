/*
 * Declares a COM-imported collection of CAM programs. Lookup, single removal and removal of
 * everything are each forwarded to the COM object that owns the entries.
 */
namespace Eureka {
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// CamProgramsClass
    ///</summary>
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [Guid("26092A1D-EDD2-40D3-BB72-569686E7B9F7")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport()]
    public class CamProgramsClass : IEurekaCamProgramsDisp, CamPrograms {
        
        /// <summary>
        /// The parameter keeps the name Item. It is sent as a VARIANT, and the result is an untyped
        /// IDispatch object.
        /// </summary>
        [DispId(2)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object Item([MarshalAs(UnmanagedType.Struct)] object Item);
        
        /// <summary>
        /// Here RemoveAll has dispatch id 3 and Remove has id 4, the reverse of the order in
        /// CamOperationsClass. Late-bound callers must use these ids.
        /// </summary>
        [DispId(3)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void RemoveAll();
        
        /// <summary>
        /// The key is sent as a VARIANT, the same way as in Item.
        /// </summary>
        [DispId(4)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Remove([MarshalAs(UnmanagedType.Struct)] object Item);
    }
}
