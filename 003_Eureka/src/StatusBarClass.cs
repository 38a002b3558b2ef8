/*
 * Wraps a creatable COM status bar whose SetProgress forwards four ints, Pos, Range, bkColor and
 * barColor, to the COM object created for the Guid.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
namespace Eureka
{
	[ClassInterface(ClassInterfaceType.None), ComImport, Guid("76504E12-1E9A-4FA7-A20A-0B9E5B657D04"), TypeLibType(TypeLibTypeFlags.FCanCreate)]
	public class StatusBarClass : IEurekaStatusBarDisp, StatusBar
	{
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(2)]
		extern public virtual void SetProgress(int Pos, int Range, int bkColor, int barColor);
	}
}
