/*
 * Declares a COM-imported collection class. Item looks entries up, while Remove and RemoveAll
 * change the collection held by the COM object, so an earlier Item result may no longer match its
 * contents.
 */
namespace Eureka {
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    

    /// <summary>
    /// CamOperationsClass
    ///</summary>
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [Guid("BBA6776B-673E-4810-BF0D-C11ECEFE588B")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport()]
    public class CamOperationsClass : IEurekaCamOperationsDisp, CamOperations {
        
        /// <summary>
        /// The parameter keeps the name Item. It is marshalled as a VARIANT, and the returned
        /// IDispatch must be cast or late-bound by the caller.
        /// </summary>
        [DispId(2)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object Item([MarshalAs(UnmanagedType.Struct)] object Item);
        
        /// <summary>
        /// Index is also a VARIANT. Both removal calls return void, so callers get no count or
        /// status back.
        /// </summary>
        [DispId(3)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Remove([MarshalAs(UnmanagedType.Struct)] object Index);
        
        [DispId(4)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void RemoveAll();
    }
}
