/*
 * Declares a COM-imported, creatable tools collection with one forwarded member, Item, which takes
 * a VARIANT index and returns an untyped IDispatch object.
 */
namespace Eureka {
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    [Guid("618F7EF3-11BF-4C5B-AAAF-4363A990EF02")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport()]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class ToolsClass : IEurekaToolsDisp, Tools {
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(2)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object Item([MarshalAs(UnmanagedType.Struct)] object Index);
    }
}
