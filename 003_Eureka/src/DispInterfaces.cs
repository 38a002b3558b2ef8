/*
 * Dispatch interfaces that coclasses implement, and interfaces the application hands back only as
 * parameters or results. Their members are late-bound through IDispatch by DispId. The Guids marked
 * "new" were not given by the type library files here and are this library's own.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace Eureka
{
    /// <summary>
    /// InterfaceIsIDispatch routes every call through IDispatch, so each member is found by its
    /// DispId alone. The DispIds must match the object's, while the order of members does not
    /// matter.
    /// </summary>
    [ComImport, Guid("8E6D950A-2D91-4F38-800F-1EFE4D8113C2"), TypeLibType(TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)] // Guid new
    public interface IEurekaBreakpointsDisp
    {
        /// <summary>
        /// Index is marshaled as a VARIANT, so any value that fits one can be passed. The result
        /// comes back as a bare IDispatch object for the caller to cast.
        /// </summary>
        [DispId(2), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object Item([MarshalAs(UnmanagedType.Struct)] object Index);
    }

    [ComImport, Guid("A296F812-2E2B-4180-8E4D-D64264036BF1"), TypeLibType(TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)] // Guid new
    public interface IEurekaCad2dDisp
    {
        /// <summary>
        /// WindowTitle is sent as a BSTR together with an int flags value, and the method returns
        /// an int.
        /// </summary>
        [DispId(2), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int Edit([MarshalAs(UnmanagedType.BStr)] string WindowTitle, int flags);
    }

    [ComImport, Guid("A6E1012C-71C5-45B1-9E04-0B7283A56E0D"), TypeLibType(TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)] // Guid new
    public interface IEurekaCamOperationDisp
    {
        /// <summary>
        /// The DispIds here run 14, 15, 16, 26, 27, 32 and 33, with gaps. They identify the members
        /// on the object's side and cannot be renumbered to be contiguous.
        /// </summary>
        [DispId(14), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int Edit();
        [DispId(15), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int GenerateOutput();
        /// <summary>
        /// Clone returns the coclass interface CamOperation, marshaled as an interface pointer, so
        /// the copy offers the same members as the original.
        /// </summary>
        [DispId(16), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        CamOperation Clone();
        [DispId(26), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int GetRefCount();
        /// <summary>
        /// Options is typed as Parameters, so the caller passes a Parameters object, for example
        /// one made with new Parameters().
        /// </summary>
        [DispId(27), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int PresetAction([MarshalAs(UnmanagedType.BStr)] string actionName, [MarshalAs(UnmanagedType.Interface)] Parameters Options);
        [DispId(32), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int GetSubMopCount();
        [DispId(33), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Parameters GetSubMopParametersByIndex(int Index);
    }

    [ComImport, Guid("FE4D2A0D-C864-486B-84B3-D24C84493695"), TypeLibType(TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)] // Guid new
    public interface IEurekaCamOperationsDisp
    {
        /// <summary>
        /// The parameter has the same name, Item, as the method itself, which C# allows.
        /// </summary>
        [DispId(2), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object Item([MarshalAs(UnmanagedType.Struct)] object Item);
        /// <summary>
        /// Remove takes a VARIANT index in the same way as Item does, while RemoveAll takes no
        /// argument.
        /// </summary>
        [DispId(3), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Remove([MarshalAs(UnmanagedType.Struct)] object Index);
        [DispId(4), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void RemoveAll();
    }

    /// <summary>
    /// Without InterfaceType, a ComImport interface defaults to dual. Without CoClass it cannot be
    /// created with new, so an instance has to come from the result of another call.
    /// </summary>
    [ComImport, Guid("81F49955-AB41-4D06-A958-39395D9F10D9")]
    public interface CutterSurfaceElements : IEurekaCutterSurfaceElementsDisp { }

    // Objects with no members declared here; every Guid below is new.
    [ComImport, Guid("13E71877-93BA-483A-9B3F-8A94999D1CC2"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)] public interface ToolPathElement { }
    /// <summary>
    /// These member-less types can only be held, passed on or cast. Calling into one of them needs
    /// late binding, such as dynamic.
    /// </summary>
    [ComImport, Guid("BE442743-EAB3-41E5-8731-DF387F07634A"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)] public interface face { }
    [ComImport, Guid("151E0A4A-854D-430D-8445-DB2EF2C07AF5"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)] public interface Script { }
    [ComImport, Guid("43DB3233-47DD-4AB4-9C93-33139D5B7CA5"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)] public interface command { }
    [ComImport, Guid("417790E9-595B-4B89-A189-8A535AE7958C"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)] public interface SpindleNode { }
    [ComImport, Guid("DD51C36E-3D71-42BA-AA0B-20FDA3F8EC45"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)] public interface NozzleNode { }
    [ComImport, Guid("55EE527F-855B-4C8A-B526-61A086459B74"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)] public interface OverlayPanel { }
    [ComImport, Guid("5CC78585-CEB9-496B-841D-87122C741A51"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)] public interface BSpline3d { }
    [ComImport, Guid("6FDA1718-47A7-4614-A577-FC9C484E34E8"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)] public interface ToolOffset { }
    [ComImport, Guid("A869D571-D51C-4F66-BA37-E4AAD88CD9E8"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)] public interface Breakpoint { }
}
