/*
 * Gives .NET code a class for creating and driving a native COM project object. Constructing the
 * class activates the native object through COM by its class GUID. Every member is an extern stub
 * with no managed body: the runtime marshals the arguments, turning strings into BSTRs, optional
 * objects into VARIANTs and returned interfaces into runtime callable wrappers, then forwards the
 * call. The members cover adding and removing shapes, frames and markers, looking up workpieces,
 * fixtures, controllers and turrets by count and index, running simulation, and saving files. Int
 * and bool results come straight back from the native object unchanged.
 */
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace Eureka
{
    /// <summary>
    /// ComImport together with Guid makes `new ProjectClass()` activate the native object by that
    /// CLSID, and FCanCreate marks the class as creatable. ClassInterfaceType.None generates no
    /// class interface, so calls go through the members of IEurekaProjectDisp and Project. The
    /// extern signatures and attributes here must therefore stay in step with those interfaces.
    /// DefaultMember names _Name as the member late-bound callers reach when they name none.
    /// </summary>
    [ComImport]
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("1061E73C-1E31-46FB-8454-7641E5273906")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [DefaultMember("_Name")]
    public class ProjectClass : IEurekaProjectDisp, Project
    {
        /// <summary>
        /// DispId values mix decimal and hex but form one sequence. This one is 30, then 0x1f is 31
        /// and 0x20 is 32, and DispId(40) falls between 0x27 (39) and 0x29 (41). Late-bound callers
        /// invoke members by these numbers, so each must keep matching the ID the COM object
        /// answers to.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(30)]
        public virtual extern int TestAutomation(int par, int par2);
        /// <summary>
        /// The position is x, y, z, and the rotations come in z, y, x order. That order repeats in
        /// every Add*Shape method, so swapping neighbouring doubles compiles but places the shape
        /// wrongly. Returns an int, whereas AddFileShape2 takes the same arguments and returns a
        /// Shape wrapper.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x1f)]
        public virtual extern int AddFileShape([In, MarshalAs(UnmanagedType.BStr)] string ShapeName, [In, MarshalAs(UnmanagedType.BStr)] string ParentNode, [In, MarshalAs(UnmanagedType.BStr)] string FilePath, [In] double x, [In] double y, [In] double z, [In] double rotz, [In] double roty, [In] double rotx, [In, MarshalAs(UnmanagedType.BStr)] string xmlOptions);
        /// <summary>
        /// ShapeID is marshaled as a BSTR, and a null string becomes a null BSTR pointer. No
        /// managed check runs before the native call.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x20)]
        public virtual extern int RemoveShape([In, MarshalAs(UnmanagedType.BStr)] string ShapeID);
        /// <summary>
        /// ControllerIndex is passed through unchecked. GetControllerCount is the shown way to
        /// learn how many controllers exist.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x21)]
        public virtual extern int SelectProgramFile([In, MarshalAs(UnmanagedType.BStr)] string FilePath, [In] int ControllerIndex, [In, MarshalAs(UnmanagedType.BStr)] string xmlOptions);
        /// <summary>
        /// SetShapeAsStock and SetShapeAsFinished each take only an ID. SetShapeAs takes an
        /// explicit int ModelType instead.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x22)]
        public virtual extern int SetShapeAsStock([In, MarshalAs(UnmanagedType.BStr)] string ShapeID);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x23)]
        public virtual extern int SetShapeAsFinished([In, MarshalAs(UnmanagedType.BStr)] string ShapeID);
        [DispId(0x24), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int Save();
        /// <summary>
        /// FilePath goes to the native side as given. GetFullPath and GetRelativePath are the shown
        /// helpers for converting paths.
        /// </summary>
        [DispId(0x25), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int SaveAs([In, MarshalAs(UnmanagedType.BStr)] string FilePath);
        /// <summary>
        /// Pairs with GetWorkPieceID: read the count first, then request IDs by Index. The index
        /// base and the out-of-range behaviour belong to the native object.
        /// </summary>
        [DispId(0x26), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int GetWorkPieceCount();
        [DispId(0x27), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetWorkPieceID(int Index);
        /// <summary>
        /// Follows the same count-then-index pattern as GetWorkPieceCount, paired with
        /// GetFixtureID.
        /// </summary>
        [DispId(40), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int GetFixtureCount();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x29)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetFixtureID(int Index);
        /// <summary>
        /// Takes and returns node IDs as BSTR strings. This lets a caller walk upward from an ID
        /// obtained from the ID getters here.
        /// </summary>
        [DispId(0x2a), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetParentID([In, MarshalAs(UnmanagedType.BStr)] string NodeID);
        /// <summary>
        /// TextureFile is passed as a raw string path.
        /// </summary>
        [DispId(0x2b), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int SetShapeTexture([In, MarshalAs(UnmanagedType.BStr)] string ShapeID, [In, MarshalAs(UnmanagedType.BStr)] string TextureFile);
        /// <summary>
        /// Red, Green and Blue are plain ints with no managed clamping. Any range limit is
        /// enforced, if at all, by the native object.
        /// </summary>
        [DispId(0x2c), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int SetShapeColor([In, MarshalAs(UnmanagedType.BStr)] string ShapeID, [In] int Red, [In] int Green, [In] int Blue);
        /// <summary>
        /// Transparency is an int passed through unchanged.
        /// </summary>
        [DispId(0x2d), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int SetShapeTransparency([In, MarshalAs(UnmanagedType.BStr)] string ShapeID, [In] int Transparency);
        /// <summary>
        /// bMetal is an int rather than a bool, so it is marshaled as a four-byte integer, not a
        /// VARIANT_BOOL.
        /// </summary>
        [DispId(0x2e), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int SetShapeMetalEffect([In, MarshalAs(UnmanagedType.BStr)] string ShapeID, [In] int bMetal);
        /// <summary>
        /// The profile arrives as an XML string and the extrusion spans MinZ to MaxZ. Those two
        /// doubles are followed by the same x, y, z, rotz, roty, rotx placement group used by the
        /// other shape builders.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x2f)]
        public virtual extern int AddExtrudedShape([In, MarshalAs(UnmanagedType.BStr)] string ShapeName, [In, MarshalAs(UnmanagedType.BStr)] string ParentNode, [In, MarshalAs(UnmanagedType.BStr)] string XmlProfile, [In] double MinZ, [In] double MaxZ, [In] double x, [In] double y, [In] double z, [In] double rotz, [In] double roty, [In] double rotx, [In, MarshalAs(UnmanagedType.BStr)] string xmlOptions);
        /// <summary>
        /// Tolerance sits between the profile and the placement doubles. Keep argument order exact,
        /// since every one of them is a double.
        /// </summary>
        [DispId(0x30), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int AddRevoluteShape([In, MarshalAs(UnmanagedType.BStr)] string ShapeName, [In, MarshalAs(UnmanagedType.BStr)] string ParentNode, [In, MarshalAs(UnmanagedType.BStr)] string XmlProfile, [In] double Tolerance, [In] double x, [In] double y, [In] double z, [In] double rotz, [In] double roty, [In] double rotx, [In, MarshalAs(UnmanagedType.BStr)] string xmlOptions);
        /// <summary>
        /// Takes three XML profile strings in order: the XY profile, then the lower and the upper
        /// XZ profiles. Swapping the lower and upper arguments still compiles.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x31)]
        public virtual extern int AddDoubleExtrudedShape([In, MarshalAs(UnmanagedType.BStr)] string ShapeName, [In, MarshalAs(UnmanagedType.BStr)] string ParentNode, [In, MarshalAs(UnmanagedType.BStr)] string XmlXYProfile, [In, MarshalAs(UnmanagedType.BStr)] string XmlLowerXZProfile, [In, MarshalAs(UnmanagedType.BStr)] string XmlUpperXZProfile, [In] double x, [In] double y, [In] double z, [In] double rotz, [In] double roty, [In] double rotx, [In, MarshalAs(UnmanagedType.BStr)] string xmlOptions);
        /// <summary>
        /// GetControllerName and GetControllerModel both index with the same int as
        /// GetControllerByIndex.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(50)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetControllerName([In] int Index);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x33)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetControllerModel([In] int Index);
        /// <summary>
        /// MachineID and ToolListName identify the target, and xmlTools carries the tool data as
        /// XML. RemoveTools takes the same first two arguments.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x34)]
        public virtual extern int LoadTools([In, MarshalAs(UnmanagedType.BStr)] string MachineID, [In, MarshalAs(UnmanagedType.BStr)] string ToolListName, [In, MarshalAs(UnmanagedType.BStr)] string xmlTools);
        /// <summary>
        /// mode is an opaque int. The bool async is marshaled as a VARIANT_BOOL, the COM interop
        /// default for bool.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x35)]
        public virtual extern int Simulate([In] int mode, [In] bool async);
        [DispId(0x36), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int RestartSimulation([In] bool async);
        [DispId(0x37), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int SaveLogs([In, MarshalAs(UnmanagedType.BStr)] string szFullPathName);
        /// <summary>
        /// Looks up a controller by string ID and returns it as an interface wrapper.
        /// GetControllerByIndex does the same by position.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x38)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Controller GetController([In, MarshalAs(UnmanagedType.BStr)] string ControllerID);
        /// <summary>
        /// Adds one script for a controller. RemoveAllPostRestartScripts clears them per controller
        /// index, and no single-item removal is declared.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x39)]
        public virtual extern int AddPostRestartScript([In, MarshalAs(UnmanagedType.BStr)] string FilePath, [In] int ControllerIndex);
        /// <summary>
        /// Adds one startup page for a controller. RemoveAllStartupPages is the matching
        /// per-controller clear.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x3a)]
        public virtual extern int AddStartupPage([In, MarshalAs(UnmanagedType.BStr)] string FilePath, [In] int ControllerIndex);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x3b)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Controller GetControllerByIndex([In] int ControllerIndex);
        /// <summary>
        /// Returns bool marshaled from VARIANT_BOOL, unlike most other methods here, which return
        /// int.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(60)]
        public virtual extern bool RemoveTools([In, MarshalAs(UnmanagedType.BStr)] string MachineID, [In, MarshalAs(UnmanagedType.BStr)] string ToolListName);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x3d)]
        public virtual extern int AddCubeShape([In, MarshalAs(UnmanagedType.BStr)] string ShapeName, [In, MarshalAs(UnmanagedType.BStr)] string ParentNode, [In] double dimx, [In] double dimy, [In] double dimz, [In] double x, [In] double y, [In] double z, [In] double rotz, [In] double roty, [In] double rotx, [In, MarshalAs(UnmanagedType.BStr)] string xmlOptions);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x3e)]
        public virtual extern int GetControllerCount();
        /// <summary>
        /// Converts a path between project-relative and full forms. GetRelativePath goes the other
        /// way.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x3f)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetFullPath([In, MarshalAs(UnmanagedType.BStr)] string FilePath);
        [DispId(0x40), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetRelativePath([In, MarshalAs(UnmanagedType.BStr)] string FullFilePath);
        /// <summary>
        /// Sets one int action per ErrorType. GetErrorConfig reads it back.
        /// </summary>
        [DispId(0x41), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void SetErrorConfig([In] int ErrorType, [In] int action);
        [DispId(0x42), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int GetErrorConfig([In] int ErrorType);
        /// <summary>
        /// flags is an opaque int handed to the native side with FilePath.
        /// </summary>
        [DispId(0x43), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int SaveBackup([In, MarshalAs(UnmanagedType.BStr)] string FilePath, [In] int flags);
        /// <summary>
        /// The optional view argument is marshaled as a VARIANT. When C# omits it, Type.Missing is
        /// passed, which COM receives as a "parameter not found" VARIANT.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x44)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern view GetView([In, Optional, MarshalAs(UnmanagedType.Struct)] object view);
        /// <summary>
        /// NodeID is optional and marshaled as a VARIANT, so a caller may pass a string or leave it
        /// out. GetNodeID maps a TreeNode back to its ID.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x45)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern TreeNode GetKineTreeNode([In, Optional, MarshalAs(UnmanagedType.Struct)] object NodeID);
        [DispId(70), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern TreeNode GetPlantNode();
        /// <summary>
        /// Both colours are packed ints. vx and vy are doubles passed through unchanged.
        /// </summary>
        [DispId(0x47), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void SetBkGradient([In] int color1, [In] int color2, [In] double vx, [In] double vy);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x48)]
        public virtual extern void SetBkImage([In, MarshalAs(UnmanagedType.BStr)] string Path, [In] int style);
        /// <summary>
        /// Returns bool via VARIANT_BOOL. Scripts added this way are counted by
        /// GetProjectScriptCount and fetched by index with GetProjectScript.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x49)]
        public virtual extern bool AddProjectScript([In, MarshalAs(UnmanagedType.BStr)] string FilePath);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x4a)]
        public virtual extern int GetProjectScriptCount();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x4b)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Script GetProjectScript([In] int Index);
        /// <summary>
        /// Only theMessage is required. MessageType, MessageCode and MessageSender are optional
        /// VARIANTs, so callers can pass any subset.
        /// </summary>
        [DispId(0x4c), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void PrintMessage([In, MarshalAs(UnmanagedType.BStr)] string theMessage, [In, Optional, MarshalAs(UnmanagedType.Struct)] object MessageType, [In, Optional, MarshalAs(UnmanagedType.Struct)] object MessageCode, [In, Optional, MarshalAs(UnmanagedType.Struct)] object MessageSender);
        /// <summary>
        /// Five slot dimensions (a, b, h, r, angle) precede the shared placement group. That makes
        /// 14 parameters in all, with 11 consecutive doubles.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x4e)]
        public virtual extern int AddSlotShape([In, MarshalAs(UnmanagedType.BStr)] string ShapeName, [In, MarshalAs(UnmanagedType.BStr)] string ParentNode, [In] double a, [In] double b, [In] double h, [In] double r, [In] double angle, [In] double x, [In] double y, [In] double z, [In] double rotz, [In] double roty, [In] double rotx, [In, MarshalAs(UnmanagedType.BStr)] string xmlOptions);
        /// <summary>
        /// size and style come before the placement. RemoveFrame removes a frame by its string ID.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x4f)]
        public virtual extern int AddFrame([In, MarshalAs(UnmanagedType.BStr)] string Name, [In, MarshalAs(UnmanagedType.BStr)] string ParentNode, [In] double size, [In] int style, [In] double x, [In] double y, [In] double z, [In] double rotz, [In] double roty, [In] double rotx, [In, MarshalAs(UnmanagedType.BStr)] string xmlOptions);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(80)]
        public virtual extern int RemoveFrame([In, MarshalAs(UnmanagedType.BStr)] string FrameID);
        /// <summary>
        /// Takes only a position (x, y, z) with no rotation arguments, unlike the shape and frame
        /// builders. Type and color are ints.
        /// </summary>
        [DispId(0x51), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int AddMarker([In, MarshalAs(UnmanagedType.BStr)] string Name, [In, MarshalAs(UnmanagedType.BStr)] string ParentNode, [In] int Type, [In] double size, [In] int color, [In] double x, [In] double y, [In] double z);
        [DispId(0x52), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int RemoveMarker([In, MarshalAs(UnmanagedType.BStr)] string MarkerID);
        /// <summary>
        /// Returns the shape as an interface wrapper. Message is an optional VARIANT.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x53)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Shape GetShape([In, MarshalAs(UnmanagedType.BStr)] string ShapeID, [Optional, MarshalAs(UnmanagedType.Struct), In] object Message);
        /// <summary>
        /// Radius, Height and Tol come before the placement group. All of them are doubles, so
        /// their order must match exactly.
        /// </summary>
        [DispId(0x55), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int AddCylinderShape([In, MarshalAs(UnmanagedType.BStr)] string ShapeName, [In, MarshalAs(UnmanagedType.BStr)] string ParentNode, [In] double Radius, [In] double Height, [In] double Tol, [In] double x, [In] double y, [In] double z, [In] double rotz, [In] double roty, [In] double rotx, [In, MarshalAs(UnmanagedType.BStr)] string xmlOptions);
        /// <summary>
        /// clipPlaneType is an opaque int and the method returns nothing, so no status comes back.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x57)]
        public virtual extern void SetWorkpieceClipPlane([In, MarshalAs(UnmanagedType.BStr)] string WorkpieceID, [In] int clipPlaneType);
        /// <summary>
        /// Takes 19 parameters, 16 of them consecutive doubles: R1, h, W, R2 to R5, two chamfers,
        /// Tolerance, then the placement. Positional mistakes here compile silently.
        /// </summary>
        [DispId(0x58), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int AddRingShape([In, MarshalAs(UnmanagedType.BStr)] string ShapeName, [In, MarshalAs(UnmanagedType.BStr)] string ParentNode, [In] double R1, [In] double h, [In] double W, [In] double R2, [In] double R3, [In] double R4, [In] double R5, [In] double Chamfer1, [In] double Chamfer2, [In] double Tolerance, [In] double x, [In] double y, [In] double z, [In] double rotz, [In] double roty, [In] double rotx, [In, MarshalAs(UnmanagedType.BStr)] string xmlOptions);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x59)]
        public virtual extern void RemoveAllPostRestartScripts([In] int ControllerIndex);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(90)]
        public virtual extern void RemoveAllStartupPages([In] int ControllerIndex);
        /// <summary>
        /// ClearAllTurretPositions returns void. GetTurretCount and GetTurretID follow the same
        /// count-then-index pattern as workpieces.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x5b)]
        public virtual extern void ClearAllTurretPositions();
        [DispId(0x5c), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int GetTurretCount();
        [DispId(0x5d), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetTurretID([In] int i);
        /// <summary>
        /// Takes a TreeNode interface and returns its string ID.
        /// </summary>
        [DispId(0x60), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetNodeID([In, MarshalAs(UnmanagedType.Interface)] TreeNode Node);
        /// <summary>
        /// Pairs with GetCamToolLib, which returns the library path as a BSTR.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x63)]
        public virtual extern void SetCamToolLib([In, MarshalAs(UnmanagedType.BStr)] string FullPath);
        /// <summary>
        /// Returns bool via VARIANT_BOOL. ImportCamProgram and ExportCamProgram share the signature
        /// ControllerIndex, ProgName, FullPath, flags.
        /// </summary>
        [DispId(100), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool ImportCamProgram([In] int ControllerIndex, [In, MarshalAs(UnmanagedType.BStr)] string ProgName, [In, MarshalAs(UnmanagedType.BStr)] string FullPath, [In] int flags);
        /// <summary>
        /// Unit is an opaque int passed to the native object.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x65)]
        public virtual extern int SetShapeUnits([In, MarshalAs(UnmanagedType.BStr)] string ShapeID, [In] int Unit);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x66)]
        public virtual extern bool ExportCamProgram([In] int ControllerIndex, [In, MarshalAs(UnmanagedType.BStr)] string ProgName, [In, MarshalAs(UnmanagedType.BStr)] string FullPath, [In] int flags);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x67)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetCamToolLib();
        /// <summary>
        /// AddProjectFile adds one file. RemoveAllAdditionalProjectFiles clears them together.
        /// </summary>
        [DispId(0x6d), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void AddProjectFile([In, MarshalAs(UnmanagedType.BStr)] string Path);
        [DispId(0x6f), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int SetShapeAutoSaveFile([In, MarshalAs(UnmanagedType.BStr)] string ShapeID, [In, MarshalAs(UnmanagedType.BStr)] string FilePath);
        [DispId(0x70), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void RemoveAllAdditionalProjectFiles();
        /// <summary>
        /// SaveAllPrograms and SaveAllToolDatabases return void, so no status comes back.
        /// </summary>
        [DispId(0x71), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void SaveAllPrograms();
        [DispId(0x72), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void SaveAllToolDatabases();
        /// <summary>
        /// Returns a BSTR string. Options is an optional VARIANT.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x73)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string ExportReport([In, MarshalAs(UnmanagedType.BStr)] string ReportName, [In, MarshalAs(UnmanagedType.BStr)] string ReportFolder, [In, MarshalAs(UnmanagedType.BStr)] string ReportFileName, [Optional, MarshalAs(UnmanagedType.Struct), In] object Options);
        /// <summary>
        /// ClearCamProgram, GetCamOperationCount and GetCamOperation all address a program by
        /// ControllerIndex plus ProgName. GetCamOperation adds an Index bounded by the count.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x74)]
        public virtual extern void ClearCamProgram([In] int ControllerIndex, [In, MarshalAs(UnmanagedType.BStr)] string ProgName);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x75)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern CamOperation GetCamOperation([In] int ControllerIndex, [In, MarshalAs(UnmanagedType.BStr)] string ProgName, [In] int Index);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x76)]
        public virtual extern int GetCamOperationCount([In] int ControllerIndex, [In, MarshalAs(UnmanagedType.BStr)] string ProgName);
        /// <summary>
        /// ModelType is an int, making this the general form of SetShapeAsStock and
        /// SetShapeAsFinished.
        /// </summary>
        [DispId(120), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int SetShapeAs([In, MarshalAs(UnmanagedType.BStr)] string ShapeID, [In] int ModelType);
        /// <summary>
        /// Takes the same arguments as AddFileShape but returns the new Shape as an interface
        /// wrapper instead of an int.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x79)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Shape AddFileShape2([In, MarshalAs(UnmanagedType.BStr)] string ShapeName, [In, MarshalAs(UnmanagedType.BStr)] string ParentNode, [In, MarshalAs(UnmanagedType.BStr)] string FilePath, [In] double x, [In] double y, [In] double z, [In] double rotz, [In] double roty, [In] double rotx, [In, MarshalAs(UnmanagedType.BStr)] string xmlOptions);
        /// <summary>
        /// InputData is a Parameters interface and Options an optional VARIANT. No result comes
        /// back.
        /// </summary>
        [DispId(0x7b), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void ExecMultiControllerMDI([In, MarshalAs(UnmanagedType.Interface)] Parameters InputData, [Optional, MarshalAs(UnmanagedType.Struct), In] object Options);
        /// <summary>
        /// Takes no argument, unlike GetView, and returns a view wrapper.
        /// </summary>
        [DispId(0x81), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern view GetStockView();
        /// <summary>
        /// Matches AddExtrudedShape parameter for parameter, except that DxfFilePath replaces the
        /// XML profile string.
        /// </summary>
        [DispId(130), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int AddExtrudedShapeFromDxf([In, MarshalAs(UnmanagedType.BStr)] string ShapeName, [In, MarshalAs(UnmanagedType.BStr)] string ParentNode, [In, MarshalAs(UnmanagedType.BStr)] string DxfFilePath, [In] double MinZ, [In] double MaxZ, [In] double x, [In] double y, [In] double z, [In] double rotz, [In] double roty, [In] double rotx, [In, MarshalAs(UnmanagedType.BStr)] string xmlOptions);
    }
}
