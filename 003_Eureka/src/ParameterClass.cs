/*
 * Wraps a creatable COM parameter object whose option list is changed through two forwarded calls,
 * with each option passed as a BSTR string.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace Eureka;

[ClassInterface(ClassInterfaceType.None)]
[ComImport]
[TypeLibType(TypeLibTypeFlags.FCanCreate)]
[Guid("17BA04B7-C690-42C3-AB2A-1FEE2D195CFD")]
public class ParameterClass : IEurekaParameterDisp, Parameter {
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(13)]
    public virtual extern void AddOption([MarshalAs(UnmanagedType.BStr)] string Option);

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(14)]
    public virtual extern void RemoveAllOptions();
}
