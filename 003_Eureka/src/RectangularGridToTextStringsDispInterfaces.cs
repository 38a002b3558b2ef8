/*
 * Declares ten late-bound COM dispatch interfaces, none with a managed body. ComImport with
 * InterfaceIsIDispatch makes the runtime forward each call to the COM object's IDispatch and
 * invoke it by DispId, so the DispId values must match the server, not the member order.
 * Collection members hand items back as untyped IDispatch objects that must be cast to a typed
 * interface before further use. Parameters marked Struct travel as VARIANTs, BStr as BSTRs, and
 * IDispatch or Interface as COM pointers.
 */
namespace Eureka
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The Guid is the interface identity the COM object must answer to; FDispatchable plus
    /// InterfaceIsIDispatch means calls go through IDispatch::Invoke, not a vtable.
    /// </summary>
    [ComImport, Guid("63DF3E8D-6C87-471F-A23D-56A57BE8A22A"), TypeLibType(TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IEurekaRectangularGridDisp
    {
        /// <summary>
        /// face goes out as a raw IDispatch pointer, so this declaration accepts any dispatch
        /// object; the server replies with a bool.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(5)]
        bool FitOnFace([MarshalAs(UnmanagedType.IDispatch)] object face);
    }
    [ComImport, InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FDispatchable), Guid("F7A0B79A-C061-41A6-B3D1-6FA70FC2A4CE")]
    public interface IEurekaReversePostDisp
    {
        /// <summary>
        /// Path is marshalled as a BSTR and the bool reply comes from the server.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(3)]
        bool Save([MarshalAs(UnmanagedType.BStr)] string Path);
    }
    [ComImport, InterfaceType(ComInterfaceType.InterfaceIsIDispatch), Guid("B2193473-DE96-49A8-87B5-2A9EE12E951C"), TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface IEurekaSetupDisp
    {
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(4)]
        bool Load();
    }
    [ComImport, InterfaceType(ComInterfaceType.InterfaceIsIDispatch), Guid("B2193476-DE96-49A8-87B5-2A9EE12E951C"), TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface IEurekaSetupsDisp
    {
        /// <summary>
        /// Index is sent as a VARIANT, so an integer, a string or any other value a VARIANT can
        /// hold reaches the server, which decides how to look it up; the entry comes back as an
        /// untyped IDispatch object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(2)][return: MarshalAs(UnmanagedType.IDispatch)]
        object Item([MarshalAs(UnmanagedType.Struct)] object Index);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(3)]
        void RemoveAll();
        /// <summary>
        /// Name goes out as a BSTR and the new entry returns as an IDispatch object, in the same
        /// untyped form Item uses.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(4)][return: MarshalAs(UnmanagedType.IDispatch)]
        object Add([MarshalAs(UnmanagedType.BStr)] string Name);
    }
    /// <summary>
    /// DispIds on this interface mix hex and decimal notation but form one numbering: 0x10 is 16,
    /// 0x1a is 26, and 30 sits between 0x1c (28) and 0x1f (31); only the numeric value matters to
    /// IDispatch.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FDispatchable), Guid("3F71AA20-01AC-48ED-B772-D8350946A654"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IEurekaShapeDisp
    {
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(8)]
        bool Save([MarshalAs(UnmanagedType.BStr)] string FilePath, [MarshalAs(UnmanagedType.BStr)] string Options);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(9)]
        void Hilight(int Type);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(10)]
        bool IsStock();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(14)]
        void OpenAssembleDialog();
        /// <summary>
        /// Message and csys are Optional VARIANTs, so C# callers may leave them out and
        /// Type.Missing is sent in their place; the reply is an interface pointer wrapped as
        /// EurekaVec3d.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(15)][return: MarshalAs(UnmanagedType.Interface)]
        EurekaVec3d GetVertex([Optional, MarshalAs(UnmanagedType.Struct)] object Message, [Optional, MarshalAs(UnmanagedType.Struct)] object csys);
        /// <summary>
        /// The 18 doubles are six points flattened into x, y, z triples, ordered p1, p2, p3 and
        /// then r1, r2, r3; shifting any argument changes which point and axis each value belongs
        /// to.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x10)]
        bool AlignBy3Points(double p1x, double p1y, double p1z, double p2x, double p2y, double p2z, double p3x, double p3y, double p3z, double r1x, double r1y, double r1z, double r2x, double r2y, double r2z, double r3x, double r3y, double r3z);
        /// <summary>
        /// The name travels as a BSTR and the reply is wrapped as Parameter through its interface
        /// pointer.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x12)][return: MarshalAs(UnmanagedType.Interface)]
        Parameter GetParameter([MarshalAs(UnmanagedType.BStr)] string Name);
        /// <summary>
        /// Takes the same optional Message and csys pair as GetVertex; the reply is wrapped as
        /// face.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x13)][return: MarshalAs(UnmanagedType.Interface)]
        face GetFace([Optional, MarshalAs(UnmanagedType.Struct)] object Message, [Optional, MarshalAs(UnmanagedType.Struct)] object csys);
        /// <summary>
        /// Six IDispatch arguments in two groups of three, a1 to a3 and b1 to b3; this declaration
        /// places no type constraint on them beyond being dispatch objects.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(20)]
        bool AlignBy3Planes([MarshalAs(UnmanagedType.IDispatch)] object a1, [MarshalAs(UnmanagedType.IDispatch)] object a2, [MarshalAs(UnmanagedType.IDispatch)] object a3, [MarshalAs(UnmanagedType.IDispatch)] object b1, [MarshalAs(UnmanagedType.IDispatch)] object b2, [MarshalAs(UnmanagedType.IDispatch)] object b3);
        /// <summary>
        /// Uses the same optional Message and csys pair again, returning a Circle3d interface.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x15)][return: MarshalAs(UnmanagedType.Interface)]
        Circle3d GetCircleBy3Points([Optional, MarshalAs(UnmanagedType.Struct)] object Message, [Optional, MarshalAs(UnmanagedType.Struct)] object csys);
        /// <summary>
        /// Plane is required as an IDispatch object while Settings may be omitted.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x16)]
        void SetSlice([MarshalAs(UnmanagedType.IDispatch)] object Plane, [Optional, MarshalAs(UnmanagedType.Struct)] object Settings);
        /// <summary>
        /// The second argument, reserved, is optional and may be left out.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x17)]
        void Compare([MarshalAs(UnmanagedType.IDispatch)] object pOtherShape, [Optional, MarshalAs(UnmanagedType.Struct)] object reserved);
        /// <summary>
        /// bLocal is a bool, which IDispatch carries as a VARIANT_BOOL.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x18)]
        void AttachToNode([MarshalAs(UnmanagedType.IDispatch)] object pNode, bool bLocal);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x19)]
        void AttachToNodeAndSetPose([MarshalAs(UnmanagedType.IDispatch)] object pNode, [MarshalAs(UnmanagedType.IDispatch)] object pPose);
        /// <summary>
        /// Transform, ReferenceCoordinateSystem and Options are typed interface pointers rather
        /// than IDispatch, so the compiler only accepts objects of the declared types; the path
        /// goes as a BSTR.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x1a)]
        bool Export([MarshalAs(UnmanagedType.BStr)] string FilePath, [MarshalAs(UnmanagedType.Interface)] EurekaTransformation Transform, [MarshalAs(UnmanagedType.Interface)] EurekaTransformation ReferenceCoordinateSystem, [MarshalAs(UnmanagedType.Interface)] Parameters Options);
        /// <summary>
        /// Both the ray start and ray direction are EurekaVec3d interface pointers, and the reply
        /// is another EurekaVec3d.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x1b)][return: MarshalAs(UnmanagedType.Interface)]
        EurekaVec3d PickPointByRay([MarshalAs(UnmanagedType.Interface)] EurekaVec3d RayStart, [MarshalAs(UnmanagedType.Interface)] EurekaVec3d RayDir);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x1c)]
        void Rebuild();
        /// <summary>
        /// DispId 30 is written in decimal among hex neighbours; it still follows 0x1c (28) in the
        /// numbering.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(30)]
        void AddCoordinateSystem([MarshalAs(UnmanagedType.Interface)] EurekaTransformation Transform);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x1f)]
        void RemoveAllCoordinateSystems();
        /// <summary>
        /// Highlight (0x20, 32) and Hilight (9) take the same int argument but are separate
        /// dispatch members, each reaching the server under its own DispId.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x20)]
        void Highlight(int Type);
        /// <summary>
        /// ShapeToCheck must be the typed Shape interface, not an arbitrary dispatch object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x21)]
        bool CollisionWithShape([MarshalAs(UnmanagedType.Interface)] Shape ShapeToCheck);
        /// <summary>
        /// The scale travels as a double.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x22)]
        void SetScale(double Scale);
    }
    [ComImport, Guid("F332FEE9-7144-4708-BDB3-6336D680CC1A"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface IEurekaShapesDisp
    {
        /// <summary>
        /// As in the setups collection, the index goes as a VARIANT and the entry returns as an
        /// untyped IDispatch object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(2)][return: MarshalAs(UnmanagedType.IDispatch)]
        object Item([MarshalAs(UnmanagedType.Struct)] object Index);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(3)]
        void AttachToNode([MarshalAs(UnmanagedType.IDispatch)] object pNode, bool bLocal);
        /// <summary>
        /// Unlike Item, the result here is the typed Shapes interface rather than a bare IDispatch
        /// object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(4)][return: MarshalAs(UnmanagedType.Interface)]
        Shapes FilterByName([MarshalAs(UnmanagedType.BStr)] string ShapeName);
        /// <summary>
        /// pNode and pPose both travel as IDispatch pointers.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(5)]
        void AttachToNodeAndSetPose([MarshalAs(UnmanagedType.IDispatch)] object pNode, [MarshalAs(UnmanagedType.IDispatch)] object pPose);
    }
    [ComImport, Guid("03AE9AA5-02C7-4B3A-8904-2DD912F4DADF"), TypeLibType(TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IEurekaSimRecorderDisp
    {
        /// <summary>
        /// FilePath goes as a BSTR and the reply comes back as a bool.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(3)]
        bool Save([MarshalAs(UnmanagedType.BStr)] string FilePath);
    }
    [ComImport, Guid("8F9CACFC-CAAD-4E64-AB14-B6FC81DD80D6"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface IEurekaSimulationDisp
    {
        /// <summary>
        /// All three arguments are optional VARIANTs; the @ prefix only lets the name async be
        /// written as a plain identifier.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(1)]
        void Start([Optional, MarshalAs(UnmanagedType.Struct)] object mode, [Optional, MarshalAs(UnmanagedType.Struct)] object @async, [Optional, MarshalAs(UnmanagedType.Struct)] object options_flags);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(2)]
        void Terminate();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(3)]
        void Suspend();
        /// <summary>
        /// The single async argument is optional, as in Start.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(4)]
        void Restart([Optional, MarshalAs(UnmanagedType.Struct)] object @async);
        /// <summary>
        /// CreateSimulationSnapShot and RestoreSimulationSnapShot each take a snapshot name as a
        /// BSTR and reply with a bool.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(10)]
        bool CreateSimulationSnapShot([MarshalAs(UnmanagedType.BStr)] string SnapshotName);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(11)]
        bool RestoreSimulationSnapShot([MarshalAs(UnmanagedType.BStr)] string SnapshotName);
        /// <summary>
        /// Both arguments are optional VARIANTs, named like the matching arguments of Start.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(13)]
        void QuickCheck([Optional, MarshalAs(UnmanagedType.Struct)] object @async, [Optional, MarshalAs(UnmanagedType.Struct)] object options_flags);
        /// <summary>
        /// Five positional arguments in a fixed order: ControllerIndex, a BSTR file name,
        /// LineIndex, the UpdateStock bool and PlayListItem.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(14)]
        void RestartSimulationFrom(int ControllerIndex, [MarshalAs(UnmanagedType.BStr)] string FileName, int LineIndex, bool UpdateStock, int PlayListItem);
        /// <summary>
        /// Takes a controller index and returns a double.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(15)]
        double GetChannelProgress(int ControllerIndex);
    }
    [ComImport, TypeLibType(TypeLibTypeFlags.FDispatchable), Guid("CFFACC09-ADCE-4F5A-9F65-E2B2D4A24B0C"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IEurekaTextSelectionDisp
    {
        /// <summary>
        /// GotoPos takes a position while GotoLine takes a line, both as plain ints.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(7)]
        void GotoPos(int iPos);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(8)]
        void GotoLine(int iLine);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(9)]
        void Insert([MarshalAs(UnmanagedType.BStr)] string Text);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(10)]
        void SelectAll();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(11)]
        void Delete();
        /// <summary>
        /// GetLineStartPos and GetLineEndPos form a pair taking the same LineIndex and each
        /// returning an int position.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(12)]
        int GetLineStartPos(int LineIndex);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(13)]
        int GetLineEndPos(int LineIndex);
    }
    [ComImport, Guid("F85AC9A8-D9D2-43F4-A1AD-7E6249A18B71"), TypeLibType(TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IEurekaTextStringsDisp
    {
        /// <summary>
        /// The parameter named Item shares the method's name; it goes as a VARIANT like the index
        /// of the other Item methods, and the reply is an untyped IDispatch object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(2)][return: MarshalAs(UnmanagedType.IDispatch)]
        object Item([MarshalAs(UnmanagedType.Struct)] object Item);
    }
}
