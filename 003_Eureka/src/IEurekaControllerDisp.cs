/*
 * Declares the late-bound COM contract through which managed code drives an external controller
 * object. Through it, callers read and write variables and parameters, load tools and subprograms,
 * move axes, manage work references and format output text. The interface has no implementation of
 * its own, and the runtime forwards each call to IDispatch::Invoke on the COM object, choosing the
 * member by its DispId. So the ids here, not the order of members, must agree with the server.
 * Strings cross as BSTRs, and object parameters and results cross as VARIANTs.
 */
namespace Eureka
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ComImport together with InterfaceIsIDispatch means no vtable layout is relied on; the GUID
    /// must match the interface identity the COM object reports, and every member below is reached
    /// only through its DispId.
    /// </summary>
    [ComImport, GuidAttribute("f7a0b792-c060-41a6-b3d1-6fa70fc2a4ce"), TypeLibType(TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IEurekaControllerDisp
    {
        /// <summary>
        /// The result arrives as a VARIANT unwrapped into object, so its runtime type depends on
        /// what the server stored, and callers must test or convert it before use; the bool
        /// argument is marshaled as a VARIANT_BOOL.
        /// </summary>
        [DispId(10)]
        object GetVarValue([In, MarshalAs(UnmanagedType.BStr)] string VarName, [In] bool globalScope);
        /// <summary>
        /// NewValue is marshaled as a VARIANT, so a boxed number, a string or any other
        /// VARIANT-compatible value is accepted, and the server decides how that type is handled.
        /// </summary>
        [DispId(11)]
        void SetVarValue([In, MarshalAs(UnmanagedType.BStr)] string VarName, [In, MarshalAs(UnmanagedType.Struct)] object NewValue, [In] bool globalScope);
        /// <summary>
        /// Both arguments are VARIANTs; the same loose typing applies to every object parameter in
        /// this interface that is tagged UnmanagedType.Struct.
        /// </summary>
        [DispId(12)]
        void LoadTool([In, MarshalAs(UnmanagedType.Struct)] object ToolCode, [In, MarshalAs(UnmanagedType.Struct)] object KinematicsToolNodeIndex);
        [DispId(13)]
        void AddSystemSubprogram([In, MarshalAs(UnmanagedType.BStr)] string ProgName, [In] int ProgNumber, [In, MarshalAs(UnmanagedType.BStr)] string Code, [In, MarshalAs(UnmanagedType.BStr)] string FilePath, [In] int flags);
        [DispId(14)]
        void AddUserSubprogram([In, MarshalAs(UnmanagedType.BStr)] string ProgName, [In] int ProgNumber, [In, MarshalAs(UnmanagedType.BStr)] string Code, [In, MarshalAs(UnmanagedType.BStr)] string FilePath, [In] int flags);
        [DispId(15)]
        void RemoveAllSubprograms();
        [DispId(0x10)]
        void RemoveAllSystemSubprograms();
        [DispId(0x11)]
        void RemoveAllUserSubprograms();
        [DispId(0x12)]
        void SelectProgramFile([In, MarshalAs(UnmanagedType.BStr)] string FilePath, [In, MarshalAs(UnmanagedType.BStr)] string xmlOptions);
        [DispId(0x13)]
        void AddPostRestartScript([In, MarshalAs(UnmanagedType.BStr)] string FilePath);
        /// <summary>
        /// DispId(20) equals 0x14, so it follows 0x13 and precedes 0x15 in one contiguous run;
        /// mixing decimal and hex literals does not change the ids.
        /// </summary>
        [DispId(20)]
        void AddStartupPage([In, MarshalAs(UnmanagedType.BStr)] string FilePath);
        [DispId(0x15)]
        void SpindleOn([In, MarshalAs(UnmanagedType.Struct)] object KinematicsSpindleNodeIndex);
        [DispId(0x16)]
        void SpindleOff([In, MarshalAs(UnmanagedType.Struct)] object KinematicsSpindleNodeIndex);
        [DispId(0x17)]
        object Evaluate([In, MarshalAs(UnmanagedType.BStr)] string szExpr);
        [DispId(0x18)]
        void TraceTool([In, MarshalAs(UnmanagedType.Struct)] object KinematicsToolNodeIndex);
        /// <summary>
        /// The return is an untyped VARIANT, so its shape is set entirely by the server and must be
        /// inspected at run time.
        /// </summary>
        [DispId(0x19)]
        object GetReportFiles();
        [DispId(0x1a)]
        int SavePostprocessedCode([In, MarshalAs(UnmanagedType.BStr)] string FilePath);
        [DispId(0x1b)]
        SpindleNode GetSpindleNode([In, MarshalAs(UnmanagedType.Struct)] object KinematicsSpindleNodeIndex);
        [DispId(0x1c)]
        ToolNode GetToolNode([In, MarshalAs(UnmanagedType.Struct)] object KinematicsToolNodeIndex);
        /// <summary>
        /// Options is Optional, so a C# caller may leave it out; the runtime then passes
        /// Type.Missing, which is sent as a missing-argument VARIANT instead of a value.
        /// </summary>
        [DispId(0x1d)]
        void ExecMDI([In, MarshalAs(UnmanagedType.BStr)] string mdi, [MarshalAs(UnmanagedType.Struct), In, Optional] object Options);
        [DispId(30)]
        object GetParam([In, MarshalAs(UnmanagedType.BStr)] string ParName);
        [DispId(0x1f)]
        bool SetParam([In, MarshalAs(UnmanagedType.BStr)] string ParName, [In, MarshalAs(UnmanagedType.Struct)] object NewValue);
        [DispId(0x20)]
        string GetLineText([In, MarshalAs(UnmanagedType.BStr)] string FileName, [In] int LineIndex);
        [DispId(0x21)]
        void SetLineText([In, MarshalAs(UnmanagedType.BStr)] string FileName, [In] int LineIndex, [In, MarshalAs(UnmanagedType.BStr)] string NewLineText);
        [DispId(0x22)]
        void SetAxisPos([In, MarshalAs(UnmanagedType.Struct)] object Axis, [In] double NewPos);
        [DispId(0x23)]
        double GetAxisPos([In, MarshalAs(UnmanagedType.Struct)] object Axis);
        /// <summary>
        /// CartesianPose is sent as a raw IDispatch pointer, so the object passed must expose
        /// IDispatch, unlike the Struct-marshaled arguments, which also accept plain values.
        /// </summary>
        [DispId(0x24)]
        bool IKineNearSol([In, MarshalAs(UnmanagedType.IDispatch)] object CartesianPose, [MarshalAs(UnmanagedType.Struct), Optional, In] object Options);
        [DispId(0x25)]
        void Home();
        [DispId(0x26)]
        int GetPostRestartScriptCount();
        /// <summary>
        /// Index pairs with the count from GetPostRestartScriptCount at 0x26; nothing on the
        /// managed side checks its range, so an out-of-range index is handled only by the server.
        /// </summary>
        [DispId(0x27)]
        Script GetPostRestartScript([In] int Index);
        [DispId(40)]
        bool SetupTurret([In, MarshalAs(UnmanagedType.Struct)] object KinematicsTurretNodeIndex, [In, MarshalAs(UnmanagedType.Struct)] object Tools);
        [DispId(0x29)]
        void RemoveSubprogram([In, MarshalAs(UnmanagedType.BStr)] string ProgName);
        [DispId(0x2a)]
        void SetAxisOffset([In, MarshalAs(UnmanagedType.BStr)] string AxisName, [In, MarshalAs(UnmanagedType.Struct)] object offsetType, [In] int OffsetNumber, [In] double NewValue);
        [DispId(0x2b)]
        double GetAxisOffset([In, MarshalAs(UnmanagedType.BStr)] string AxisName, [In, MarshalAs(UnmanagedType.Struct)] object offsetType, [In] int OffsetNumber);
        [DispId(0x2c)]
        int GetLineCount([In, MarshalAs(UnmanagedType.BStr)] string FileName);
        /// <summary>
        /// Only Value and the three int counts are required. The seven trailing VARIANT options may
        /// each be omitted, and a caller that wants a later one, such as Scale, can use a named
        /// argument so the skipped ones still go as missing.
        /// </summary>
        [DispId(0x2d)]
        string FormatNumber([In] double Value, [In] int nBlank, [In] int nFrac, [In] int nDigit, [MarshalAs(UnmanagedType.Struct), Optional, In] object MaxNum, [MarshalAs(UnmanagedType.Struct), In, Optional] object DecPoint, [MarshalAs(UnmanagedType.Struct), Optional, In] object LeadingZeros, [MarshalAs(UnmanagedType.Struct), In, Optional] object SignPlus, [In, MarshalAs(UnmanagedType.Struct), Optional] object TrailingZeros, [MarshalAs(UnmanagedType.Struct), Optional, In] object Scale, [In, MarshalAs(UnmanagedType.Struct), Optional] object Separator);
        [DispId(0x2e)]
        void SaveReportFiles();
        [DispId(0x2f)]
        int ExecEurekaScriptCommand([In, MarshalAs(UnmanagedType.BStr)] string command, [In, MarshalAs(UnmanagedType.Struct), Optional] object Options);
        /// <summary>
        /// Ids 0x30 to 0x32 are not declared, so any server members with those ids cannot be called
        /// through this interface; adding one means declaring it with its exact id.
        /// </summary>
        [DispId(0x33)]
        bool SetWorkReference([In] int WorkReferenceIndex, [In] double x, [In] double y, [In] double z);
        [DispId(0x35)]
        bool SetupTurretPosition([In, MarshalAs(UnmanagedType.Struct)] object KinematicsTurretNodeIndex, [In] int Position, [In, MarshalAs(UnmanagedType.Struct)] object ToolCode);
        [DispId(0x36)]
        bool SetDefaultWorkReference([In] int Index, [In] double x, [In] double y, [In] double z);
        /// <summary>
        /// Reading entries pairs this call with GetDefaultWorkReferencesCount at 0x38; Index is
        /// passed unchecked to the server.
        /// </summary>
        [DispId(0x37)]
        EurekaVec3d GetDefaultWorkReference([In] int Index);
        [DispId(0x38)]
        int GetDefaultWorkReferencesCount();
        [DispId(0x39)]
        void RemoveAllDefaultWorkReferences();
        [DispId(0x3a)]
        string GetWorkReferenceName([In] int WorkReferenceIndex);
        [DispId(0x3b)]
        int GetDefaultWorkReferenceIndex([In] int Index);
        [DispId(60)]
        EurekaVec3d GetWorkReference([In] int WorkReferenceIndex);
        [DispId(0x3d)]
        int GetWorkReferencesCount();
        [DispId(0x3e)]
        int GetWorkReferenceIndex([In, MarshalAs(UnmanagedType.BStr)] string WorkReferenceName);
        [DispId(0x3f)]
        TreeNode GetCurrentRobotToolFrame();
        [DispId(0x40)]
        TreeNode GetCurrentRobotObjectFrame();
        [DispId(0x42)]
        EurekaTransformation GetCurrentRobotPose();
        [DispId(0x43)]
        double GetCurrentRobotJointPosition([In] int jointIndex);
        [DispId(0x44)]
        void PrintMessage([In, MarshalAs(UnmanagedType.BStr)] string theMessage, [MarshalAs(UnmanagedType.Struct), Optional, In] object MessageType, [MarshalAs(UnmanagedType.Struct), Optional, In] object MessageCode);
        /// <summary>
        /// DispId(70) is 0x46; 0x45 has no member here, and 0x47 through 0x49 are skipped before
        /// Renum at 0x4a.
        /// </summary>
        [DispId(70)]
        int GetAxesCount();
        /// <summary>
        /// Params is marshaled as a COM interface pointer rather than a VARIANT, so a Parameters
        /// instance must be supplied here, not a plain value.
        /// </summary>
        [DispId(0x4a)]
        string Renum([In, MarshalAs(UnmanagedType.BStr)] string sourceCode, [MarshalAs(UnmanagedType.Interface), In] Parameters Params);
        [DispId(0x4f)]
        bool MoveTo([In, MarshalAs(UnmanagedType.Struct)] object posArray);
        [DispId(0x52)]
        void ClearTurretPositions([In, MarshalAs(UnmanagedType.Struct)] object KinematicsTurretNodeIndex);
        [DispId(0x53)]
        EurekaVec3d GetBaseReferencePoint();
        [DispId(0x54)]
        TreeNode GetFixtureByIndex([In] int nodeIndex);
        [DispId(0x55)]
        TreeNode GetWorkpieceByIndex([In] int nodeIndex);
        [DispId(0x56)]
        TreeNode GetTurretNode();
        [DispId(0x57)]
        TreeNodes GetSpindlesByMotorIndex([In] int MotorIndex);
        /// <summary>
        /// wp_index is the only optional argument; when it is omitted, the server receives a
        /// missing-argument VARIANT and picks its own default.
        /// </summary>
        [DispId(0x59)]
        EurekaVec3d CalculateWorkOffset([In] double x, [In] double y, [In] double z, [Optional, In, MarshalAs(UnmanagedType.Struct)] object wp_index);
        [DispId(90)]
        void SetAxisDefaultWorkOffset([In, MarshalAs(UnmanagedType.BStr)] string AxisName, [In] int OffsetNumber, [In] double OffsetValue);
        [DispId(0x5c)]
        bool SetupToolWarehousePosition([In, MarshalAs(UnmanagedType.Struct)] object KinematicsToolWarehouseNodeIndex, [In] int Position, [In, MarshalAs(UnmanagedType.Struct)] object ToolCode);
        [DispId(0x5d)]
        void ClearToolWarehousePositions([In, MarshalAs(UnmanagedType.Struct)] object KinematicsToolWarehouseNodeIndex);
        [DispId(0x5e)]
        int GetToolWarehouseNumPositions([In, MarshalAs(UnmanagedType.Struct)] object KinematicsToolWarehouseNodeIndex);
        [DispId(0x5f)]
        string HitToolWarehousePosition([In, MarshalAs(UnmanagedType.Struct)] object KinematicsToolWarehouseNodeIndex, [In] int Position);
        [DispId(0x60)]
        string FormatCall([In, MarshalAs(UnmanagedType.BStr)] string ArgValue, [In] int ArgType);
        [DispId(0x61)]
        string FormatComment([In, MarshalAs(UnmanagedType.BStr)] string OrgText);
        [DispId(0x62)]
        bool MergeFiles([In, MarshalAs(UnmanagedType.BStr)] string SrcFile, [In, MarshalAs(UnmanagedType.BStr)] string RefFile, [In, MarshalAs(UnmanagedType.BStr)] string DstFile, [MarshalAs(UnmanagedType.Interface), In] Parameters Options);
        [DispId(0x63)]
        NozzleNode GetNozzleNode([In, MarshalAs(UnmanagedType.Struct)] object KineIndex);
        /// <summary>
        /// DispId(100) is 0x64, which places MoveTo2 right after GetNozzleNode at 0x63. Unlike
        /// MoveTo at 0x4f, which takes its positions as one VARIANT, it takes a Parameters
        /// interface plus an int flags value.
        /// </summary>
        [DispId(100)]
        bool MoveTo2([In, MarshalAs(UnmanagedType.Interface)] Parameters Axes, [In] int flags);
        [DispId(0x65)]
        string GetAptPar([In, MarshalAs(UnmanagedType.BStr)] string Name);
        [DispId(0x66)]
        void SetAptPar([In, MarshalAs(UnmanagedType.BStr)] string Name, [In, MarshalAs(UnmanagedType.BStr)] string Value);
        [DispId(0x67)]
        double GetAxisPosEx([In, MarshalAs(UnmanagedType.Struct)] object Axis, [In] bool Abs, [In, MarshalAs(UnmanagedType.Struct), Optional] object Options);
        [DispId(0x6a)]
        void AddControllerScript([In, MarshalAs(UnmanagedType.BStr)] string FilePath, [In, MarshalAs(UnmanagedType.BStr)] string Language);
        /// <summary>
        /// Unlike IKineNearSol at 0x24, which takes the pose as IDispatch and returns bool, this
        /// member passes an EurekaTransformation as an interface pointer and returns a Parameter
        /// object.
        /// </summary>
        [DispId(0x6b)]
        Parameter IKineNearSol2([In, MarshalAs(UnmanagedType.Interface)] EurekaTransformation Pose, [MarshalAs(UnmanagedType.Struct), Optional, In] object Options);
        [DispId(0x6c)]
        string HitTurretPosition([In, MarshalAs(UnmanagedType.Struct)] object KinematicsTurretNodeIndex, [In] int Position);
        /// <summary>
        /// All seven doubles are required and passed by value; only Options may be left out.
        /// </summary>
        [DispId(0x6d)]
        Parameter ComputeExtAxTargetUsinToolDir([In] double x, [In] double y, [In] double z, [In] double i, [In] double j, [In] double k, [In] double rotz, [MarshalAs(UnmanagedType.Struct), In, Optional] object Options);
        [DispId(110)]
        double GetAxisDefaultWorkOffset([In, MarshalAs(UnmanagedType.BStr)] string AxisName, [In] int OffsetNumber);
        [DispId(0x71)]
        TreeNode GetToolWarehouseNode();
        /// <summary>
        /// The bool is marshaled as a VARIANT_BOOL; unlike InitializeEvent below, this call names
        /// no event.
        /// </summary>
        [DispId(0x72)]
        void InitializeInterfaceEvent([In] bool Value);
        [DispId(0x73)]
        void InitializeEvent([In, MarshalAs(UnmanagedType.BStr)] string eventName, [In] bool Value);
    }
}
