/*
 * Wraps a creatable COM collection whose Item takes its key as a VARIANT and returns an IDispatch,
 * so callers cast the result to the interface they expect.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
namespace Eureka
{
	[Guid("F85AC9A9-D9D2-43F4-A1AD-7E6249A18B71"), ClassInterface(ClassInterfaceType.None), ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate)]
	public class TextStringsClass : IEurekaTextStringsDisp, TextStrings
	{
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(2)][return: MarshalAs(UnmanagedType.IDispatch)]
		extern public virtual object Item([MarshalAs(UnmanagedType.Struct)] object Item);
	}
}
