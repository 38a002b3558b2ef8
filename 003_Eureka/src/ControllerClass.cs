/*
 * Exposes a controller object that lives in a COM server to managed code: every method and event
 * here is an extern stub that the runtime routes to that object, so no logic runs on the managed
 * side. Calls cross as dispatch members identified by DispId. Strings travel as BSTRs, loosely
 * typed arguments and results as VARIANTs, and typed results as COM interface pointers wrapped in
 * runtime callable wrappers. Many members come in get/set or add/count/get groups keyed by the
 * same name or index, such as variables, parameters, axis offsets, work references, subprograms,
 * turret and tool warehouse positions, and file lines. Events flow back from the object through
 * the source interface named on the class.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace Eureka
{
    /// <summary>
    /// With ComImport and this Guid, new ControllerClass() asks COM to create the object registered
    /// under that class id instead of allocating a managed one, and FCanCreate marks the class as
    /// creatable. ClassInterfaceType.None stops the runtime from generating a class interface, so
    /// callers reach members only through the implemented interfaces. The ComSourceInterfaces
    /// string is a null-separated list closed by a double null, and it names one event interface,
    /// whose events are declared at the end of the class.
    /// </summary>
    [ComImport]
    [Guid("F7A0B790-C060-41A6-B3D1-6FA70FC2A4CE")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComSourceInterfaces("Eureka.IEurekaControllerEvents\0\0")]
    [ClassInterface(ClassInterfaceType.None)]
    public class ControllerClass : IEurekaControllerDisp, Controller, IEurekaControllerEvents_Event
    {
        /// <summary>
        /// Each DispId must match the id the server gives that member; the ids here are not
        /// consecutive, so members cannot be renumbered or matched by position. The VARIANT result
        /// becomes a managed object of whatever type the server put in it, and an empty VARIANT
        /// arrives as null, so callers must test or cast the returned value. globalScope has no
        /// MarshalAs, so it uses the runtime's default COM marshaling for bool.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(10)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object GetVarValue([MarshalAs(UnmanagedType.BStr)] string VarName, bool globalScope);

        /// <summary>
        /// NewValue is packed into a VARIANT from its managed type: passing 3.5 sends a double,
        /// while passing "3.5" sends a BSTR. Any conversion between them happens in the server. A
        /// value written here is read back with GetVarValue using the same VarName and globalScope.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(11)]
        public virtual extern void SetVarValue([MarshalAs(UnmanagedType.BStr)] string VarName, [MarshalAs(UnmanagedType.Struct)] object NewValue, bool globalScope);

        /// <summary>
        /// Both arguments are VARIANTs, so a tool code or node index can be passed as a number or a
        /// string without a managed overload. The same index style is used by TraceTool,
        /// GetToolNode and the spindle calls.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(12)]
        public virtual extern void LoadTool([MarshalAs(UnmanagedType.Struct)] object ToolCode, [MarshalAs(UnmanagedType.Struct)] object KinematicsToolNodeIndex);

        /// <summary>
        /// Name, number, code text, path and flags are passed through unchecked. The meaning of the
        /// flags bits is decided by the server.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(13)]
        public virtual extern void AddSystemSubprogram([MarshalAs(UnmanagedType.BStr)] string ProgName, int ProgNumber, [MarshalAs(UnmanagedType.BStr)] string Code, [MarshalAs(UnmanagedType.BStr)] string FilePath, int flags);

        /// <summary>
        /// Takes the same arguments as AddSystemSubprogram. The matching removal calls are
        /// RemoveAllUserSubprograms and RemoveSubprogram, which takes the same ProgName string.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(14)]
        public virtual extern void AddUserSubprogram([MarshalAs(UnmanagedType.BStr)] string ProgName, int ProgNumber, [MarshalAs(UnmanagedType.BStr)] string Code, [MarshalAs(UnmanagedType.BStr)] string FilePath, int flags);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(15)]
        public virtual extern void RemoveAllSubprograms();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(16)]
        public virtual extern void RemoveAllSystemSubprograms();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(17)]
        public virtual extern void RemoveAllUserSubprograms();

        /// <summary>
        /// xmlOptions crosses as a plain BSTR, and nothing on the managed side parses or validates
        /// it as XML.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(18)]
        public virtual extern void SelectProgramFile([MarshalAs(UnmanagedType.BStr)] string FilePath, [MarshalAs(UnmanagedType.BStr)] string xmlOptions);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(19)]
        public virtual extern void AddPostRestartScript([MarshalAs(UnmanagedType.BStr)] string FilePath);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(20)]
        public virtual extern void AddStartupPage([MarshalAs(UnmanagedType.BStr)] string FilePath);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(21)]
        public virtual extern void SpindleOn([MarshalAs(UnmanagedType.Struct)] object KinematicsSpindleNodeIndex);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(22)]
        public virtual extern void SpindleOff([MarshalAs(UnmanagedType.Struct)] object KinematicsSpindleNodeIndex);

        /// <summary>
        /// szExpr is sent as text, and the result comes back as a VARIANT. A caller expecting a
        /// number should check the runtime type rather than cast blindly, because the server
        /// decides which variant type it returns.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(23)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object Evaluate([MarshalAs(UnmanagedType.BStr)] string szExpr);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(24)]
        public virtual extern void TraceTool([MarshalAs(UnmanagedType.Struct)] object KinematicsToolNodeIndex);

        /// <summary>
        /// If the server returns a SAFEARRAY inside the VARIANT, interop turns it into a managed
        /// array. Callers should inspect the object before indexing it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(25)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object GetReportFiles();

        /// <summary>
        /// The int result is the server's value, passed through unchanged.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(26)]
        public virtual extern int SavePostprocessedCode([MarshalAs(UnmanagedType.BStr)] string FilePath);

        /// <summary>
        /// The returned interface is wrapped in a runtime callable wrapper. That wrapper keeps the
        /// COM node alive until it is collected or released with Marshal.ReleaseComObject.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(27)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern SpindleNode GetSpindleNode([MarshalAs(UnmanagedType.Struct)] object KinematicsSpindleNodeIndex);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(28)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ToolNode GetToolNode([MarshalAs(UnmanagedType.Struct)] object KinematicsToolNodeIndex);

        /// <summary>
        /// Options is optional, and C# may omit it because the class is a COM import. The runtime
        /// then sends Type.Missing, a VARIANT the server sees as a parameter that was not supplied,
        /// rather than null.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(29)]
        public virtual extern void ExecMDI([MarshalAs(UnmanagedType.BStr)] string mdi, [Optional] [MarshalAs(UnmanagedType.Struct)] object Options);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(30)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object GetParam([MarshalAs(UnmanagedType.BStr)] string ParName);

        /// <summary>
        /// Unlike SetVarValue, this returns a bool from the server. GetParam reads the value back
        /// under the same ParName.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(31)]
        public virtual extern bool SetParam([MarshalAs(UnmanagedType.BStr)] string ParName, [MarshalAs(UnmanagedType.Struct)] object NewValue);

        /// <summary>
        /// FileName and LineIndex are passed as given. GetLineCount gives the count for the same
        /// FileName, and no managed code checks LineIndex against it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(32)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetLineText([MarshalAs(UnmanagedType.BStr)] string FileName, int LineIndex);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(33)]
        public virtual extern void SetLineText([MarshalAs(UnmanagedType.BStr)] string FileName, int LineIndex, [MarshalAs(UnmanagedType.BStr)] string NewLineText);

        /// <summary>
        /// Axis is a VARIANT, so an axis can be given as an int or a string, and each arrives with
        /// its own variant type. GetAxisPos reads the position with the same Axis argument.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(34)]
        public virtual extern void SetAxisPos([MarshalAs(UnmanagedType.Struct)] object Axis, double NewPos);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(35)]
        public virtual extern double GetAxisPos([MarshalAs(UnmanagedType.Struct)] object Axis);

        /// <summary>
        /// CartesianPose must be a COM-visible object, because it crosses as an IDispatch pointer.
        /// IKineNearSol2 takes a typed EurekaTransformation instead and returns a Parameter
        /// interface rather than a bool.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(36)]
        public virtual extern bool IKineNearSol([MarshalAs(UnmanagedType.IDispatch)] object CartesianPose, [Optional] [MarshalAs(UnmanagedType.Struct)] object Options);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(37)]
        public virtual extern void Home();

        /// <summary>
        /// Together with GetPostRestartScript(Index), this reads back the scripts added through
        /// AddPostRestartScript by count and index. No managed bounds check is made on Index.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(38)]
        public virtual extern int GetPostRestartScriptCount();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(39)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Script GetPostRestartScript(int Index);

        /// <summary>
        /// A managed array passed as Tools crosses inside the VARIANT as a SAFEARRAY.
        /// SetupTurretPosition sets one position at a time, and ClearTurretPositions uses the same
        /// node index style.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(40)]
        public virtual extern bool SetupTurret([MarshalAs(UnmanagedType.Struct)] object KinematicsTurretNodeIndex, [MarshalAs(UnmanagedType.Struct)] object Tools);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(41)]
        public virtual extern void RemoveSubprogram([MarshalAs(UnmanagedType.BStr)] string ProgName);

        /// <summary>
        /// An offset is addressed by three values: AxisName, offsetType and OffsetNumber.
        /// GetAxisOffset must be given the same three values to read back what was set here.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(42)]
        public virtual extern void SetAxisOffset([MarshalAs(UnmanagedType.BStr)] string AxisName, [MarshalAs(UnmanagedType.Struct)] object offsetType, int OffsetNumber, double NewValue);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(43)]
        public virtual extern double GetAxisOffset([MarshalAs(UnmanagedType.BStr)] string AxisName, [MarshalAs(UnmanagedType.Struct)] object offsetType, int OffsetNumber);

        /// <summary>
        /// This is the line count for the FileName used by GetLineText and SetLineText. Checking
        /// that LineIndex is within it is left to the caller or the server.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(44)]
        public virtual extern int GetLineCount([MarshalAs(UnmanagedType.BStr)] string FileName);

        /// <summary>
        /// The seven trailing options are optional VARIANTs. A C# call such as FormatNumber(1.5, 0,
        /// 3, 4) leaves all seven out, and each is sent as a missing-argument VARIANT, so the
        /// server sees MaxNum, DecPoint, LeadingZeros and the rest as not supplied. Passing any of
        /// them explicitly sends that value with its managed type.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(45)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string FormatNumber(double Value, int nBlank, int nFrac, int nDigit, [Optional] [MarshalAs(UnmanagedType.Struct)] object MaxNum, [Optional] [MarshalAs(UnmanagedType.Struct)] object DecPoint, [Optional] [MarshalAs(UnmanagedType.Struct)] object LeadingZeros, [Optional] [MarshalAs(UnmanagedType.Struct)] object SignPlus, [Optional] [MarshalAs(UnmanagedType.Struct)] object TrailingZeros, [Optional] [MarshalAs(UnmanagedType.Struct)] object Scale, [Optional] [MarshalAs(UnmanagedType.Struct)] object Separator);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(46)]
        public virtual extern void SaveReportFiles();

        /// <summary>
        /// Options follows the same omitted-argument rule as ExecMDI. The int result is returned
        /// from the server unchanged.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(47)]
        public virtual extern int ExecEurekaScriptCommand([MarshalAs(UnmanagedType.BStr)] string command, [Optional] [MarshalAs(UnmanagedType.Struct)] object Options);

        /// <summary>
        /// Addresses a work reference by WorkReferenceIndex. The default work references use their
        /// own Index space, through SetDefaultWorkReference and the related getters.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(51)]
        public virtual extern bool SetWorkReference(int WorkReferenceIndex, double x, double y, double z);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(53)]
        public virtual extern bool SetupTurretPosition([MarshalAs(UnmanagedType.Struct)] object KinematicsTurretNodeIndex, int Position, [MarshalAs(UnmanagedType.Struct)] object ToolCode);

        /// <summary>
        /// Writes one entry of the default work reference list. GetDefaultWorkReferencesCount gives
        /// that list's size, and RemoveAllDefaultWorkReferences empties it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(54)]
        public virtual extern bool SetDefaultWorkReference(int Index, double x, double y, double z);

        /// <summary>
        /// Returns the coordinates as an EurekaVec3d interface wrapper rather than three doubles,
        /// unlike the setter, which takes x, y and z separately.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(55)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern EurekaVec3d GetDefaultWorkReference(int Index);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(56)]
        public virtual extern int GetDefaultWorkReferencesCount();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(57)]
        public virtual extern void RemoveAllDefaultWorkReferences();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(58)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetWorkReferenceName(int WorkReferenceIndex);

        /// <summary>
        /// Returns an int for the entry at Index in the default list. Valid values of Index are
        /// bounded by GetDefaultWorkReferencesCount, and nothing here checks them.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(59)]
        public virtual extern int GetDefaultWorkReferenceIndex(int Index);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(60)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern EurekaVec3d GetWorkReference(int WorkReferenceIndex);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(61)]
        public virtual extern int GetWorkReferencesCount();

        /// <summary>
        /// Looks up by name the index used by GetWorkReference and SetWorkReference.
        /// GetWorkReferenceName goes the other way.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(62)]
        public virtual extern int GetWorkReferenceIndex([MarshalAs(UnmanagedType.BStr)] string WorkReferenceName);

        /// <summary>
        /// Returns a TreeNode wrapper. The OnCurrentRobotToolFrameChanged event is declared below
        /// for the same frame.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(63)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern TreeNode GetCurrentRobotToolFrame();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(64)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern TreeNode GetCurrentRobotObjectFrame();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(66)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern EurekaTransformation GetCurrentRobotPose();

        /// <summary>
        /// jointIndex is passed as a plain int, with no managed range check.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(67)]
        public virtual extern double GetCurrentRobotJointPosition(int jointIndex);

        /// <summary>
        /// MessageType and MessageCode are optional VARIANTs. Left out in C#, they are sent as
        /// missing arguments rather than as zero.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(68)]
        public virtual extern void PrintMessage([MarshalAs(UnmanagedType.BStr)] string theMessage, [Optional] [MarshalAs(UnmanagedType.Struct)] object MessageType, [Optional] [MarshalAs(UnmanagedType.Struct)] object MessageCode);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(70)]
        public virtual extern int GetAxesCount();

        /// <summary>
        /// Params must be a COM Parameters object. A null reference crosses as a null interface
        /// pointer, and the server decides what happens with it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(74)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string Renum([MarshalAs(UnmanagedType.BStr)] string sourceCode, [MarshalAs(UnmanagedType.Interface)] Parameters Params);

        /// <summary>
        /// posArray travels as a VARIANT, so a managed array arrives as a SAFEARRAY. MoveTo2 takes
        /// a typed Parameters object and an int of flags instead.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(79)]
        public virtual extern bool MoveTo([MarshalAs(UnmanagedType.Struct)] object posArray);

        /// <summary>
        /// Uses the same turret node index style as SetupTurret, SetupTurretPosition and
        /// HitTurretPosition.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(82)]
        public virtual extern void ClearTurretPositions([MarshalAs(UnmanagedType.Struct)] object KinematicsTurretNodeIndex);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(83)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern EurekaVec3d GetBaseReferencePoint();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(84)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern TreeNode GetFixtureByIndex(int nodeIndex);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(85)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern TreeNode GetWorkpieceByIndex(int nodeIndex);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(86)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern TreeNode GetTurretNode();

        /// <summary>
        /// Returns a TreeNodes collection wrapper for the given MotorIndex.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(87)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern TreeNodes GetSpindlesByMotorIndex(int MotorIndex);

        /// <summary>
        /// wp_index is optional. When left out it is sent as a missing argument rather than as
        /// index zero.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(89)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern EurekaVec3d CalculateWorkOffset(double x, double y, double z, [Optional] [MarshalAs(UnmanagedType.Struct)] object wp_index);

        /// <summary>
        /// Read back with GetAxisDefaultWorkOffset using the same AxisName and OffsetNumber.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(90)]
        public virtual extern void SetAxisDefaultWorkOffset([MarshalAs(UnmanagedType.BStr)] string AxisName, int OffsetNumber, double OffsetValue);

        /// <summary>
        /// Forms a group with ClearToolWarehousePositions, GetToolWarehouseNumPositions and
        /// HitToolWarehousePosition, all addressed by the same warehouse node index VARIANT.
        /// Position values are not checked on the managed side against
        /// GetToolWarehouseNumPositions.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(92)]
        public virtual extern bool SetupToolWarehousePosition([MarshalAs(UnmanagedType.Struct)] object KinematicsToolWarehouseNodeIndex, int Position, [MarshalAs(UnmanagedType.Struct)] object ToolCode);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(93)]
        public virtual extern void ClearToolWarehousePositions([MarshalAs(UnmanagedType.Struct)] object KinematicsToolWarehouseNodeIndex);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(94)]
        public virtual extern int GetToolWarehouseNumPositions([MarshalAs(UnmanagedType.Struct)] object KinematicsToolWarehouseNodeIndex);

        /// <summary>
        /// Returns a BSTR for the given position, or null if the server returns a null BSTR.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(95)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string HitToolWarehousePosition([MarshalAs(UnmanagedType.Struct)] object KinematicsToolWarehouseNodeIndex, int Position);

        /// <summary>
        /// ArgType is a plain int whose values are interpreted only by the server.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(96)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string FormatCall([MarshalAs(UnmanagedType.BStr)] string ArgValue, int ArgType);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(97)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string FormatComment([MarshalAs(UnmanagedType.BStr)] string OrgText);

        /// <summary>
        /// The three paths are passed as text, and Options must be a COM Parameters object. The
        /// bool result is the server's.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(98)]
        public virtual extern bool MergeFiles([MarshalAs(UnmanagedType.BStr)] string SrcFile, [MarshalAs(UnmanagedType.BStr)] string RefFile, [MarshalAs(UnmanagedType.BStr)] string DstFile, [MarshalAs(UnmanagedType.Interface)] Parameters Options);

        /// <summary>
        /// KineIndex is a VARIANT like the other node index arguments. The result is wrapped as a
        /// NozzleNode interface.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(99)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern NozzleNode GetNozzleNode([MarshalAs(UnmanagedType.Struct)] object KineIndex);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(100)]
        public virtual extern bool MoveTo2([MarshalAs(UnmanagedType.Interface)] Parameters Axes, int flags);

        /// <summary>
        /// Unlike GetParam, this returns and SetAptPar takes a string value, so no VARIANT
        /// conversion takes place.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(101)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetAptPar([MarshalAs(UnmanagedType.BStr)] string Name);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(102)]
        public virtual extern void SetAptPar([MarshalAs(UnmanagedType.BStr)] string Name, [MarshalAs(UnmanagedType.BStr)] string Value);

        /// <summary>
        /// Takes the same Axis VARIANT as GetAxisPos, plus an Abs flag and optional Options.
        /// Omitting Options sends a missing argument.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(103)]
        public virtual extern double GetAxisPosEx([MarshalAs(UnmanagedType.Struct)] object Axis, bool Abs, [Optional] [MarshalAs(UnmanagedType.Struct)] object Options);

        /// <summary>
        /// Language is sent as a plain string next to the script path, and neither is checked on
        /// the managed side.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(106)]
        public virtual extern void AddControllerScript([MarshalAs(UnmanagedType.BStr)] string FilePath, [MarshalAs(UnmanagedType.BStr)] string Language);

        /// <summary>
        /// Pose must be a COM EurekaTransformation object, for example one obtained from
        /// GetCurrentRobotPose. The result is a Parameter interface wrapper.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(107)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Parameter IKineNearSol2([MarshalAs(UnmanagedType.Interface)] EurekaTransformation Pose, [Optional] [MarshalAs(UnmanagedType.Struct)] object Options);

        /// <summary>
        /// Takes the same turret index VARIANT as SetupTurretPosition and returns the server's
        /// string for that Position.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(108)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string HitTurretPosition([MarshalAs(UnmanagedType.Struct)] object KinematicsTurretNodeIndex, int Position);

        /// <summary>
        /// The seven doubles are passed by value in the order shown, and Options follows the usual
        /// omitted-argument rule. The result is a Parameter interface wrapper.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(109)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Parameter ComputeExtAxTargetUsinToolDir(double x, double y, double z, double i, double j, double k, double rotz, [Optional] [MarshalAs(UnmanagedType.Struct)] object Options);

        /// <summary>
        /// Reads the value stored through SetAxisDefaultWorkOffset for the same AxisName and
        /// OffsetNumber.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(110)]
        public virtual extern double GetAxisDefaultWorkOffset([MarshalAs(UnmanagedType.BStr)] string AxisName, int OffsetNumber);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(113)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern TreeNode GetToolWarehouseNode();

        /// <summary>
        /// Takes one bool. It does not name an event, unlike InitializeEvent, which takes an event
        /// name as well.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(114)]
        public virtual extern void InitializeInterfaceEvent(bool Value);

        /// <summary>
        /// eventName crosses as a BSTR and is not checked on the managed side against the events
        /// declared below.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(115)]
        public virtual extern void InitializeEvent([MarshalAs(UnmanagedType.BStr)] string eventName, bool Value);

        // The events of the source interface; subscribing advises a sink on the object's connection point.
        public virtual extern event IEurekaControllerEvents_OnLineExecutedEventHandler OnLineExecuted;
        /// <summary>
        /// Each event uses its own delegate type from the source interface, and that delegate fixes
        /// the handler signature. The connection made on subscribing is dropped again when handlers
        /// are removed with -=.
        /// </summary>
        public virtual extern event IEurekaControllerEvents_OnRestartEventHandler OnRestart;
        public virtual extern event IEurekaControllerEvents_OnToolChangedEventHandler OnToolChanged;
        public virtual extern event IEurekaControllerEvents_OnActivateLengthCompensationEventHandler OnActivateLengthCompensation;
        public virtual extern event IEurekaControllerEvents_OnActivateRadiusCompensationEventHandler OnActivateRadiusCompensation;
        public virtual extern event IEurekaControllerEvents_OnSpindleChangedEventHandler OnSpindleChanged;
        public virtual extern event IEurekaControllerEvents_OnPostProcBeginFileEventHandler OnPostProcBeginFile;
        public virtual extern event IEurekaControllerEvents_OnPostProcEndFileEventHandler OnPostProcEndFile;
        public virtual extern event IEurekaControllerEvents_OnPostProcInsertEventHandler OnPostProcInsert;
        /// <summary>
        /// Subscribed the same way as the other events, through the IEurekaControllerEvents_Event
        /// interface the class implements.
        /// </summary>
        public virtual extern event IEurekaControllerEvents_OnEndEventHandler OnEnd;
        public virtual extern event IEurekaControllerEvents_OnPostProcFileSavedEventHandler OnPostProcFileSaved;
        public virtual extern event IEurekaControllerEvents_OnPostProcStartSavingOutputEventHandler OnPostProcStartSavingOutput;
        public virtual extern event IEurekaControllerEvents_OnPostProcEndSavingOutputEventHandler OnPostProcEndSavingOutput;
        public virtual extern event IEurekaControllerEvents_OnCoolingChangedEventHandler OnCoolingChanged;
        public virtual extern event IEurekaControllerEvents_OnCallSubEventHandler OnCallSub;
        public virtual extern event IEurekaControllerEvents_OnFeedrateChangedEventHandler OnFeedrateChanged;
        public virtual extern event IEurekaControllerEvents_OnPostProcGohomeEventHandler OnPostProcGohome;
        public virtual extern event IEurekaControllerEvents_OnPostProcPPrintEventHandler OnPostProcPPrint;
        public virtual extern event IEurekaControllerEvents_OnPostProcBreakEventHandler OnPostProcBreak;
        public virtual extern event IEurekaControllerEvents_OnPostProcBeforeSaveOutputEventHandler OnPostProcBeforeSaveOutput;
        /// <summary>
        /// Handlers receive the arguments defined by the
        /// IEurekaControllerEvents_OnParseLineEventHandler delegate, as sent by the server.
        /// </summary>
        public virtual extern event IEurekaControllerEvents_OnParseLineEventHandler OnParseLine;
        public virtual extern event IEurekaControllerEvents_OnPostProcProbeEventHandler OnPostProcProbe;
        public virtual extern event IEurekaControllerEvents_OnPostProcTorchEventHandler OnPostProcTorch;
        public virtual extern event IEurekaControllerEvents_OnCurrentRobotObjectFrameChangedEventHandler OnCurrentRobotObjectFrameChanged;
        public virtual extern event IEurekaControllerEvents_OnCurrentRobotToolFrameChangedEventHandler OnCurrentRobotToolFrameChanged;
        public virtual extern event IEurekaControllerEvents_OnPostProcWavelingEventHandler OnPostProcWaveling;
        public virtual extern event IEurekaControllerEvents_OnBeginSequenceEventHandler OnBeginSequence;
        public virtual extern event IEurekaControllerEvents_OnEndSequenceEventHandler OnEndSequence;
        public virtual extern event IEurekaControllerEvents_OnPostProcTransEventHandler OnPostProcTrans;
        public virtual extern event IEurekaControllerEvents_OnCommentEventHandler OnComment;
        public virtual extern event IEurekaControllerEvents_OnNozzleChangedEventHandler OnNozzleChanged;
        public virtual extern event IEurekaControllerEvents_OnPostProcTlcorEventHandler OnPostProcTlcor;
        public virtual extern event IEurekaControllerEvents_OnPostProcCutcomEventHandler OnPostProcCutcom;
        public virtual extern event IEurekaControllerEvents_OnPostProcDelayEventHandler OnPostProcDelay;
        /// <summary>
        /// The last event of the source interface. Adding an event means declaring it in the event
        /// interface with a matching delegate, in addition to declaring it here.
        /// </summary>
        public virtual extern event IEurekaControllerEvents_OnPostProcCsysEventHandler OnPostProcCsys;
    }
}
