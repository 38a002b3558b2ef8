/*
 * Wraps a creatable COM class: constructing it asks COM for the object registered under the Guid
 * below, and FitOnFace runs inside that object, not in managed code.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
namespace Eureka
{
	[Guid("63DF3E8C-6C87-471F-A23D-56A57BE8A22A"), ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate), ComImport]
	public class RectangularGridClass : IEurekaRectangularGridDisp, RectangularGrid
	{
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(5)]
		extern public virtual bool FitOnFace([MarshalAs(UnmanagedType.IDispatch)] object face);
	}
}
