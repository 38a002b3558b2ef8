/*
 * Wraps a creatable COM message collection whose add, clear and lookup calls are forwarded to the
 * COM server.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace Eureka;

[ClassInterface(ClassInterfaceType.None)]
[Guid("19975822-CB70-4176-B690-B021C0C82169")]
[ComImport]
[TypeLibType(TypeLibTypeFlags.FCanCreate)]
public class MessagesClass : IEurekaLogMessagesDisp, Messages {
    /// <summary>
    /// Only Text is required; Type, Code and Sender are optional VARIANTs that callers may leave
    /// out.
    /// </summary>
    [DispId(2)]
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern void Add([MarshalAs(UnmanagedType.BStr)] string Text, [Optional, MarshalAs(UnmanagedType.Struct)] object Type, [Optional, MarshalAs(UnmanagedType.Struct)] object Code, [Optional, MarshalAs(UnmanagedType.Struct)] object Sender);

    [DispId(3)]
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern void RemoveAll([Optional, MarshalAs(UnmanagedType.Struct)] object TypeFilter);

    /// <summary>
    /// Index crosses as a VARIANT, so the kinds of index it accepts are decided by the server; the
    /// result arrives as an IDispatch object.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(4)]
    [return: MarshalAs(UnmanagedType.IDispatch)]
    public virtual extern object Item([MarshalAs(UnmanagedType.Struct)] object Index);
}
