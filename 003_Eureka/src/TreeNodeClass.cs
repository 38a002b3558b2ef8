/*
 * Declares a COM-imported tree node class with runtime-supplied extern members that forward to the
 * COM object by DispId. Its members set a pose, query child nodes by an int type, and set axis
 * values (home position, limits and offset), each passed as a single double.
 */
namespace Eureka {
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    [Guid("3DAFA05D-833F-4065-A62B-EA7B1878DFB2")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport()]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class TreeNodeClass : IEurekaTreeNodeDisp, TreeNode {
        
        /// <summary>
        /// NewPose is marshaled as an IDispatch pointer, so a pose object rather than raw numbers
        /// is expected.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(11)]
        public virtual extern void SetPoseNoUpdate([MarshalAs(UnmanagedType.IDispatch)] object NewPose);
        
        /// <summary>
        /// Type is a plain int, and the matches come back as a typed TreeNodes interface instead of
        /// an untyped object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(12)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern TreeNodes GetNodesByType(int Type);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(13)]
        public virtual extern void SetAxisHomePosition(double HomePos);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(14)]
        public virtual extern void SetAxisLowerLimit(double Min);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(15)]
        public virtual extern void SetAxisUpperLimit(double Max);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(17)]
        public virtual extern void SetAxisOffset(double Offset);
    }
}
