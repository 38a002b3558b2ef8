/*
 * Wraps a creatable COM class; Load has no managed body and is dispatched to the COM object
 * created for the Guid below.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
namespace Eureka
{
	[TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("B2193474-DE96-49A8-87B5-2A9EE12E951C"), ComImport, ClassInterface(ClassInterfaceType.None)]
	public class SetupClass : IEurekaSetupDisp, Setup
	{
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(4)]
		extern public virtual bool Load();
	}
}
