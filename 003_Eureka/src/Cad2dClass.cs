/*
 * Declares a COM-imported class identified by its Guid, whose single Edit member is carried out by
 * the COM object rather than by managed code.
 */
namespace Eureka {
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// Cad2dClass
    ///</summary>
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [Guid("BD04C5E0-9F9E-4F36-A9CC-6451F3B4DB5F")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport()]
    public class Cad2dClass : IEurekaCad2dDisp, Cad2d {
        
        /// <summary>
        /// WindowTitle is marshalled as a BSTR. Because of PreserveSig, the int is the native
        /// method's own return value and is not turned into an exception.
        /// </summary>
        [DispId(2)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int Edit([MarshalAs(UnmanagedType.BStr)] string WindowTitle, int flags);
    }
}
