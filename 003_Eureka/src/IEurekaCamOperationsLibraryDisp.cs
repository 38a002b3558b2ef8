/*
 * Declares a dispatch-only COM interface whose two methods each return a CamOperation built from a
 * name and up to five optional VARIANT arguments; the second method also takes a locale name.
 * Because it is marked InterfaceIsIDispatch, every call goes through IDispatch::Invoke using its
 * DispId, so method order in the interface has no effect.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace Eureka{
    [ComImport, Guid("C282FEED-23B2-453D-8381-65143DEC7920")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IEurekaCamOperationsLibraryDisp
    {
        /// <summary>
        /// DispId 2 must match the member ID the COM server publishes. The optional parameters
        /// marshal as VARIANTs, so when a C# caller leaves any of them out the compiler passes
        /// Type.Missing, not null.
        /// </summary>
        [DispId(2)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        CamOperation AddOperation([MarshalAs(UnmanagedType.BStr)] string Name, 
                                [Optional, MarshalAs(UnmanagedType.Struct)] object TypeName, 
                                [Optional, MarshalAs(UnmanagedType.Struct)] object HtmlFile, 
                                [Optional, MarshalAs(UnmanagedType.Struct)] object OutputTemplateFile, 
                                [Optional, MarshalAs(UnmanagedType.Struct)] object IconFile, 
                                [Optional, MarshalAs(UnmanagedType.Struct)] object ImageFile);

        /// <summary>
        /// Works like AddOperation but inserts the BStr LocaleName second, which shifts every later
        /// positional argument by one place. It is bound to DispId 3.
        /// </summary>
        [DispId(3)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        CamOperation AddOperation2([MarshalAs(UnmanagedType.BStr)] string Name, 
                                [MarshalAs(UnmanagedType.BStr)] string LocaleName, 
                                [Optional, MarshalAs(UnmanagedType.Struct)] object TypeName, 
                                [Optional, MarshalAs(UnmanagedType.Struct)] object HtmlFile, 
                                [Optional, MarshalAs(UnmanagedType.Struct)] object OutputTemplateFile, 
                                [Optional, MarshalAs(UnmanagedType.Struct)] object IconFile, 
                                [Optional, MarshalAs(UnmanagedType.Struct)] object ImageFile);
    }
}
