/*
 * Declares a COM-imported, creatable node collection whose only member, Item, takes a VARIANT
 * index and returns the node as an untyped IDispatch object.
 */
namespace Eureka {
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    [Guid("C69E8DAC-B0C4-4D87-B8C5-C322E1DA6177")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport()]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class TreeNodesClass : IEurekaTreeNodesDisp, TreeNodes {
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(2)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object Item([MarshalAs(UnmanagedType.Struct)] object Index);
    }
}
