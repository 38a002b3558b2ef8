/*
 * Wraps a creatable COM collection class whose three methods all forward to the COM object created
 * for the Guid. Item and Add return plain IDispatch references, which the caller must cast to a
 * concrete interface.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
namespace Eureka
{
	[ComImport, Guid("B2193475-DE96-49A8-87B5-2A9EE12E951C"), TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None)]
	public class SetupsClass : IEurekaSetupsDisp, Setups
	{
		/// <summary>
		/// Index is marshaled as a VARIANT, so which key types are accepted is decided by the COM
		/// side, not by this signature.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(2)][return: MarshalAs(UnmanagedType.IDispatch)]
		extern public virtual object Item([MarshalAs(UnmanagedType.Struct)] object Index);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(3)]
		extern public virtual void RemoveAll();
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(4)][return: MarshalAs(UnmanagedType.IDispatch)]
		extern public virtual object Add([MarshalAs(UnmanagedType.BStr)] string Name);
	}
}
