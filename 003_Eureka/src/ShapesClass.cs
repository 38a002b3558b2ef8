/*
 * Wraps a creatable COM shape collection, and every method forwards to the COM object created for
 * the Guid. Item returns an untyped IDispatch that the caller must cast. FilterByName returns a
 * Shapes interface instead, so the filtered result needs no cast.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
namespace Eureka
{
	[ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None), Guid("618F7D04-11BF-4C5B-AAAF-4363A990EF02")]
	public class ShapesClass : IEurekaShapesDisp, Shapes
	{
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(2)][return: MarshalAs(UnmanagedType.IDispatch)]
		extern public virtual object Item([MarshalAs(UnmanagedType.Struct)] object Index);
		/// <summary>
		/// Takes the same argument types as ShapeClass.AttachToNode and AttachToNodeAndSetPose, but
		/// is called on the collection object rather than on a single shape.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(3)]
		extern public virtual void AttachToNode([MarshalAs(UnmanagedType.IDispatch)] object pNode, bool bLocal);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(4)][return: MarshalAs(UnmanagedType.Interface)]
		extern public virtual Shapes FilterByName([MarshalAs(UnmanagedType.BStr)] string ShapeName);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(5)]
		extern public virtual void AttachToNodeAndSetPose([MarshalAs(UnmanagedType.IDispatch)] object pNode, [MarshalAs(UnmanagedType.IDispatch)] object pPose);
	}
}
