/*
 * Declares managed wrappers for COM classes of the Eureka program: a toolbar, a collection of
 * toolbars, a tool, a tool library and a tool node. No method has a managed body. The runtime
 * forwards each extern member to the COM object created from its class's Guid, so all state lives
 * on the native side. ToolLibraryClass hands out tools through the Tool interface that ToolClass
 * implements. ToolClass in turn hands out ToolOffset interfaces, while ToolBarsClass returns its
 * toolbars as untyped IDispatch objects.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace Eureka
{
	/// <summary>
	/// The Guid is the class id the runtime uses to create the COM object when this class is
	/// constructed with new. ComImport marks the type as defined by the COM server.
	/// ClassInterfaceType.None means no extra class interface is generated, so callers reach the
	/// members only through the listed interfaces.
	/// </summary>
	[Guid("BECB91FA-0AEF-425F-946E-6B3AA67E420E")]
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[ClassInterface(ClassInterfaceType.None)]
	public class ToolBarClass : IEurekaToolBarDisp, ToolBar
	{
		/// <summary>
		/// Each DispId must equal the dispatch id the server gives that member; a wrong value sends
		/// late-bound calls to a different member. The bool result is whatever the server reports
		/// for the add.
		/// </summary>
		[DispId(3)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		public virtual extern bool AddButton(int CommandID, [MarshalAs(UnmanagedType.BStr)] string ButtonImageFile);

		[DispId(4)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		public virtual extern void RemoveAllButtons();

		/// <summary>
		/// Returns an int from the server, unlike AddButton, AddButtonToGroup and AddButton2, which
		/// return bool.
		/// </summary>
		[DispId(5)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		public virtual extern int AddGroup(int CommandID, [MarshalAs(UnmanagedType.BStr)] string ButtonImageFile);

		[DispId(6)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		public virtual extern bool AddButtonToGroup(int GroupID, int CommandID, [MarshalAs(UnmanagedType.BStr)] string ButtonImageFile);

		[DispId(7)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		public virtual extern void AddSeparator();

		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		[DispId(8)]
		public virtual extern bool RemoveCommand(int CommandID);

		/// <summary>
		/// Takes two image paths, both passed as BSTRs, where AddButton takes only one.
		/// </summary>
		[DispId(9)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		public virtual extern bool AddButton2(int CommandID, [MarshalAs(UnmanagedType.BStr)] string NormalImageFile, [MarshalAs(UnmanagedType.BStr)] string PressedImageFile);

		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		[DispId(10)]
		public virtual extern bool SetButtonImage(int CommandID, [MarshalAs(UnmanagedType.BStr)] string ButtonImageFile);
	}

	[ClassInterface(ClassInterfaceType.None)]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[Guid("618F7EE2-11BF-4C5B-AAAF-4363A990EF02")]
	[ComImport]
	public class ToolBarsClass : IEurekaToolbars, ToolBars
	{
		/// <summary>
		/// Index is marshalled as a VARIANT, so its type is checked only by the server. The result
		/// arrives as an IDispatch object, which the caller must cast or call late-bound.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		[DispId(2)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		public virtual extern object Item([MarshalAs(UnmanagedType.Struct)] object Index);

		/// <summary>
		/// The new toolbar is likewise returned as an untyped IDispatch object rather than as a
		/// ToolBar.
		/// </summary>
		[DispId(3)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		public virtual extern object Add([MarshalAs(UnmanagedType.BStr)] string Name);
	}

	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[Guid("B671FA6E-8038-49EB-B93D-4761BBBD0B5C")]
	[ClassInterface(ClassInterfaceType.None)]
	public class ToolClass : IEurekaToolDisp, Tool
	{
		/// <summary>
		/// Name crosses as a BSTR and Value as a VARIANT, so a wrong value type is caught only by
		/// the COM server, not by the compiler.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		[DispId(18)]
		public virtual extern void SetUserParamValue([MarshalAs(UnmanagedType.BStr)] string Name, [MarshalAs(UnmanagedType.Struct)] object Value);

		[DispId(19)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object GetUserParamValue([MarshalAs(UnmanagedType.BStr)] string Name);

		[DispId(20)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		public virtual extern void SetCuttingParamValue([MarshalAs(UnmanagedType.BStr)] string Name, [MarshalAs(UnmanagedType.Struct)] object Value);

		/// <summary>
		/// The value comes back as a VARIANT, so the caller must cast it to the type the server
		/// stored.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		[return: MarshalAs(UnmanagedType.Struct)]
		[DispId(21)]
		public virtual extern object GetCuttingParamValue([MarshalAs(UnmanagedType.BStr)] string Name);

		[DispId(22)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		public virtual extern int GetCutterCount();

		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		[DispId(23)]
		public virtual extern int GetHolderCount();

		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		[DispId(24)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string GetCutterName(int Index);

		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		[DispId(25)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string GetHolderName(int Index);

		/// <summary>
		/// Returns the offset as a COM interface pointer, marshalled as Interface rather than
		/// IDispatch.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		[return: MarshalAs(UnmanagedType.Interface)]
		[DispId(26)]
		public virtual extern ToolOffset GetToolOffset(int OffsetNumber);
	}

	[Guid("D2EA0658-78FC-479C-BB9B-75DEF177BAFB")]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[ClassInterface(ClassInterfaceType.None)]
	[ComImport]
	public class ToolLibraryClass : IEurekaToolLibraryDisp, ToolLibrary
	{
		/// <summary>
		/// FileType is marked Optional. When a C# caller leaves it out, Type.Missing is passed,
		/// which reaches the server as a missing-parameter VARIANT.
		/// </summary>
		[DispId(3)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		public virtual extern bool ReadFromFile([MarshalAs(UnmanagedType.BStr)] string Path, [MarshalAs(UnmanagedType.Struct)] [Optional] object FileType);

		/// <summary>
		/// ToolCode is a VARIANT. The returned Tool is the interface ToolClass implements, so its
		/// user and cutting parameters can be read through it.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		[DispId(4)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern Tool GetTool([MarshalAs(UnmanagedType.Struct)] object ToolCode);

		[DispId(5)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		public virtual extern bool ReadXml([MarshalAs(UnmanagedType.BStr)] string Xml);

		[DispId(6)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		public virtual extern void RemoveAllTools();

		[DispId(7)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		public virtual extern bool WriteToFile([MarshalAs(UnmanagedType.BStr)] string Path);

		/// <summary>
		/// Only FullType is required. Code and AdditionalXml follow the same Optional rule as
		/// FileType in ReadFromFile.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		[return: MarshalAs(UnmanagedType.Interface)]
		[DispId(8)]
		public virtual extern Tool AddTool([MarshalAs(UnmanagedType.Struct)] object FullType, [MarshalAs(UnmanagedType.Struct)] [Optional] object Code, [MarshalAs(UnmanagedType.Struct)] [Optional] object AdditionalXml);

		[DispId(9)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		public virtual extern bool ImportFromFile([MarshalAs(UnmanagedType.BStr)] string Path, [MarshalAs(UnmanagedType.Struct)] [Optional] object FileType);

		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		[DispId(10)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string SelectTool();

		[DispId(11)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		public virtual extern bool RemoveTool([MarshalAs(UnmanagedType.Struct)] object ToolCode);

		/// <summary>
		/// Options crosses as a Parameters interface pointer, and Type as a plain int whose meaning
		/// is set by the server.
		/// </summary>
		[DispId(12)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		public virtual extern bool SetDatabasePath([MarshalAs(UnmanagedType.BStr)] string Path, int Type, [MarshalAs(UnmanagedType.Interface)] Parameters Options);

		[DispId(13)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		public virtual extern bool ImportFromDatabase([MarshalAs(UnmanagedType.BStr)] string Path, int Type, [MarshalAs(UnmanagedType.Interface)] Parameters Options);

		[DispId(14)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string GetDatabasePath();

		[DispId(15)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		public virtual extern int ImportToolFromTMS([MarshalAs(UnmanagedType.BStr)] string ToolCode, [MarshalAs(UnmanagedType.BStr)] string TMSName, [MarshalAs(UnmanagedType.Interface)] Parameters Options);
	}

	[Guid("A0B719AF-FB37-434A-8445-89A63779CC3F")]
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[ClassInterface(ClassInterfaceType.None)]
	public class ToolNodeClass : IEurekaToolNodeDisp, ToolNode
	{
		/// <summary>
		/// Takes the three rotations in x, y, z order.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		[DispId(6)]
		public virtual extern void SetMountingTool(double rx, double ry, double rz);

		/// <summary>
		/// Takes the same three doubles in z, y, x order, the reverse of SetMountingTool. All three
		/// are doubles, so swapping the two call forms compiles but gives a different orientation.
		/// </summary>
		[DispId(7)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		public virtual extern void SetMountingToolOrientationZYX(double rz, double ry, double rx);
	}
}
