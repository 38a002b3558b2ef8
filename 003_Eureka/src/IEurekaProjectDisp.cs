/*
 * Declares a late-bound COM dispatch interface for a project object held by an external
 * application. Through it, managed code adds, styles and removes shapes, frames and markers under
 * parent nodes, and reads controllers, workpieces, fixtures, turrets and scripts by index or ID.
 * It also loads tools, imports and exports CAM programs, runs simulation, and saves the project,
 * logs and reports. A caller casts a COM object to this interface and then calls its members, each
 * of which is routed through IDispatch by its DispId; no state lives on the managed side. String
 * IDs returned by one member, such as a node or shape ID, are passed as input to others such as
 * GetParentID, GetShape or RemoveShape.
 */
namespace Eureka {
    /// <summary>
    /// ComImport with the Guid below means the interface is not implemented in managed code.
    /// Casting a COM object to it performs a QueryInterface for that IID, so the Guid must match
    /// the server's interface or the cast fails. InterfaceIsIDispatch and FDispatchable make each
    /// call go through IDispatch::Invoke. FHidden only hides the interface from type-library
    /// browsers. DefaultMember names the member used when a late-bound caller invokes the object
    /// without a member name.
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden | System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    [System.Reflection.DefaultMember("_Name")]
    [System.Runtime.InteropServices.Guid("1061E73E-1E31-46FB-8454-7641E5273906")]
    [System.Runtime.InteropServices.InterfaceType(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    public interface IEurekaProjectDisp {
        #region Methods
        
        /// <summary>
        /// The parameters par and par2 are placed into the Invoke argument list in declared order,
        /// and the COM object decides what the returned int means. PreserveSig keeps that int as
        /// the call's own result, with no HRESULT rewriting of the signature. InternalCall marks
        /// that the runtime, not a managed body, supplies the call. Every other member carries the
        /// same pair of flags, so none of them validates anything on the managed side.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(30)]
        int TestAutomation(int par, int par2);
        
        /// <summary>
        /// Reads one workpiece identifier by position, and GetWorkPieceCount bounds the loop. This
        /// declaration does not fix the index base, so check the server before assuming it starts
        /// at zero or one. Because the return is marshaled as a BSTR, the interop layer turns the
        /// server's string into an ordinary managed string for the caller.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.InteropServices.DispId(39)]
        string GetWorkPieceID(int Index);
        
        /// <summary>
        /// Follows the same pattern as GetWorkPieceID, but over fixtures, with GetFixtureCount
        /// (DispId 41's neighbour 40) giving the bound. Here the DispId attribute comes before the
        /// return MarshalAs; attribute order has no effect, and only the DispId value picks the
        /// member that Invoke runs.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(41)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetFixtureID(int Index);
        
        /// <summary>
        /// Takes a node identifier and returns another identifier string, both marshaled as BSTRs.
        /// Because input and output have the same form, the result can be passed straight back in
        /// to call it again.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.InteropServices.DispId(42)]
        string GetParentID([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string NodeID);
        
        /// <summary>
        /// Reads a controller's name by position. The same Index is meant to be bounded by
        /// GetControllerCount, so the count and this call should use one index convention.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.InteropServices.DispId(50)]
        string GetControllerName(int Index);
        
        /// <summary>
        /// Reads a controller's model string by position, with the same index convention as
        /// GetControllerName. Reading both for index 2, for example, gives the name and the model
        /// of one controller.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.InteropServices.DispId(51)]
        string GetControllerModel(int Index);
        
        /// <summary>
        /// Returns a Controller located by string ID, marshaled as a COM interface pointer and
        /// wrapped for managed use. GetControllerByIndex returns the same interface type by
        /// position, so the caller can pick whichever key it holds.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(56)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        Controller GetController([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ControllerID);
        
        /// <summary>
        /// Looks up a controller by position instead of by ID. The ControllerIndex here has the
        /// same name as the index taken by ImportCamProgram, SelectProgramFile and the script and
        /// startup-page members.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(59)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        Controller GetControllerByIndex(int ControllerIndex);
        
        /// <summary>
        /// Takes one path string and returns another. Together with GetRelativePath it converts
        /// between the two path forms this interface accepts; neither call has a managed body that
        /// checks the input.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.InteropServices.DispId(63)]
        string GetFullPath([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FilePath);
        
        /// <summary>
        /// The counterpart of GetFullPath. It takes a path named FullFilePath and returns a string,
        /// so a value from GetFullPath can be passed to it.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.InteropServices.DispId(64)]
        string GetRelativePath([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FullFilePath);
        
        /// <summary>
        /// The argument is optional and travels as a VARIANT, so any automation-compatible value or
        /// none may be passed. The parameter shares the name view with the lowercase return type;
        /// inside this declaration the two do not clash.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(68)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        view GetView([System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object view);
        
        /// <summary>
        /// NodeID is an optional VARIANT rather than a BSTR, so the caller may omit it or pass a
        /// non-string key; the server decides what an omitted value selects. The result is a
        /// TreeNode interface that GetNodeID can turn back into a string ID.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(69)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        TreeNode GetKineTreeNode([System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object NodeID);
        
        /// <summary>
        /// Passes an image path and an integer style. The method returns void, so this call gives
        /// no status to check whether the image was applied.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(72)]
        void SetBkImage([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Path, int style);
        
        /// <summary>
        /// Fetches one project script by position. GetProjectScriptCount gives the number
        /// available, and AddProjectScript adds to that list.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(75)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        Script GetProjectScript(int Index);
        
        /// <summary>
        /// Only theMessage is required. The other three are optional VARIANTs whose meaning the
        /// server sets. Because they are positional, supplying MessageCode without MessageType
        /// needs a named C# argument such as MessageCode: value.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(76)]
        void PrintMessage([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string theMessage, [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object MessageType, [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object MessageCode, [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object MessageSender);
        
        /// <summary>
        /// Looks up a Shape by the string ID that shape and node members use. The second argument
        /// is an optional VARIANT the caller can leave out.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(83)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        Shape GetShape([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ShapeID, [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object Message);
        
        /// <summary>
        /// Reads a turret identifier by position, bounded by GetTurretCount. Its parameter is named
        /// i rather than Index, but it plays the same role as the index in the other indexed
        /// getters.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(93)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetTurretID(int i);
        
        /// <summary>
        /// Turns a TreeNode interface back into the string ID form that the string-taking members
        /// expect. This closes the loop with GetKineTreeNode and GetPlantNode, which hand out
        /// TreeNode objects.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(96)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetNodeID([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] TreeNode Node);
        
        /// <summary>
        /// Both the import here and ExportCamProgram take the same four arguments in the same
        /// order, and a ProgName used here identifies the program for GetCamOperationCount,
        /// GetCamOperation and ClearCamProgram. The bool result comes back from the dispatch call
        /// as a VARIANT boolean converted to a managed bool.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(100)]
        bool ImportCamProgram(int ControllerIndex, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ProgName, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FullPath, int flags);
        
        /// <summary>
        /// Mirrors ImportCamProgram with the same controller index, program name, path and integer
        /// flags. The bool result reports the outcome, where most add and set members return int
        /// instead.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(102)]
        bool ExportCamProgram(int ControllerIndex, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ProgName, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FullPath, int flags);
        
        /// <summary>
        /// The getter half of a pair with SetCamToolLib (DispId 99). It takes no arguments and
        /// returns the stored path as a string.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.InteropServices.DispId(103)]
        string GetCamToolLib();
        
        /// <summary>
        /// Takes a report name, a target folder and a file name as three separate strings, plus an
        /// optional Options VARIANT, and returns a string from the server.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(115)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string ExportReport([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ReportName, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ReportFolder, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ReportFileName, [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object Options);
        
        /// <summary>
        /// Fetches one operation of a CAM program. ControllerIndex and ProgName must match those
        /// given to GetCamOperationCount for that count to bound Index. For example, a count of 3
        /// for controller 0 and program "A" applies only to calls that also pass 0 and "A".
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(117)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        CamOperation GetCamOperation(int ControllerIndex, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ProgName, int Index);
        
        /// <summary>
        /// Takes exactly the same arguments as AddFileShape but returns the created Shape as an
        /// interface instead of an int, which saves a separate GetShape lookup. The rotation
        /// arguments come in z, y, x order, so a caller holding angles in x, y, z order must
        /// reverse them.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.InteropServices.DispId(121)]
        Shape AddFileShape2([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ShapeName, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ParentNode, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FilePath, double x, double y, double z, double rotz, double roty, double rotx, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string xmlOptions);
        
        /// <summary>
        /// Takes a Parameters interface as input and an optional Options VARIANT. It returns void,
        /// so any result must be read back through other members or the Parameters object.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(123)]
        void ExecMultiControllerMDI([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] Parameters InputData, [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object Options);
        
        /// <summary>
        /// A parameterless variant of GetView that returns a view interface without needing an
        /// argument.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(129)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        view GetStockView();
        
        /// <summary>
        /// Takes the same ten arguments as AddFileShape2 but returns an int whose meaning the
        /// server defines. Declaration order in this interface does not follow DispId order, and
        /// that does not matter: dispatch binds by DispId, not by position in the interface.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(31)]
        int AddFileShape([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ShapeName, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ParentNode, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FilePath, double x, double y, double z, double rotz, double roty, double rotx, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string xmlOptions);
        
        /// <summary>
        /// Takes a shape's string ID and returns an int status. There is no managed check that the
        /// ID exists before the call is made.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(32)]
        int RemoveShape([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ShapeID);
        
        /// <summary>
        /// FilePath comes before ControllerIndex here, while ImportCamProgram puts ControllerIndex
        /// first. Swapping them does not compile because the types differ, but a mixed-up
        /// xmlOptions string would pass through unnoticed.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(33)]
        int SelectProgramFile([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FilePath, int ControllerIndex, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string xmlOptions);
        
        /// <summary>
        /// Marks a shape by ID as stock. SetShapeAs with an integer ModelType does a similar job
        /// through one entry point, while this member and SetShapeAsFinished each fix the role in
        /// their name.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(34)]
        int SetShapeAsStock([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ShapeID);
        
        /// <summary>
        /// The finished-part counterpart of SetShapeAsStock, taking the same single ShapeID
        /// argument and returning an int.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(35)]
        int SetShapeAsFinished([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ShapeID);
        
        /// <summary>
        /// Takes no arguments and saves to the project's current location. SaveAs takes an explicit
        /// path, and SaveBackup adds integer flags.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(36)]
        int Save();
        
        /// <summary>
        /// Saves the project under the given path and returns an int status from the server.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(37)]
        int SaveAs([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FilePath);
        
        /// <summary>
        /// Gives the number of workpieces, which bounds the Index passed to GetWorkPieceID.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(38)]
        int GetWorkPieceCount();
        
        /// <summary>
        /// Gives the number of fixtures, which bounds the Index passed to GetFixtureID.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(40)]
        int GetFixtureCount();
        
        /// <summary>
        /// Takes a shape ID and a texture file path, both as BSTRs, and returns an int status.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(43)]
        int SetShapeTexture([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ShapeID, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string TextureFile);
        
        /// <summary>
        /// Each colour component is a separate int, unlike SetBkGradient and AddMarker, which take
        /// a whole colour as one int. Nothing on the managed side clamps these values, so a call
        /// such as (id, 300, -1, 0) reaches the server unchanged.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(44)]
        int SetShapeColor([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ShapeID, int Red, int Green, int Blue);
        
        /// <summary>
        /// Takes transparency as a single int. This interface defines no range for it, and the
        /// value is passed through as given.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(45)]
        int SetShapeTransparency([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ShapeID, int Transparency);
        
        /// <summary>
        /// bMetal is declared int, not bool, so it travels as a VARIANT integer. This differs from
        /// the async argument of Simulate, which goes out as a VARIANT boolean.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(46)]
        int SetShapeMetalEffect([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ShapeID, int bMetal);
        
        /// <summary>
        /// The profile is an XML string, and MinZ and MaxZ come right after it, before the x, y, z
        /// placement. Putting the placement values first would shift every double by two places
        /// without a compile error, since all of them are double.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(47)]
        int AddExtrudedShape([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ShapeName, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ParentNode, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string XmlProfile, double MinZ, double MaxZ, double x, double y, double z, double rotz, double roty, double rotx, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string xmlOptions);
        
        /// <summary>
        /// Like AddExtrudedShape, but a single Tolerance value replaces the MinZ and MaxZ pair. The
        /// six placement doubles follow in x, y, z, rotz, roty, rotx order.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(48)]
        int AddRevoluteShape([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ShapeName, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ParentNode, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string XmlProfile, double Tolerance, double x, double y, double z, double rotz, double roty, double rotx, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string xmlOptions);
        
        /// <summary>
        /// Takes three XML profiles (XY, lower XZ, upper XZ) as strings, in that order, before the
        /// usual placement and xmlOptions. The three are all strings, so passing them in the wrong
        /// order still compiles.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(49)]
        int AddDoubleExtrudedShape([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ShapeName, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ParentNode, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string XmlXYProfile, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string XmlLowerXZProfile, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string XmlUpperXZProfile, double x, double y, double z, double rotz, double roty, double rotx, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string xmlOptions);
        
        /// <summary>
        /// A tool list is identified by the pair of MachineID and ToolListName. RemoveTools takes
        /// the same pair, so the same two values are needed to remove what was loaded here.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(52)]
        int LoadTools([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string MachineID, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ToolListName, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string xmlTools);
        
        /// <summary>
        /// mode is a plain int and async goes out as a VARIANT boolean. What the int result means,
        /// and how async changes when control returns, is decided by the server.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(53)]
        int Simulate(int mode, bool async);
        
        /// <summary>
        /// Takes only the async flag, sharing the meaning of the flag given to Simulate, and
        /// returns an int.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(54)]
        int RestartSimulation(bool async);
        
        /// <summary>
        /// Writes logs to the full path given in szFullPathName and returns an int status.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(55)]
        int SaveLogs([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string szFullPathName);
        
        /// <summary>
        /// Scripts are added one at a time per controller, but the only removal shown is
        /// RemoveAllPostRestartScripts, which clears a controller's whole list. To drop one script,
        /// clear the list and add the rest back.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(57)]
        int AddPostRestartScript([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FilePath, int ControllerIndex);
        
        /// <summary>
        /// Follows the same add-one, clear-all pattern as the post-restart scripts, and
        /// RemoveAllStartupPages clears the pages for a controller.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(58)]
        int AddStartupPage([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FilePath, int ControllerIndex);
        
        /// <summary>
        /// Takes the same MachineID and ToolListName pair as LoadTools. Its result is a bool, where
        /// LoadTools returns an int.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(60)]
        bool RemoveTools([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string MachineID, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ToolListName);
        
        /// <summary>
        /// The three dimensions come before the six placement values, giving eight doubles after
        /// the two strings. For example, (10, 20, 5) sets dimx, dimy and dimz in that order.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(61)]
        int AddCubeShape([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ShapeName, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ParentNode, double dimx, double dimy, double dimz, double x, double y, double z, double rotz, double roty, double rotx, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string xmlOptions);
        
        /// <summary>
        /// Gives the number of controllers, which bounds GetControllerName, GetControllerModel and
        /// GetControllerByIndex.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(62)]
        int GetControllerCount();
        
        /// <summary>
        /// Stores an integer action for an integer ErrorType. GetErrorConfig reads it back by the
        /// same ErrorType.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(65)]
        void SetErrorConfig(int ErrorType, int action);
        
        /// <summary>
        /// Reads the action set through SetErrorConfig for the given ErrorType.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(66)]
        int GetErrorConfig(int ErrorType);
        
        /// <summary>
        /// Like SaveAs, but takes integer flags as well, and returns an int status.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(67)]
        int SaveBackup([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FilePath, int flags);
        
        /// <summary>
        /// Takes no arguments and returns a TreeNode, which GetNodeID can turn into a string ID.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(70)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        TreeNode GetPlantNode();
        
        /// <summary>
        /// Each colour is a single int, unlike the three separate components of SetShapeColor. vx
        /// and vy are doubles passed as given. The method returns void, so no status comes back.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(71)]
        void SetBkGradient(int color1, int color2, double vx, double vy);
        
        /// <summary>
        /// Adds a script by path and returns a bool. After the call, GetProjectScriptCount and
        /// GetProjectScript read the list.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(73)]
        bool AddProjectScript([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FilePath);
        
        /// <summary>
        /// Gives the number of project scripts, which bounds GetProjectScript.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(74)]
        int GetProjectScriptCount();
        
        /// <summary>
        /// The five shape values a, b, h, r and angle come before the six placement doubles, making
        /// eleven doubles in a row. Named arguments guard against shifting one of them.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(78)]
        int AddSlotShape([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ShapeName, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ParentNode, double a, double b, double h, double r, double angle, double x, double y, double z, double rotz, double roty, double rotx, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string xmlOptions);
        
        /// <summary>
        /// Frames take a size double and an integer style between ParentNode and the placement.
        /// RemoveFrame removes a frame by the string FrameID the server uses.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(79)]
        int AddFrame([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ParentNode, double size, int style, double x, double y, double z, double rotz, double roty, double rotx, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string xmlOptions);
        
        /// <summary>
        /// Removes a frame by its string ID and returns an int status.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(80)]
        int RemoveFrame([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FrameID);
        
        /// <summary>
        /// Markers take only an x, y, z position, with no rotation arguments. Their colour is a
        /// single int and their kind is an integer Type.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(81)]
        int AddMarker([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ParentNode, int Type, double size, int color, double x, double y, double z);
        
        /// <summary>
        /// Removes a marker by its string ID and returns an int status.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(82)]
        int RemoveMarker([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string MarkerID);
        
        /// <summary>
        /// Radius, Height and Tol come before the six placement doubles, with Tol filling the role
        /// that Tolerance has in AddRevoluteShape.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(85)]
        int AddCylinderShape([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ShapeName, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ParentNode, double Radius, double Height, double Tol, double x, double y, double z, double rotz, double roty, double rotx, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string xmlOptions);
        
        /// <summary>
        /// Takes a workpiece ID and an integer clip-plane type. It returns void, so the call itself
        /// reports nothing back.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(87)]
        void SetWorkpieceClipPlane([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string WorkpieceID, int clipPlaneType);
        
        /// <summary>
        /// This is the longest signature here, with 19 arguments: ten shape doubles (R1, h, W, R2
        /// to R5, two chamfers, Tolerance) before the six placement doubles. Positional calls can
        /// easily misplace a value, so named arguments are the practical way to call it.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(88)]
        int AddRingShape([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ShapeName, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ParentNode, double R1, double h, double W, double R2, double R3, double R4, double R5, double Chamfer1, double Chamfer2, double Tolerance, double x, double y, double z, double rotz, double roty, double rotx, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string xmlOptions);
        
        /// <summary>
        /// Clears every post-restart script for one controller. It is the only removal path for
        /// scripts added with AddPostRestartScript.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(89)]
        void RemoveAllPostRestartScripts(int ControllerIndex);
        
        /// <summary>
        /// Clears every startup page for one controller. It is the only removal path for pages
        /// added with AddStartupPage.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(90)]
        void RemoveAllStartupPages(int ControllerIndex);
        
        /// <summary>
        /// Takes no arguments and returns nothing. It affects turret positions, while
        /// GetTurretCount and GetTurretID read turret data.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(91)]
        void ClearAllTurretPositions();
        
        /// <summary>
        /// Gives the number of turrets, which bounds the i passed to GetTurretID.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(92)]
        int GetTurretCount();
        
        /// <summary>
        /// The setter half of the GetCamToolLib pair; it takes a full path and returns void.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(99)]
        void SetCamToolLib([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FullPath);
        
        /// <summary>
        /// Sets a shape's unit as an integer code by shape ID and returns an int status.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(101)]
        int SetShapeUnits([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ShapeID, int Unit);
        
        /// <summary>
        /// Adds one file by path and returns void. RemoveAllAdditionalProjectFiles is the only
        /// removal shown, and it clears them all.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(109)]
        void AddProjectFile([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Path);
        
        /// <summary>
        /// Takes a shape ID and a file path, both as BSTRs, and returns an int status.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(111)]
        int SetShapeAutoSaveFile([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ShapeID, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FilePath);
        
        /// <summary>
        /// Takes no arguments and clears the files added through AddProjectFile.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(112)]
        void RemoveAllAdditionalProjectFiles();
        
        /// <summary>
        /// Takes no arguments and returns void, so no per-program result is reported.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(113)]
        void SaveAllPrograms();
        
        /// <summary>
        /// Takes no arguments and returns void, like SaveAllPrograms.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(114)]
        void SaveAllToolDatabases();
        
        /// <summary>
        /// Takes the same controller index and program name pair as ImportCamProgram and returns
        /// void.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(116)]
        void ClearCamProgram(int ControllerIndex, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ProgName);
        
        /// <summary>
        /// Gives the number of operations for one controller and program pair, which bounds the
        /// Index passed to GetCamOperation with that same pair.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(118)]
        int GetCamOperationCount(int ControllerIndex, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ProgName);
        
        /// <summary>
        /// The general form of SetShapeAsStock and SetShapeAsFinished, choosing the role through an
        /// integer ModelType.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(120)]
        int SetShapeAs([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ShapeID, int ModelType);
        
        /// <summary>
        /// Same argument layout as AddExtrudedShape, except that a DXF file path replaces the XML
        /// profile string. MinZ and MaxZ still come before the placement values.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(130)]
        int AddExtrudedShapeFromDxf([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ShapeName, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ParentNode, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string DxfFilePath, double MinZ, double MaxZ, double x, double y, double z, double rotz, double roty, double rotx, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string xmlOptions);
        #endregion
    }
} // namespace Eureka
