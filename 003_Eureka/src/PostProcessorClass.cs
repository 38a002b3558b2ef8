/*
 * Wraps a creatable COM post-processor object: program lines are added directly or into a named
 * section, named parameters are set and read as VARIANT values, and SplitOutput is forwarded like
 * every other call to the COM server.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace Eureka;

[Guid("F7A0B799-C060-41A6-B3D1-6FA70FC2A4CE")]
[ComImport]
[TypeLibType(TypeLibTypeFlags.FCanCreate)]
[ClassInterface(ClassInterfaceType.None)]
public class PostProcessorClass : IEurekaPostprocessorDisp, PostProcessor {
    [DispId(6)]
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern void AddProgramLine([MarshalAs(UnmanagedType.BStr)] string line);

    [DispId(7)]
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    public virtual extern void SetParameter([MarshalAs(UnmanagedType.BStr)] string Name, [MarshalAs(UnmanagedType.Struct)] object NewValue);

    /// <summary>
    /// The value arrives as a VARIANT converted to object, so callers must cast it to the type they
    /// expect.
    /// </summary>
    [DispId(8)]
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.Struct)]
    public virtual extern object GetParameter([MarshalAs(UnmanagedType.BStr)] string Name);

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(9)]
    public virtual extern void AddLineInSection([MarshalAs(UnmanagedType.BStr)] string SectionName, [MarshalAs(UnmanagedType.BStr)] string line);

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(10)]
    public virtual extern void SplitOutput();
}
