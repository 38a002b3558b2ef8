/*
 * Delegate mirroring OnEndSequence, with the same BSTR name and IDispatch parameters as
 * OnBeginSequence.
 */
namespace Eureka
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void IEurekaControllerEvents_OnEndSequenceEventHandler([MarshalAs(UnmanagedType.BStr), In] string Name, [In, MarshalAs(UnmanagedType.IDispatch)] object Params);
}
