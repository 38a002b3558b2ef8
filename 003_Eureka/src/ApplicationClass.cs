/*
 * Exposes a COM application object to .NET as a creatable runtime-callable wrapper, with no
 * managed logic or state of its own. Every method is an extern that the runtime forwards to the
 * COM object, found by its dispatch id. Strings travel as BSTRs, loosely typed arguments and
 * results as VARIANTs, and objects such as Project, ToolPath, Shape or Parameters come back as
 * interface wrappers. Some calls take what others return, such as a Parameters from
 * CreateParameters passed into GetToolpathEx, GetVertexEx or TransformShape. Events from the
 * source interface reach .NET handlers through the event members at the end.
 */
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace Eureka
{
	/// <summary>
	/// The Guid is the class id: with ComImport, `new ApplicationClass()` asks COM to create this
	/// class instead of running managed code, and FCanCreate marks it creatable. ClassInterface
	/// None means no generated class interface, so each extern member is bound to the matching
	/// member of an implemented interface, and the events to IEurekaApplicationEvents_Event.
	/// </summary>
	[Guid("1F08B952-DD18-4DB2-B00B-5438775CA49B")]
	[ComSourceInterfaces(typeof(IEurekaApplicationEvents))]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[ClassInterface(ClassInterfaceType.None)]
	[ComImport]
	[DefaultMember("_Name")]
	public class ApplicationClass : IEurekaApplicationDisp, Application, IEurekaApplicationEvents_Event
	{
		/// <summary>
		/// PreserveSig, on every method here, keeps each signature exactly as declared, so the int
		/// comes back as given. Changing a return type, parameter type or parameter order changes
		/// the binary call and breaks the binding.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(43)]
		[PreserveSig]
		public virtual extern int SetClientId([MarshalAs(UnmanagedType.BStr)] string ID);

		/// <summary>
		/// Both flags are plain bools and use the default COM marshaling, VARIANT_BOOL. The result
		/// is wrapped as a Project interface, or is null if the server returns no interface.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Interface)]
		[PreserveSig]
		[DispId(44)]
		public virtual extern Project OpenProject([MarshalAs(UnmanagedType.BStr)] string szFullPathName, bool bLoadMainProgram, bool bLoadShapes);

		/// <summary>
		/// Takes no arguments and returns a Project wrapper, or null for a null interface pointer,
		/// so callers must check before use.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Interface)]
		[PreserveSig]
		[DispId(45)]
		public virtual extern Project ActiveProject();

		/// <summary>
		/// A void call, so nothing in the signature reports whether the server acted on it.
		/// ScheduleQuit, DispId 103, is a separate member.
		/// </summary>
		[PreserveSig]
		[DispId(46)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void Quit();

		/// <summary>
		/// The module id goes across as a BSTR. The int result is not interpreted on the managed
		/// side.
		/// </summary>
		[DispId(47)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		public virtual extern int TestEurekaModule([MarshalAs(UnmanagedType.BStr)] string szModuleID);

		/// <summary>
		/// ShowControllerStatusBar, ShowJogBar and ShowMdiBar share this (int, bool) shape.
		/// ControllerIndex is passed without any managed range check.
		/// </summary>
		[PreserveSig]
		[DispId(48)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void ShowProgramBar(int ControllerIndex, bool bNewValue);

		[PreserveSig]
		[DispId(49)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void ShowControllerStatusBar(int ControllerIndex, bool bNewValue);

		/// <summary>
		/// Has no arguments and no result, so the call can only signal failure through the interop
		/// layer.
		/// </summary>
		[DispId(50)]
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void Refresh();

		/// <summary>
		/// Same first three parameters as OpenProject plus one more BSTR, but a different DispId
		/// (51 against 44). Each is a separate server entry, not an overload.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(51)]
		[return: MarshalAs(UnmanagedType.Interface)]
		[PreserveSig]
		public virtual extern Project OpenProjectEx([MarshalAs(UnmanagedType.BStr)] string szFullPathName, bool bLoadMainProgram, bool bLoadShapes, [MarshalAs(UnmanagedType.BStr)] string szFullPathForceController);

		/// <summary>
		/// The int result has the same type as the CommandID parameters of AddMenuItem,
		/// InsertMenuItemAtPos and RemoveCommandFromAllMenus, and as the result of CommandIDByName.
		/// </summary>
		[DispId(52)]
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern int AddCommand([MarshalAs(UnmanagedType.BStr)] string CommandName, [MarshalAs(UnmanagedType.BStr)] string StatusMessage, [MarshalAs(UnmanagedType.BStr)] string ToolTipText);

		/// <summary>
		/// Returns a BSTR as string. The menu handle parameters elsewhere in this class are
		/// VARIANTs typed as object.
		/// </summary>
		[PreserveSig]
		[DispId(53)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string AddMenu([MarshalAs(UnmanagedType.BStr)] string MenuName);

		/// <summary>
		/// MarshalAs Struct sends MenuHandle as a VARIANT, so any boxed managed value is accepted
		/// and a null reference becomes an empty VARIANT. The bool result comes back as
		/// VARIANT_BOOL.
		/// </summary>
		[PreserveSig]
		[DispId(54)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern bool AddMenuItem([MarshalAs(UnmanagedType.Struct)] object MenuHandle, [MarshalAs(UnmanagedType.BStr)] string ItemName, int CommandID);

		/// <summary>
		/// The VARIANT result arrives as the managed type that matches its variant type, or null
		/// when empty. Callers must test it before casting.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		[return: MarshalAs(UnmanagedType.Struct)]
		[DispId(55)]
		public virtual extern object BrowseForFile(bool bSave, [MarshalAs(UnmanagedType.BStr)] string Filters, int FilterIndex, [MarshalAs(UnmanagedType.BStr)] string InitialDirectory, int flags);

		/// <summary>
		/// Differs from BrowseForFile by an extra regSection BSTR and a DefaultFilterIndex in place
		/// of FilterIndex. Its DispId is 56 against 55.
		/// </summary>
		[PreserveSig]
		[DispId(56)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object BrowseForFile2(bool bSave, [MarshalAs(UnmanagedType.BStr)] string Filters, [MarshalAs(UnmanagedType.BStr)] string regSection, int DefaultFilterIndex, [MarshalAs(UnmanagedType.BStr)] string DefaultDirectory, int flags);

		/// <summary>
		/// The result is a VARIANT, so its managed type depends on what the server puts in it.
		/// </summary>
		[DispId(57)]
		[PreserveSig]
		[return: MarshalAs(UnmanagedType.Struct)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern object GetMenuID([MarshalAs(UnmanagedType.BStr)] string MenuName);

		/// <summary>
		/// The parameter named command and the returned interface type command share one name. In
		/// this signature the parameter is a VARIANT and the result an interface wrapper.
		/// </summary>
		[DispId(58)]
		[PreserveSig]
		[return: MarshalAs(UnmanagedType.Interface)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern command GetCommand([MarshalAs(UnmanagedType.Struct)] object command);

		/// <summary>
		/// Each string is marshaled as a BSTR, and a null managed string becomes a null BSTR. The
		/// returned BSTR is converted into a new managed string.
		/// </summary>
		[DispId(59)]
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string GetProfileString(int profile, [MarshalAs(UnmanagedType.BStr)] string section, [MarshalAs(UnmanagedType.BStr)] string regentry, [MarshalAs(UnmanagedType.BStr)] string defvalue);

		/// <summary>
		/// Shares the first three parameters with GetProfileString. The bool result is the only
		/// success signal the signature gives.
		/// </summary>
		[PreserveSig]
		[DispId(60)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern bool SetProfileString(int profile, [MarshalAs(UnmanagedType.BStr)] string section, [MarshalAs(UnmanagedType.BStr)] string regentry, [MarshalAs(UnmanagedType.BStr)] string NewValue);

		/// <summary>
		/// A null returned BSTR becomes a null string, so callers should not assume a non-empty
		/// path.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.BStr)]
		[DispId(61)]
		[PreserveSig]
		public virtual extern string BrowseForFolder([MarshalAs(UnmanagedType.BStr)] string InitialFolder, [MarshalAs(UnmanagedType.BStr)] string Title);

		/// <summary>
		/// The bLoop flag travels as VARIANT_BOOL, and the bool result is not checked on the
		/// managed side.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(62)]
		[PreserveSig]
		public virtual extern bool PlaySound([MarshalAs(UnmanagedType.BStr)] string pszSoundFile, bool bLoop);

		/// <summary>
		/// Returns an int of the same type used for command ids elsewhere in this class. No managed
		/// lookup happens.
		/// </summary>
		[PreserveSig]
		[DispId(63)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern int CommandIDByName([MarshalAs(UnmanagedType.BStr)] string CommandName);

		/// <summary>
		/// MarshalAs IDispatch returns a late-bound object. C# callers must use dynamic or
		/// reflection to call it, since no interface type is known here.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		[PreserveSig]
		[DispId(64)]
		public virtual extern object CreateObject([MarshalAs(UnmanagedType.Struct)] object objName);

		/// <summary>
		/// Takes an int of the same type as AddCommand's result.
		/// </summary>
		[DispId(65)]
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void RemoveCommandFromAllMenus(int CommandID);

		/// <summary>
		/// The bByCommand flag sits beside the int Item, and the server decides how Item is read.
		/// The managed side passes both unchanged.
		/// </summary>
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(66)]
		public virtual extern void RemoveMenu([MarshalAs(UnmanagedType.Struct)] object MenuHandle, bool bByCommand, int Item);

		/// <summary>
		/// Has no arguments. It and RemoveAllToolBars, DispId 69, are separate bulk calls.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(67)]
		[PreserveSig]
		public virtual extern void RemoveAllMenus();

		/// <summary>
		/// The toolbar name is sent as a VARIANT, while AddToolbar takes a BSTR and returns a
		/// ToolBar wrapper.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(68)]
		[PreserveSig]
		public virtual extern void RemoveToolBar([MarshalAs(UnmanagedType.Struct)] object toolbarName);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(69)]
		[PreserveSig]
		public virtual extern void RemoveAllToolBars();

		/// <summary>
		/// Has the same (int ControllerIndex, bool bNewValue) shape as ShowProgramBar.
		/// </summary>
		[DispId(71)]
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void ShowJogBar(int ControllerIndex, bool bNewValue);

		[DispId(72)]
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void ShowMdiBar(int ControllerIndex, bool bNewValue);

		/// <summary>
		/// ShapeID is sent as a BSTR, and the void result reports nothing back.
		/// </summary>
		[DispId(73)]
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void OpenAssembleDialog([MarshalAs(UnmanagedType.BStr)] string ShapeID);

		/// <summary>
		/// The command travels as a VARIANT, so an int id or a string can be boxed into it.
		/// ExecuteCommandEx adds async and flags arguments.
		/// </summary>
		[DispId(74)]
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void ExecuteCommand([MarshalAs(UnmanagedType.Struct)] object command);

		/// <summary>
		/// A factory with no arguments. The returned wrapper refers to a COM object owned by the
		/// server.
		/// </summary>
		[PreserveSig]
		[DispId(76)]
		[return: MarshalAs(UnmanagedType.Interface)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern Toolpaths CreateToolpaths();

		/// <summary>
		/// RefNode is Optional. When C# callers omit it, they pass Type.Missing, which COM receives
		/// as a "parameter not found" VARIANT.
		/// </summary>
		[DispId(77)]
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern ToolPath CreateToolpath([Optional][MarshalAs(UnmanagedType.Struct)] object RefNode);

		/// <summary>
		/// A factory with no arguments returning an EurekaTransformation wrapper.
		/// </summary>
		[DispId(78)]
		[PreserveSig]
		[return: MarshalAs(UnmanagedType.Interface)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern EurekaTransformation CreateTransformation();

		/// <summary>
		/// A factory returning the EurekaVec3d type that GetVertex and GetVertexEx also return.
		/// </summary>
		[DispId(79)]
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern EurekaVec3d CreateVec3d();

		/// <summary>
		/// ParentMenuHandle is sent as a VARIANT and the new entry comes back as a VARIANT, typed
		/// object.
		/// </summary>
		[DispId(80)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object AddSubMenu([MarshalAs(UnmanagedType.Struct)] object ParentMenuHandle, [MarshalAs(UnmanagedType.BStr)] string Name);

		/// <summary>
		/// The handle is a VARIANT, the same as in AddMenuItem.
		/// </summary>
		[DispId(81)]
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void AddMenuSeparator([MarshalAs(UnmanagedType.Struct)] object MenuHandle);

		/// <summary>
		/// ID is Optional and may be omitted, in which case Type.Missing is sent.
		/// </summary>
		[PreserveSig]
		[DispId(82)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern Locale GetLocale([Optional][MarshalAs(UnmanagedType.Struct)] object ID);

		/// <summary>
		/// A factory with no arguments returning a Plane wrapper.
		/// </summary>
		[PreserveSig]
		[DispId(83)]
		[return: MarshalAs(UnmanagedType.Interface)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern Plane CreatePlane();

		/// <summary>
		/// A factory returning Circle3d, the same type that GetCircleBy3Points returns.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(85)]
		[PreserveSig]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern Circle3d CreateCircle3d();

		/// <summary>
		/// Shape, Message and csys are all Optional VARIANTs in that order. Named arguments avoid
		/// confusing them with GetCircleBy3Points, which orders them Message, csys, Shape.
		/// </summary>
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Interface)]
		[DispId(86)]
		public virtual extern EurekaVec3d GetVertex([Optional][MarshalAs(UnmanagedType.Struct)] object Shape, [Optional][MarshalAs(UnmanagedType.Struct)] object Message, [Optional][MarshalAs(UnmanagedType.Struct)] object csys);

		/// <summary>
		/// Same optional triple and order as GetVertex, but the result is wrapped as the interface
		/// type face.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		[return: MarshalAs(UnmanagedType.Interface)]
		[DispId(87)]
		public virtual extern face GetFace([Optional][MarshalAs(UnmanagedType.Struct)] object Shape, [Optional][MarshalAs(UnmanagedType.Struct)] object Message, [Optional][MarshalAs(UnmanagedType.Struct)] object csys);

		/// <summary>
		/// Message is the only argument and is Optional.
		/// </summary>
		[DispId(88)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern Shape GetShape([Optional][MarshalAs(UnmanagedType.Struct)] object Message);

		/// <summary>
		/// Its Parameters result is the type that GetToolpathEx, GetVertexEx and TransformShape
		/// require.
		/// </summary>
		[DispId(89)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern Parameters CreateParameters();

		/// <summary>
		/// InitialText and Title are BSTRs and Options is an Optional VARIANT. A null result
		/// becomes a null string.
		/// </summary>
		[DispId(91)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string QueryText([MarshalAs(UnmanagedType.BStr)] string InitialText, [MarshalAs(UnmanagedType.BStr)] string Title, [Optional][MarshalAs(UnmanagedType.Struct)] object Options);

		/// <summary>
		/// Same Shape, Message, csys order as GetVertex, returning a Points wrapper.
		/// </summary>
		[DispId(93)]
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern Points GetPolyline([Optional][MarshalAs(UnmanagedType.Struct)] object Shape, [Optional][MarshalAs(UnmanagedType.Struct)] object Message, [Optional][MarshalAs(UnmanagedType.Struct)] object csys);

		/// <summary>
		/// Takes a VARIANT handle plus a BSTR name and returns a VARIANT.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Struct)]
		[PreserveSig]
		[DispId(94)]
		public virtual extern object GetSubMenuID([MarshalAs(UnmanagedType.Struct)] object MenuHandle, [MarshalAs(UnmanagedType.BStr)] string Name);

		/// <summary>
		/// All four arguments are Optional. For example, passing only Message positionally puts it
		/// in RefNode, so named arguments are needed.
		/// </summary>
		[DispId(95)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern ToolPath GetToolpath([Optional][MarshalAs(UnmanagedType.Struct)] object RefNode, [Optional][MarshalAs(UnmanagedType.Struct)] object Shape, [Optional][MarshalAs(UnmanagedType.Struct)] object Message, [Optional][MarshalAs(UnmanagedType.Struct)] object InitialDir);

		/// <summary>
		/// Params is required and comes first, followed by the same four Optional VARIANTs as
		/// GetToolpath.
		/// </summary>
		[DispId(97)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern ToolPath GetToolpathEx([MarshalAs(UnmanagedType.Interface)] Parameters Params, [Optional][MarshalAs(UnmanagedType.Struct)] object RefNode, [Optional][MarshalAs(UnmanagedType.Struct)] object Shape, [Optional][MarshalAs(UnmanagedType.Struct)] object Message, [Optional][MarshalAs(UnmanagedType.Struct)] object InitialDir);

		/// <summary>
		/// A factory with no arguments returning a RectangularGrid wrapper.
		/// </summary>
		[DispId(98)]
		[PreserveSig]
		[return: MarshalAs(UnmanagedType.Interface)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern RectangularGrid CreateRectangularGrid();

		/// <summary>
		/// Its optional order is Message, csys, Shape, unlike GetVertex, so positional calls copied
		/// from GetVertex would swap the arguments.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		[DispId(99)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern Circle3d GetCircleBy3Points([Optional][MarshalAs(UnmanagedType.Struct)] object Message, [Optional][MarshalAs(UnmanagedType.Struct)] object csys, [Optional][MarshalAs(UnmanagedType.Struct)] object Shape);

		/// <summary>
		/// A required Parameters comes first, then the same Optional triple in the same order as
		/// GetVertex.
		/// </summary>
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(100)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern EurekaVec3d GetVertexEx([MarshalAs(UnmanagedType.Interface)] Parameters Params, [Optional][MarshalAs(UnmanagedType.Struct)] object Shape, [Optional][MarshalAs(UnmanagedType.Struct)] object Message, [Optional][MarshalAs(UnmanagedType.Struct)] object csys);

		/// <summary>
		/// Recursive travels as VARIANT_BOOL, and the matches come back wrapped in a TextStrings
		/// interface.
		/// </summary>
		[PreserveSig]
		[DispId(102)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern TextStrings FindFiles([MarshalAs(UnmanagedType.BStr)] string SearchFolder, [MarshalAs(UnmanagedType.BStr)] string Filters, bool Recursive);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(103)]
		[PreserveSig]
		public virtual extern void ScheduleQuit();

		/// <summary>
		/// Extends ExecuteCommand with an async flag and an int flags value. Both pass unchanged to
		/// the server.
		/// </summary>
		[PreserveSig]
		[DispId(104)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void ExecuteCommandEx([MarshalAs(UnmanagedType.Struct)] object command, bool async, int flags);

		/// <summary>
		/// Buttons and Icon are plain ints passed without checking, and the int result is returned
		/// as given.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(107)]
		[PreserveSig]
		public virtual extern int ShowMessage([MarshalAs(UnmanagedType.BStr)] string Message, [MarshalAs(UnmanagedType.BStr)] string Title, int Buttons, int Icon, [Optional][MarshalAs(UnmanagedType.Struct)] object Options);

		/// <summary>
		/// The result is a ToolBar wrapper, but RemoveToolBar takes a VARIANT name, not this
		/// wrapper.
		/// </summary>
		[DispId(108)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Interface)]
		[PreserveSig]
		public virtual extern ToolBar AddToolbar([MarshalAs(UnmanagedType.BStr)] string Name);

		/// <summary>
		/// A factory with no arguments returning a Vec3dArray wrapper.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(110)]
		[PreserveSig]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern Vec3dArray CreateVec3dArray();

		/// <summary>
		/// A factory with no arguments returning a BSpline3d wrapper.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		[DispId(111)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern BSpline3d CreateBSpline3d();

		/// <summary>
		/// Takes a BSTR Path and a required Parameters, such as one from CreateParameters. The bool
		/// result is the only outcome reported.
		/// </summary>
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(112)]
		public virtual extern bool TransformShape([MarshalAs(UnmanagedType.BStr)] string Path, [MarshalAs(UnmanagedType.Interface)] Parameters Params);

		/// <summary>
		/// A null wrapper comes back when the server returns no interface for the UID.
		/// </summary>
		[DispId(113)]
		[PreserveSig]
		[return: MarshalAs(UnmanagedType.Interface)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern Shape GetShapeByUID([MarshalAs(UnmanagedType.BStr)] string ShapeUID);

		/// <summary>
		/// Same as AddMenuItem plus an int Position, which is passed without a range check.
		/// </summary>
		[DispId(120)]
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern bool InsertMenuItemAtPos([MarshalAs(UnmanagedType.Struct)] object MenuHandle, [MarshalAs(UnmanagedType.BStr)] string ItemName, int CommandID, int Position);

		/// <summary>
		/// Returns a VARIANT and takes a VARIANT parent handle, like AddSubMenu, plus an int
		/// Position.
		/// </summary>
		[DispId(121)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Struct)]
		[PreserveSig]
		public virtual extern object InsertSubMenuItemAtPos([MarshalAs(UnmanagedType.Struct)] object ParentMenuHandle, [MarshalAs(UnmanagedType.BStr)] string ItemName, int Position);

		/// <summary>
		/// The int index and result are passed through as given, so their meaning rests with the
		/// server.
		/// </summary>
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(124)]
		public virtual extern int GetEurekaSystemMetrics(int nIndex);

		// The events of the source interface; subscribing advises a sink on the object's connection point.
		public virtual extern event IEurekaApplicationEvents_OnConnectEventHandler OnConnect;
		/// <summary>
		/// Each delegate type must match the signature of the source interface method for its
		/// event. Changing one breaks delivery of that event.
		/// </summary>
		public virtual extern event IEurekaApplicationEvents_OnQuitEventHandler OnQuit;
		public virtual extern event IEurekaApplicationEvents_OnCommandEventHandler OnCommand;
		public virtual extern event IEurekaApplicationEvents_OnUpdateCommandUIEventHandler OnUpdateCommandUI;
		public virtual extern event IEurekaApplicationEvents_OnDisconnectEventHandler OnDisconnect;
		public virtual extern event IEurekaApplicationEvents_OnOpenProjectEventHandler OnOpenProject;
		public virtual extern event IEurekaApplicationEvents_OnCloseProjectEventHandler OnCloseProject;
		public virtual extern event IEurekaApplicationEvents_OnCollisionEventHandler OnCollision;
		public virtual extern event IEurekaApplicationEvents_OnNewProjectEventHandler OnNewProject;
		public virtual extern event IEurekaApplicationEvents_OnRestartEventHandler OnRestart;
		public virtual extern event IEurekaApplicationEvents_OnSimulationEndEventHandler OnSimulationEnd;
		public virtual extern event IEurekaApplicationEvents_OnStartMaterialRemovalEventHandler OnStartMaterialRemoval;
		public virtual extern event IEurekaApplicationEvents_OnEndMaterialRemovalEventHandler OnEndMaterialRemoval;
		public virtual extern event IEurekaApplicationEvents_OnSimulationRunningEventHandler OnSimulationRunning;
		public virtual extern event IEurekaApplicationEvents_OnECamEventEventHandler OnECamEvent;
		public virtual extern event IEurekaApplicationEvents_OnInitMenuEventHandler OnInitMenu;
		public virtual extern event IEurekaApplicationEvents_OnIdleEventHandler OnIdle;
		public virtual extern event IEurekaApplicationEvents_OnDigitizer3DEventHandler OnDigitizer3D;
		public virtual extern event IEurekaApplicationEvents_OnApplicationReadyEventHandler OnApplicationReady;
		public virtual extern event IEurekaApplicationEvents_OnSaveProjectEventHandler OnSaveProject;
		public virtual extern event IEurekaApplicationEvents_OnProgressEventHandler OnProgress;
		public virtual extern event IEurekaApplicationEvents_OnPostProcSaveEventHandler OnPostProcSave;
		public virtual extern event IEurekaApplicationEvents_OnControllerFileLoadedEventHandler OnControllerFileLoaded;
		public virtual extern event IEurekaApplicationEvents_OnUserOptionEventHandler OnUserOption;
		public virtual extern event IEurekaApplicationEvents_OnSaveBackupEventHandler OnSaveBackup;
		public virtual extern event IEurekaApplicationEvents_OnLogMessageEventHandler OnLogMessage;
		public virtual extern event IEurekaApplicationEvents_OnExportReportEventHandler OnExportReport;
		public virtual extern event IEurekaApplicationEvents_OnAllowFuncEventHandler OnAllowFunc;
		public virtual extern event IEurekaApplicationEvents_OnSimulationTickEventHandler OnSimulationTick;
		public virtual extern event IEurekaApplicationEvents_OnPlayListEventEventHandler OnPlayListEvent;
		/// <summary>
		/// A new event here needs a matching method on IEurekaApplicationEvents and a matching
		/// delegate type.
		/// </summary>
		public virtual extern event IEurekaApplicationEvents_OnInitToolBarEventHandler OnInitToolBar;
	}
}
