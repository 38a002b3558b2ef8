/*
 * Wraps a COM CAM program object created from its Guid. Its members show or hide it, add or insert
 * operations, read it from a file, and write output or XML. Every call is forwarded to the COM
 * object, which holds the program's state.
 */
namespace Eureka {
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// CamProgramClass
    ///</summary>
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [Guid("26092A1B-EDD2-40D3-BB72-569686E7B9F7")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport()]
    public class CamProgramClass : IEurekaCamProgramDisp, CamProgram {
        
        /// <summary>
        /// The bool result is the native return value, kept as-is by PreserveSig.
        /// </summary>
        [DispId(6)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool WriteOutputFile();
        
        /// <summary>
        /// Show returns an int, while Hide returns nothing, so only showing gives the caller a
        /// status back.
        /// </summary>
        [DispId(7)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int Show();
        
        [DispId(8)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Hide();
        
        /// <summary>
        /// Name is marshalled as a BSTR, and the new operation comes back as a CamOperation
        /// interface wrapper.
        /// </summary>
        [DispId(9)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern CamOperation AddOperation([MarshalAs(UnmanagedType.BStr)] string Name);
        
        /// <summary>
        /// The BSTR that the COM method returns is converted into a managed string.
        /// </summary>
        [DispId(10)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string WriteXml();

        /// <summary>
        /// FilePath is passed as a BSTR. Success or failure comes back as the bool, not as an
        /// exception.
        /// </summary>
        [DispId(11)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool ReadFromFile([MarshalAs(UnmanagedType.BStr)] string FilePath);

        /// <summary>
        /// This works like AddOperation but also passes Pos as a plain int. The valid range of
        /// positions is checked by the COM side.
        /// </summary>
        [DispId(14)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern CamOperation InsertOperationAt([MarshalAs(UnmanagedType.BStr)] string Name, int Pos);
    }
}
