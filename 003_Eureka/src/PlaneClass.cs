/*
 * Wraps a creatable COM plane object that is built from three points and moved by a transform,
 * with both calls forwarded to the server.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace Eureka;

[ClassInterface(ClassInterfaceType.None)]
[Guid("63DF3E8D-6B84-471F-A23D-56A57BE8A22A")]
[ComImport]
[TypeLibType(TypeLibTypeFlags.FCanCreate)]
public class PlaneClass : IEurekaPlaneDisp, Plane {
    /// <summary>
    /// The points are untyped IDispatch objects, so their type is checked by the server, not the
    /// compiler.
    /// </summary>
    [DispId(3)]
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern bool CreateBy3Points([MarshalAs(UnmanagedType.IDispatch)] object p1, [MarshalAs(UnmanagedType.IDispatch)] object p2, [MarshalAs(UnmanagedType.IDispatch)] object p3);

    [DispId(4)]
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern void Transform([MarshalAs(UnmanagedType.IDispatch)] object T);
}
