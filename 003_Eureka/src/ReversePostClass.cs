/*
 * Wraps a creatable COM class whose only method, Save, has no managed body, so each call goes to
 * the COM object created for this Guid.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
namespace Eureka
{
	[ComImport, ClassInterface(ClassInterfaceType.None), Guid("F7A0B799-C062-41A6-B3D1-6FA70FC2A4CE"), TypeLibType(TypeLibTypeFlags.FCanCreate)]
	public class ReversePostClass : IEurekaReversePostDisp, ReversePost
	{
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(3)]
		extern public virtual bool Save([MarshalAs(UnmanagedType.BStr)] string Path);
	}
}
