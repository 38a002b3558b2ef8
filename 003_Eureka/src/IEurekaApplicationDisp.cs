/*
 * Declares a late-bound COM automation interface to an application object, so a .NET client can
 * drive that application through IDispatch calls instead of vtable calls. Its members open
 * projects, manage menus, commands and toolbars, ask the user for files, folders, text or picked
 * geometry, read and write profile strings, and create geometry and parameter objects. Most
 * results are other interop interfaces or VARIANTs, and these are often passed back into later
 * calls, for example menu handles or a Parameters object. The .NET side keeps no state of its own,
 * because every call is forwarded to the COM server.
 */
namespace Eureka
{
    using System;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The Guid must equal the interface ID in the server's type library, and ComImport means .NET
    /// never implements this interface: the runtime builds a wrapper around the server's object.
    /// Because of InterfaceIsIDispatch, each call goes through IDispatch::Invoke with the member's
    /// DispId, so the DispId values bind members and their declaration order does not. Changing a
    /// DispId makes the call reach a different member or fail. FHidden only hides the interface
    /// from type browsers.
    /// </summary>
    [Guid("1F08B954-DD18-4DB2-B00B-5438775CA49B"), DefaultMember("_Name"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FHidden), ComImport, InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IEurekaApplicationDisp
    {
        /// <summary>
        /// InternalCall means no managed body exists and the runtime performs the dispatch.
        /// Parameters marked BStr are sent as BSTRs, and a null .NET string is sent as a null BSTR.
        /// The int result comes straight back from the server.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x2b)]
        int SetClientId([MarshalAs(UnmanagedType.BStr)] string ID);
        /// <summary>
        /// A bool parameter without MarshalAs is sent as a VARIANT_BOOL by default in COM interop.
        /// The Project result arrives as an interface pointer wrapped in a runtime callable
        /// wrapper. Call Marshal.ReleaseComObject on it if the server object must be released at a
        /// known point.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x2c)] [return: MarshalAs(UnmanagedType.Interface)]
        Project OpenProject([MarshalAs(UnmanagedType.BStr)] string szFullPathName, bool bLoadMainProgram, bool bLoadShapes);
        [return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x2d)]
        Project ActiveProject();
        [DispId(0x2e), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Quit();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x2f)]
        int TestEurekaModule([MarshalAs(UnmanagedType.BStr)] string szModuleID);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x30)]
        void ShowProgramBar(int ControllerIndex, bool bNewValue);
        [DispId(0x31), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void ShowControllerStatusBar(int ControllerIndex, bool bNewValue);
        /// <summary>
        /// DispIds mix decimal and hex notation. 50 is 0x32, which falls between
        /// ShowControllerStatusBar (0x31) and OpenProjectEx (0x33). Likewise 60 is 0x3c, 80 is
        /// 0x50, 100 is 0x64, 110 is 0x6e and 120 is 0x78.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(50)]
        void Refresh();
        /// <summary>
        /// Same arguments as OpenProject, in the same order, plus a fourth BSTR. Swapping the two
        /// bool flags would still compile, so callers must keep them in order.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x33)]
        Project OpenProjectEx([MarshalAs(UnmanagedType.BStr)] string szFullPathName, bool bLoadMainProgram, bool bLoadShapes, [MarshalAs(UnmanagedType.BStr)] string szFullPathForceController);
        /// <summary>
        /// The int result has the same type as the CommandID parameters of AddMenuItem,
        /// RemoveCommandFromAllMenus and InsertMenuItemAtPos, and as the result of CommandIDByName.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x34)]
        int AddCommand([MarshalAs(UnmanagedType.BStr)] string CommandName, [MarshalAs(UnmanagedType.BStr)] string StatusMessage, [MarshalAs(UnmanagedType.BStr)] string ToolTipText);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x35)] [return: MarshalAs(UnmanagedType.BStr)]
        string AddMenu([MarshalAs(UnmanagedType.BStr)] string MenuName);
        /// <summary>
        /// MenuHandle is a VARIANT (UnmanagedType.Struct). It can take the object returned by
        /// AddSubMenu, GetMenuID, GetSubMenuID or InsertSubMenuItemAtPos. A string, such as
        /// AddMenu's BSTR result, travels as a VT_BSTR variant. The bool result is converted from
        /// VARIANT_BOOL.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x36)]
        bool AddMenuItem([MarshalAs(UnmanagedType.Struct)] object MenuHandle, [MarshalAs(UnmanagedType.BStr)] string ItemName, int CommandID);
        /// <summary>
        /// The result is a VARIANT surfaced as object, and this declaration does not fix its
        /// runtime type. Test it with "is" or check for null before casting.
        /// </summary>
        [DispId(0x37)] [return: MarshalAs(UnmanagedType.Struct)] [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        object BrowseForFile(bool bSave, [MarshalAs(UnmanagedType.BStr)] string Filters, int FilterIndex, [MarshalAs(UnmanagedType.BStr)] string InitialDirectory, int flags);
        /// <summary>
        /// Differs from BrowseForFile by a regSection BSTR placed third, before the default filter
        /// index. Positional callers moving between the two must shift their later arguments.
        /// </summary>
        [DispId(0x38), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Struct)]
        object BrowseForFile2(bool bSave, [MarshalAs(UnmanagedType.BStr)] string Filters, [MarshalAs(UnmanagedType.BStr)] string regSection, int DefaultFilterIndex, [MarshalAs(UnmanagedType.BStr)] string DefaultDirectory, int flags);
        [DispId(0x39)] [return: MarshalAs(UnmanagedType.Struct)] [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        object GetMenuID([MarshalAs(UnmanagedType.BStr)] string MenuName);
        /// <summary>
        /// The argument is a VARIANT, so any boxed .NET value can be passed. Which kinds the server
        /// accepts is not fixed by this declaration, and ExecuteCommand and ExecuteCommandEx take
        /// the same kind of VARIANT.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x3a)]
        command GetCommand([MarshalAs(UnmanagedType.Struct)] object command);
        /// <summary>
        /// Returns a BSTR. The defvalue argument is also a BSTR and is handed to the server as is.
        /// SetProfileString takes the same first three arguments and returns a bool converted from
        /// VARIANT_BOOL.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x3b)] [return: MarshalAs(UnmanagedType.BStr)]
        string GetProfileString(int profile, [MarshalAs(UnmanagedType.BStr)] string section, [MarshalAs(UnmanagedType.BStr)] string regentry, [MarshalAs(UnmanagedType.BStr)] string defvalue);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(60)]
        bool SetProfileString(int profile, [MarshalAs(UnmanagedType.BStr)] string section, [MarshalAs(UnmanagedType.BStr)] string regentry, [MarshalAs(UnmanagedType.BStr)] string NewValue);
        [return: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x3d)]
        string BrowseForFolder([MarshalAs(UnmanagedType.BStr)] string InitialFolder, [MarshalAs(UnmanagedType.BStr)] string Title);
        [DispId(0x3e), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool PlaySound([MarshalAs(UnmanagedType.BStr)] string pszSoundFile, bool bLoop);
        [DispId(0x3f), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int CommandIDByName([MarshalAs(UnmanagedType.BStr)] string CommandName);
        /// <summary>
        /// The result is a raw IDispatch pointer typed as object, with no interface attached. Call
        /// it through dynamic or Type.InvokeMember.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.IDispatch)] [DispId(0x40)]
        object CreateObject([MarshalAs(UnmanagedType.Struct)] object objName);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x41)]
        void RemoveCommandFromAllMenus(int CommandID);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x42)]
        void RemoveMenu([MarshalAs(UnmanagedType.Struct)] object MenuHandle, bool bByCommand, int Item);
        [DispId(0x43), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void RemoveAllMenus();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x44)]
        void RemoveToolBar([MarshalAs(UnmanagedType.Struct)] object toolbarName);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x45)]
        void RemoveAllToolBars();
        [DispId(0x47), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void ShowJogBar(int ControllerIndex, bool bNewValue);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x48)]
        void ShowMdiBar(int ControllerIndex, bool bNewValue);
        [DispId(0x49), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OpenAssembleDialog([MarshalAs(UnmanagedType.BStr)] string ShapeID);
        [DispId(0x4a), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void ExecuteCommand([MarshalAs(UnmanagedType.Struct)] object command);
        [DispId(0x4c), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)]
        Toolpaths CreateToolpaths();
        /// <summary>
        /// Parameters marked Optional may be left out by C# callers of COM interop methods, or
        /// passed as Type.Missing. Either way the server receives a missing-argument VARIANT.
        /// Passing null sends VT_EMPTY instead, which the server sees as a supplied value.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] [DispId(0x4d)]
        ToolPath CreateToolpath([MarshalAs(UnmanagedType.Struct), Optional] object RefNode);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x4e)] [return: MarshalAs(UnmanagedType.Interface)]
        EurekaTransformation CreateTransformation();
        [DispId(0x4f)] [return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        EurekaVec3d CreateVec3d();
        /// <summary>
        /// Returns a VARIANT that can be passed back as ParentMenuHandle, so nested menus can be
        /// built by chaining calls.
        /// </summary>
        [DispId(80)] [return: MarshalAs(UnmanagedType.Struct)] [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        object AddSubMenu([MarshalAs(UnmanagedType.Struct)] object ParentMenuHandle, [MarshalAs(UnmanagedType.BStr)] string Name);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x51)]
        void AddMenuSeparator([MarshalAs(UnmanagedType.Struct)] object MenuHandle);
        [return: MarshalAs(UnmanagedType.Interface)] [DispId(0x52), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        Locale GetLocale([MarshalAs(UnmanagedType.Struct), Optional] object ID);
        [return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x53)]
        Plane CreatePlane();
        [DispId(0x55), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)]
        Circle3d CreateCircle3d();
        /// <summary>
        /// GetVertex, GetFace and GetPolyline all take Shape, Message, csys in that order, and all
        /// three are optional.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x56)] [return: MarshalAs(UnmanagedType.Interface)]
        EurekaVec3d GetVertex([MarshalAs(UnmanagedType.Struct), Optional] object Shape, [MarshalAs(UnmanagedType.Struct), Optional] object Message, [Optional, MarshalAs(UnmanagedType.Struct)] object csys);
        [return: MarshalAs(UnmanagedType.Interface)] [DispId(0x57), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        face GetFace([MarshalAs(UnmanagedType.Struct), Optional] object Shape, [Optional, MarshalAs(UnmanagedType.Struct)] object Message, [Optional, MarshalAs(UnmanagedType.Struct)] object csys);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] [DispId(0x58)]
        Shape GetShape([Optional, MarshalAs(UnmanagedType.Struct)] object Message);
        [DispId(0x59)] [return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        Parameters CreateParameters();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x5b)] [return: MarshalAs(UnmanagedType.BStr)]
        string QueryText([MarshalAs(UnmanagedType.BStr)] string InitialText, [MarshalAs(UnmanagedType.BStr)] string Title, [MarshalAs(UnmanagedType.Struct), Optional] object Options);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x5d)] [return: MarshalAs(UnmanagedType.Interface)]
        Points GetPolyline([MarshalAs(UnmanagedType.Struct), Optional] object Shape, [MarshalAs(UnmanagedType.Struct), Optional] object Message, [Optional, MarshalAs(UnmanagedType.Struct)] object csys);
        [return: MarshalAs(UnmanagedType.Struct)] [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x5e)]
        object GetSubMenuID([MarshalAs(UnmanagedType.Struct)] object MenuHandle, [MarshalAs(UnmanagedType.BStr)] string Name);
        /// <summary>
        /// All four arguments are optional VARIANTs, so Type.Missing can stand in for any of them.
        /// </summary>
        [DispId(0x5f)] [return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        ToolPath GetToolpath([MarshalAs(UnmanagedType.Struct), Optional] object RefNode, [MarshalAs(UnmanagedType.Struct), Optional] object Shape, [Optional, MarshalAs(UnmanagedType.Struct)] object Message, [MarshalAs(UnmanagedType.Struct), Optional] object InitialDir);
        /// <summary>
        /// Same optional arguments as GetToolpath, plus a required Parameters interface first. It
        /// is sent as an interface pointer, and CreateParameters returns this type.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x61)]
        ToolPath GetToolpathEx([MarshalAs(UnmanagedType.Interface)] Parameters Params, [Optional, MarshalAs(UnmanagedType.Struct)] object RefNode, [MarshalAs(UnmanagedType.Struct), Optional] object Shape, [Optional, MarshalAs(UnmanagedType.Struct)] object Message, [Optional, MarshalAs(UnmanagedType.Struct)] object InitialDir);
        [DispId(0x62), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)]
        RectangularGrid CreateRectangularGrid();
        /// <summary>
        /// The argument order here is Message, csys, Shape, unlike GetVertex and GetFace.
        /// Positional callers copying a call from those methods must reorder.
        /// </summary>
        [DispId(0x63)] [return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        Circle3d GetCircleBy3Points([MarshalAs(UnmanagedType.Struct), Optional] object Message, [MarshalAs(UnmanagedType.Struct), Optional] object csys, [MarshalAs(UnmanagedType.Struct), Optional] object Shape);
        /// <summary>
        /// Follows the same pattern as GetToolpathEx: a required Parameters first, then the
        /// optional arguments of GetVertex in their order.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(100)] [return: MarshalAs(UnmanagedType.Interface)]
        EurekaVec3d GetVertexEx([MarshalAs(UnmanagedType.Interface)] Parameters Params, [MarshalAs(UnmanagedType.Struct), Optional] object Shape, [Optional, MarshalAs(UnmanagedType.Struct)] object Message, [Optional, MarshalAs(UnmanagedType.Struct)] object csys);
        [DispId(0x66)] [return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        TextStrings FindFiles([MarshalAs(UnmanagedType.BStr)] string SearchFolder, [MarshalAs(UnmanagedType.BStr)] string Filters, bool Recursive);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x67)]
        void ScheduleQuit();
        /// <summary>
        /// Takes the same command VARIANT as ExecuteCommand, plus a bool sent as VARIANT_BOOL and
        /// an int flags word passed unchanged.
        /// </summary>
        [DispId(0x68), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void ExecuteCommandEx([MarshalAs(UnmanagedType.Struct)] object command, bool async, int flags);
        /// <summary>
        /// Returns the server's int directly. Buttons and Icon are plain ints that this declaration
        /// does not check.
        /// </summary>
        [DispId(0x6b), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int ShowMessage([MarshalAs(UnmanagedType.BStr)] string Message, [MarshalAs(UnmanagedType.BStr)] string Title, int Buttons, int Icon, [MarshalAs(UnmanagedType.Struct), Optional] object Options);
        [DispId(0x6c)] [return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        ToolBar AddToolbar([MarshalAs(UnmanagedType.BStr)] string Name);
        [DispId(110), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)]
        Vec3dArray CreateVec3dArray();
        [DispId(0x6f)] [return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        BSpline3d CreateBSpline3d();
        [DispId(0x70), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool TransformShape([MarshalAs(UnmanagedType.BStr)] string Path, [MarshalAs(UnmanagedType.Interface)] Parameters Params);
        [DispId(0x71), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)]
        Shape GetShapeByUID([MarshalAs(UnmanagedType.BStr)] string ShapeUID);
        /// <summary>
        /// Unlike AddMenuItem, this method adds an int Position after CommandID, and its bool
        /// result is converted from VARIANT_BOOL.
        /// </summary>
        [DispId(120), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool InsertMenuItemAtPos([MarshalAs(UnmanagedType.Struct)] object MenuHandle, [MarshalAs(UnmanagedType.BStr)] string ItemName, int CommandID, int Position);
        /// <summary>
        /// Returns a VARIANT, which can be used as a MenuHandle for later calls, the same as
        /// AddSubMenu's result.
        /// </summary>
        [DispId(0x79)] [return: MarshalAs(UnmanagedType.Struct)] [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        object InsertSubMenuItemAtPos([MarshalAs(UnmanagedType.Struct)] object ParentMenuHandle, [MarshalAs(UnmanagedType.BStr)] string ItemName, int Position);
        /// <summary>
        /// Passes nIndex unchanged and returns the server's int without conversion.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x7c)]
        int GetEurekaSystemMetrics(int nIndex);
    }
}
