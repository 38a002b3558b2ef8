/*
 * Declares a COM-imported tool path class whose every method is an extern stub that the runtime
 * forwards to the underlying COM object, so the class itself holds no fields and all path state
 * lives on the COM side. Callers build a path in one of three ways: by appending moves through the
 * Add methods, which each return the new ToolPathElement; by loading text or files through the
 * Create methods; or by generating it on a shape. They then reshape it with the fitting,
 * splitting, transform and lead methods and read it back as text through WriteApt or WriteISO.
 */
namespace Eureka {
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// The Guid is the CLSID COM uses when a caller writes new ToolPathClass().
    /// ClassInterfaceType.None means members are reached only through the listed interfaces, and
    /// FCanCreate marks the coclass as creatable.
    /// </summary>
    [Guid("19975716-CB70-4176-B690-B021C0C82169")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport()]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class ToolPathClass : IEurekaToolPathDisp, ToolPath {
        
        /// <summary>
        /// InternalCall leaves the body to the runtime, and DispId 10 is the member ID that
        /// late-bound callers use through IDispatch. The args object is marshaled as a VARIANT, so
        /// any variant-compatible value can go in.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(10)]
        public virtual extern bool ApplyFilter([MarshalAs(UnmanagedType.BStr)] string FilterName, [MarshalAs(UnmanagedType.Struct)] object args);
        
        /// <summary>
        /// NewRefNode goes across as a raw IDispatch pointer, and the copy comes back as a ToolPath
        /// interface wrapped in a runtime callable wrapper.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(11)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ToolPath Clone([MarshalAs(UnmanagedType.IDispatch)] object NewRefNode);
        
        /// <summary>
        /// TargetPose is typed object but marshaled as IDispatch, so the argument has to be a COM
        /// object; the returned ToolPathElement is the move that was just appended.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(12)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ToolPathElement AddMoveL([MarshalAs(UnmanagedType.IDispatch)] object TargetPose);
        
        /// <summary>
        /// The text is passed as a BSTR. This overload returns nothing, whereas CreateFromAptFile
        /// and CreateFromAptFileEx report a bool.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(13)]
        public virtual extern void CreateFromApt([MarshalAs(UnmanagedType.BStr)] string AptText);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(14)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string WriteApt();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(15)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ToolPathElement AddMoveC([MarshalAs(UnmanagedType.IDispatch)] object InterPoint, [MarshalAs(UnmanagedType.IDispatch)] object EndPose);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(16)]
        public virtual extern bool CreateOnShape([MarshalAs(UnmanagedType.IDispatch)] object Shape, [MarshalAs(UnmanagedType.IDispatch)] object Parameters);
        
        /// <summary>
        /// The controller is passed as an untyped IDispatch here and in WriteISO, while
        /// CreateFromAptFileEx takes the typed Controller interface.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(17)]
        public virtual extern void CreateFromISO([MarshalAs(UnmanagedType.BStr)] string NcCode, [MarshalAs(UnmanagedType.IDispatch)] object Controller);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(18)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string WriteISO([MarshalAs(UnmanagedType.IDispatch)] object Controller);
        
