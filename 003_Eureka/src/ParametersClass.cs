/*
 * Wraps a creatable COM parameter collection: entries are created from a name and a VARIANT
 * default, looked up, removed, cloned, written as XML text, read from a file or shown in a dialog,
 * with every call forwarded to the COM server.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace Eureka;

[Guid("17BA04B6-C690-42C3-AB2A-1FEE2D195CFD")]
[ClassInterface(ClassInterfaceType.None)]
[TypeLibType(TypeLibTypeFlags.FCanCreate)]
[ComImport]
public class ParametersClass : IEurekaParametersDisp, Parameters {
    /// <summary>
    /// The key is a VARIANT, so which kinds of key it accepts is up to the server; the entry comes
    /// back as an IDispatch object that callers cast to the interface they need.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.IDispatch)]
    [DispId(2)]
    public virtual extern object Item([MarshalAs(UnmanagedType.Struct)] object Item);

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.IDispatch)]
    [DispId(3)]
    public virtual extern object Add([MarshalAs(UnmanagedType.BStr)] string Name, [MarshalAs(UnmanagedType.Struct)] object DefaultValue);

    [DispId(4)]
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern void Remove([MarshalAs(UnmanagedType.Struct)] object Item);

    [DispId(5)]
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern void RemoveAll();

    /// <summary>
    /// Unlike Item and Add, the result is marshaled as an interface pointer typed as Parameters, so
    /// no cast is needed.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.Interface)]
    [DispId(6)]
    public virtual extern Parameters Clone();

    /// <summary>
    /// PreserveSig hands back the server's int directly; Options here is a plain int, not an
    /// optional VARIANT.
    /// </summary>
    [DispId(7)]
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern int OpenDialog([MarshalAs(UnmanagedType.BStr)] string Title, bool ShowDescriptionArea, bool AllowEdit, int Options);

    [DispId(8)]
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.IDispatch)]
    public virtual extern object AddFilePathParam([MarshalAs(UnmanagedType.BStr)] string Name, [MarshalAs(UnmanagedType.Struct)] object DefaultValue);

    [DispId(9)]
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.BStr)]
    public virtual extern string WriteXml();

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(10)]
    public virtual extern bool ReadFromFile([MarshalAs(UnmanagedType.BStr)] string FilePath, int flags);
}
