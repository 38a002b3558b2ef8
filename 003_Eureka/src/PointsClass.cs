/*
 * Wraps a creatable COM point collection whose single forwarded Item call takes a VARIANT index
 * and returns the element as an IDispatch object.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace Eureka;

[Guid("D1073D7D-FC87-4544-9BD6-6CE3B91B4B54")]
[ClassInterface(ClassInterfaceType.None)]
[ComImport]
[TypeLibType(TypeLibTypeFlags.FCanCreate)]
public class PointsClass : IEurekaPointsDisp, Points {
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(2)]
    [return: MarshalAs(UnmanagedType.IDispatch)]
    public virtual extern object Item([MarshalAs(UnmanagedType.Struct)] object Index);
}