        /// <summary>
        /// Two of the seven arguments are ints (MinPoints and InterpPlane) and five are doubles,
        /// all passed by value in the order shown. Swapping two neighbouring doubles still compiles
        /// but silently changes the fit.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(19)]
        public virtual extern bool ArcFitting(int MinPoints, double MinRadius, double MaxRadius, double RadiusTolerance, double MaxPlaneDist, double MaxChordalError, int InterpPlane);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(20)]
        public virtual extern bool LineFitting(double Tolerance);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(21)]
        public virtual extern void ShowRapids(bool bShow);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(23)]
        public virtual extern void SplitArcs(double Tolerance);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(24)]
        public virtual extern void RotateDir(double T, double F);
        
        /// <summary>
        /// All three arguments are plain ints, so a swapped index and value are not caught by the
        /// compiler.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(25)]
        public virtual extern void SetLineColorRange(int startIndex, int endIndex, int c);
        
        /// <summary>
        /// The six doubles are a position x, y, z followed by a vector vx, vy, vz. AddRapidGoto has
        /// the same layout, and AddGoto2 adds an optional Parameters object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(26)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ToolPathElement AddGoto(double x, double y, double z, double vx, double vy, double vz);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(27)]
        public virtual extern int GetRefCount();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(28)]
        public virtual extern void SetDir(double vx, double vy, double vz);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(29)]
        public virtual extern void TransformDir([MarshalAs(UnmanagedType.Interface)] EurekaTransformation T);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(30)]
        public virtual extern void SplitMaxLen(double SegLen);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(31)]
        public virtual extern bool CreateFromAptFile([MarshalAs(UnmanagedType.BStr)] string FilePath);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(32)]
        public virtual extern bool WriteAptFile([MarshalAs(UnmanagedType.BStr)] string FilePath);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(33)]
        public virtual extern void RotateDir2(double Rt, double Rb, double rz, int flags);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(34)]
        public virtual extern void SplitAt(double l);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(35)]
        public virtual extern void AddLeadIn([MarshalAs(UnmanagedType.Interface)] Parameters pars);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(36)]
        public virtual extern void AddLeadOut([MarshalAs(UnmanagedType.Interface)] Parameters pars);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(38)]
        public virtual extern void InsertAptAt(double l, [MarshalAs(UnmanagedType.BStr)] string apt);
        
        /// <summary>
        /// Nine doubles in three triples: x1..z1, then x2..z2, then the vector vx..vz.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(39)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ToolPathElement AddMoveCZDir(double x1, double y1, double z1, double x2, double y2, double z2, double vx, double vy, double vz);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(40)]
        public virtual extern void Translate(bool UseToolCsys, double dx, double dy, double dz);
        
        /// <summary>
        /// Unlike the IDispatch arguments elsewhere, Controller and Options are marshaled as typed
        /// interface pointers, so only objects implementing those interfaces can be passed.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(41)]
        public virtual extern bool CreateFromAptFileEx([MarshalAs(UnmanagedType.BStr)] string FilePath, [MarshalAs(UnmanagedType.Interface)] Controller Controller, [MarshalAs(UnmanagedType.Interface)] Parameters Options);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(42)]
        public virtual extern void SplitMaxLen2(double SegLen, int flags);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(43)]
        public virtual extern void Transform([MarshalAs(UnmanagedType.Interface)] EurekaTransformation T);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(44)]
        public virtual extern void Reverse();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(45)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ToolPathElement AddRapidGoto(double x, double y, double z, double vx, double vy, double vz);
        
        /// <summary>
        /// Twelve doubles grouped as four triples, in order: xe..ze, vx..vz, xc..zc and nx..nz; the
        /// arguments must follow this order.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(46)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ToolPathElement AddMoveCirc(double xe, double ye, double ze, double vx, double vy, double vz, double xc, double yc, double zc, double nx, double ny, double nz);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(47)]
        public virtual extern void AddApt([MarshalAs(UnmanagedType.BStr)] string apt);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(48)]
        public virtual extern void AddFeedrate(double F, [MarshalAs(UnmanagedType.BStr)] string Units);
        
        /// <summary>
        /// Same argument layout as AddGoto, with OptPars appended as a Parameters interface.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(49)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ToolPathElement AddGoto2(double x, double y, double z, double vx, double vy, double vz, [MarshalAs(UnmanagedType.Interface)] Parameters OptPars);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(50)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ToolPathElement AddRapidGoto2(double x, double y, double z, double vx, double vy, double vz, [MarshalAs(UnmanagedType.Interface)] Parameters OptPars);
        
        /// <summary>
        /// Right selects the side, and OptionalParams is passed as a Parameters interface pointer;
        /// the bool result comes straight from the COM call.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(51)]
        public virtual extern bool RadiusComp2D(bool Right, double Radius, [MarshalAs(UnmanagedType.Interface)] Parameters OptionalParams);
        
        /// <summary>
        /// Plane is a plain int passed unchanged to the COM object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(54)]
        public virtual extern void Mirror(int Plane);
    }
}
