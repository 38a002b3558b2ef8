/*
 * Declares a late-bound COM dispatch interface for a tool path object that lives in an external
 * COM server. No logic runs on the .NET side. The runtime forwards each call through IDispatch
 * using the method's DispId, so that number, not the name or the declaration order, picks the
 * server member that runs. Strings cross as BSTRs, and object arguments marked IDispatch must be
 * COM objects. ToolPath and ToolPathElement results come back as interface pointers that the
 * runtime wraps. Some methods take typed Parameters, Controller or EurekaTransformation
 * interfaces, while others take untyped objects.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Runtime.Versioning;
using System.Security;

namespace Eureka
{
    /// <summary>
    /// The Guid is the interface identifier the runtime asks the server for when an object is cast
    /// to this type. The flags mark it as dispatch-only, so both must agree with what the server
    /// exposes.
    /// </summary>
    [Guid("19975717-cb70-4176-b690-b021c0c82169")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [ComImport]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IEurekaToolPathDisp
    {
        /// <summary>
        /// args is marshalled as a VARIANT, so a boxed number, a string or a COM object can all be
        /// passed; for example, 5 travels as an integer VARIANT. Which kinds a given FilterName
        /// accepts is settled on the server side.
        /// </summary>
        [DispId(10)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool ApplyFilter([MarshalAs(UnmanagedType.BStr)] string FilterName, [MarshalAs(UnmanagedType.Struct)] object args);

        /// <summary>
        /// NewRefNode crosses as an IDispatch pointer, so a .NET object is accepted only if it is
        /// visible to COM. The ToolPath result is a runtime wrapper around the interface pointer
        /// the server returns.
        /// </summary>
        [DispId(11)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        ToolPath Clone([MarshalAs(UnmanagedType.IDispatch)][In] object NewRefNode);

        /// <summary>
        /// The pose is untyped here, so nothing at compile time stops a wrong object; a mismatch
        /// surfaces only when the server handles the call.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(12)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ToolPathElement AddMoveL([MarshalAs(UnmanagedType.IDispatch)][In] object TargetPose);

        /// <summary>
        /// The APT text is passed as a BSTR, so the runtime copies the .NET string into native
        /// memory for the call.
        /// </summary>
        [DispId(13)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void CreateFromApt([MarshalAs(UnmanagedType.BStr)] string AptText);

        /// <summary>
        /// The BSTR result is converted into a new .NET string, so later changes on the server do
        /// not alter it.
        /// </summary>
        [DispId(14)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string WriteApt();

        /// <summary>
        /// Both points cross as IDispatch pointers, in the order InterPoint then EndPose; swapping
        /// them still compiles.
        /// </summary>
        [DispId(15)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ToolPathElement AddMoveC([MarshalAs(UnmanagedType.IDispatch)] [In] object InterPoint, [MarshalAs(UnmanagedType.IDispatch)] [In] object EndPose);

        /// <summary>
        /// Shape and Parameters are both untyped IDispatch objects, unlike AddLeadIn and
        /// RadiusComp2D, which take a typed Parameters interface.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(16)]
        bool CreateOnShape([MarshalAs(UnmanagedType.IDispatch)] [In] object Shape, [MarshalAs(UnmanagedType.IDispatch)] [In] object Parameters);

        /// <summary>
        /// Controller is untyped here, while CreateFromAptFileEx takes a typed Controller, so that
        /// overload rejects other objects at compile time.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(17)]
        void CreateFromISO([MarshalAs(UnmanagedType.BStr)] string NcCode, [MarshalAs(UnmanagedType.IDispatch)] [In] object Controller);

        [DispId(18)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string WriteISO([MarshalAs(UnmanagedType.IDispatch)] [In] object Controller);

        /// <summary>
        /// The seven numeric arguments are positional, and their ranges are not checked on this
        /// side; any int for MinPoints or InterpPlane reaches the server as given.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(19)]
        bool ArcFitting(int MinPoints, double MinRadius, double MaxRadius, double RadiusTolerance, double MaxPlaneDist, double MaxChordalError, int InterpPlane);

        [DispId(20)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool LineFitting(double Tolerance);

        /// <summary>
        /// The flag travels as a Boolean VARIANT, and no value comes back.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(21)]
        void ShowRapids(bool bShow);

        [DispId(23)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SplitArcs(double Tolerance);

        [DispId(24)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void RotateDir(double T, double F);

        /// <summary>
        /// The two indices and the colour value go through as plain integers, with no bounds or
        /// ordering check on this side.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(25)]
        void SetLineColorRange(int startIndex, int endIndex, int c);

        /// <summary>
        /// The six doubles are sent in declaration order, position first and then direction.
        /// AddRapidGoto, AddGoto2 and AddRapidGoto2 share this leading layout.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(26)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ToolPathElement AddGoto(double x, double y, double z, double vx, double vy, double vz);

        [DispId(27)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int GetRefCount();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(28)]
        void SetDir(double vx, double vy, double vz);

        /// <summary>
        /// Takes a typed EurekaTransformation, marshalled as an interface pointer, so only that
        /// interface compiles as the argument; Transform at DispId 43 takes the same type.
        /// </summary>
        [DispId(29)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void TransformDir([MarshalAs(UnmanagedType.Interface)] EurekaTransformation T);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(30)]
        void SplitMaxLen(double SegLen);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(31)]
        bool CreateFromAptFile([MarshalAs(UnmanagedType.BStr)] string FilePath);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(32)]
        bool WriteAptFile([MarshalAs(UnmanagedType.BStr)] string FilePath);

        /// <summary>
        /// flags is an opaque integer passed straight through; its bits are interpreted only by the
        /// server.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(33)]
        void RotateDir2(double Rt, double Rb, double rz, int flags);

        [DispId(34)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SplitAt(double l);

        [DispId(35)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void AddLeadIn([MarshalAs(UnmanagedType.Interface)] Parameters pars);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(36)]
        void AddLeadOut([MarshalAs(UnmanagedType.Interface)] Parameters pars);

        [DispId(38)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void InsertAptAt(double l, [MarshalAs(UnmanagedType.BStr)] string apt);

        [DispId(39)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ToolPathElement AddMoveCZDir(double x1, double y1, double z1, double x2, double y2, double z2, double vx, double vy, double vz);

        [DispId(40)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Translate(bool UseToolCsys, double dx, double dy, double dz);

        /// <summary>
        /// Options and Controller are typed interfaces here, unlike CreateFromISO. The Boolean
        /// result is the only outcome reported to the caller.
        /// </summary>
        [DispId(41)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool CreateFromAptFileEx([MarshalAs(UnmanagedType.BStr)] string FilePath, [MarshalAs(UnmanagedType.Interface)] Controller Controller, [MarshalAs(UnmanagedType.Interface)] Parameters Options);

        /// <summary>
        /// This is the same call shape as SplitMaxLen plus an integer flags argument, which is
        /// forwarded unchanged.
        /// </summary>
        [DispId(42)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SplitMaxLen2(double SegLen, int flags);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(43)]
        void Transform([MarshalAs(UnmanagedType.Interface)] EurekaTransformation T);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(44)]
        void Reverse();

        [DispId(45)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ToolPathElement AddRapidGoto(double x, double y, double z, double vx, double vy, double vz);

        /// <summary>
        /// Twelve doubles are positional, so reordering the groups still compiles but silently
        /// changes what the server receives.
        /// </summary>
        [DispId(46)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ToolPathElement AddMoveCirc(double xe, double ye, double ze, double vx, double vy, double vz, double xc, double yc, double zc, double nx, double ny, double nz);

        [DispId(47)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void AddApt([MarshalAs(UnmanagedType.BStr)] string apt);

        [DispId(48)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void AddFeedrate(double F, [MarshalAs(UnmanagedType.BStr)] string Units);

        /// <summary>
        /// Extends AddGoto's six positional doubles with a typed Parameters interface, which is
        /// marshalled as an interface pointer.
        /// </summary>
        [DispId(49)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ToolPathElement AddGoto2(double x, double y, double z, double vx, double vy, double vz, [MarshalAs(UnmanagedType.Interface)] Parameters OptPars);

        [DispId(50)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ToolPathElement AddRapidGoto2(double x, double y, double z, double vx, double vy, double vz, [MarshalAs(UnmanagedType.Interface)] Parameters OptPars);

        /// <summary>
        /// Right and Radius are plain values, while OptionalParams must be a Parameters interface
        /// instance.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(51)]
        bool RadiusComp2D(bool Right, double Radius, [MarshalAs(UnmanagedType.Interface)] Parameters OptionalParams);

        /// <summary>
        /// Plane is an integer code forwarded unchanged; its meaning is not defined on this side.
        /// </summary>
        [DispId(54)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Mirror(int Plane);
    }
}
