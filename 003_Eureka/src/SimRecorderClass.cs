/*
 * Wraps a creatable COM class whose only method, Save, sends the file path as a BSTR to the COM
 * object created for the Guid.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
namespace Eureka
{
	[ClassInterface(ClassInterfaceType.None), Guid("541BCBF8-2FFD-493E-A83E-D44B2289ECF5"), ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate)]
	public class SimRecorderClass : IEurekaSimRecorderDisp, SimRecorder
	{
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(3)]
		extern public virtual bool Save([MarshalAs(UnmanagedType.BStr)] string FilePath);
	}
}
