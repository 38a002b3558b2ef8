/*
 * Wraps a creatable COM simulation object, and each method forwards to the COM object created for
 * the Guid. Start, Restart and QuickCheck take their mode, async and flag settings as optional
 * VARIANTs. Callers may therefore omit them, and the COM side decides how missing values are
 * handled. Snapshots are created and restored by name, and each call returns its success as a
 * bool.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
namespace Eureka
{
	[TypeLibType(TypeLibTypeFlags.FCanCreate), ComImport, ClassInterface(ClassInterfaceType.None), Guid("50758C33-357C-4C96-B2AE-5FE69710F4C8")]
	public class SimulationClass : IEurekaSimulationDisp, Simulation
	{
		/// <summary>
		/// All three arguments are optional VARIANTs. Leaving out mode while still passing async
		/// means passing Type.Missing explicitly or using named arguments.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(1)]
		extern public virtual void Start([MarshalAs(UnmanagedType.Struct), Optional] object mode, [MarshalAs(UnmanagedType.Struct), Optional] object async, [MarshalAs(UnmanagedType.Struct), Optional] object options_flags);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(2)]
		extern public virtual void Terminate();
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(3)]
		extern public virtual void Suspend();
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(4)]
		extern public virtual void Restart([MarshalAs(UnmanagedType.Struct), Optional] object async);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(10)]
		extern public virtual bool CreateSimulationSnapShot([MarshalAs(UnmanagedType.BStr)] string SnapshotName);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(11)]
		extern public virtual bool RestoreSimulationSnapShot([MarshalAs(UnmanagedType.BStr)] string SnapshotName);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(13)]
		extern public virtual void QuickCheck([MarshalAs(UnmanagedType.Struct), Optional] object async, [MarshalAs(UnmanagedType.Struct), Optional] object options_flags);
		/// <summary>
		/// Takes five positional arguments: a controller index, a file name as a BSTR, a line
		/// index, a bool and a play-list item number. All are passed by value.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(14)]
		extern public virtual void RestartSimulationFrom(int ControllerIndex, [MarshalAs(UnmanagedType.BStr)] string FileName, int LineIndex, bool UpdateStock, int PlayListItem);
		/// <summary>
		/// Returns a double for one controller index. Its range and the meaning of an invalid index
		/// are set by the COM side.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(15)]
		extern public virtual double GetChannelProgress(int ControllerIndex);
	}
}
