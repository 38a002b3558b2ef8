/*
 * Wraps a COM object for one CAM operation, created through the CLSID in its Guid attribute. Every
 * member is an extern runtime call, so managed code only marshals arguments and results. Calls
 * that return Parameters or CamOperation hand back further COM wrappers. Any state between calls
 * lives in the COM object.
 */
namespace Eureka {
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// CamOperationClass
    ///</summary>
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [Guid("F7A0B77A-C060-41A6-B3D1-6FA70FC2A4CE")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport()]
    public class CamOperationClass : IEurekaCamOperationDisp, CamOperation {
        
        /// <summary>
        /// Both this method and GenerateOutput take no arguments. They return the native int
        /// directly because PreserveSig suppresses HRESULT-to-exception translation.
        /// </summary>
        [DispId(14)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int Edit();
        
        [DispId(15)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int GenerateOutput();
        
        /// <summary>
        /// The returned interface pointer is wrapped in a new managed object typed as CamOperation.
        /// What the COM side puts behind it is decided there.
        /// </summary>
        [DispId(16)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern CamOperation Clone();
        
        /// <summary>
        /// The int comes straight from the COM method under dispatch id 26. It is separate from the
        /// runtime's own handling of the wrapper's lifetime.
        /// </summary>
        [DispId(26)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int GetRefCount();
        
        /// <summary>
        /// actionName travels as a BSTR and Options as a COM interface pointer to a Parameters
        /// object.
        /// </summary>
        [DispId(27)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int PresetAction([MarshalAs(UnmanagedType.BStr)] string actionName, [MarshalAs(UnmanagedType.Interface)] Parameters Options);
        
        /// <summary>
        /// This count and GetSubMopParametersByIndex below both work from the same COM object.
        /// </summary>
        [DispId(32)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int GetSubMopCount();

        /// <summary>
        /// Index is passed as a plain int. Which values are accepted is decided by the COM
        /// implementation.
        /// </summary>
        [DispId(33)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Parameters GetSubMopParametersByIndex(int Index);
    }
}
