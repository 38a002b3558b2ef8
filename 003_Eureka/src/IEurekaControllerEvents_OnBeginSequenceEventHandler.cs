/*
 * Delegate mirroring OnBeginSequence, taking a BSTR name and an IDispatch parameter object.
 */
namespace Eureka
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void IEurekaControllerEvents_OnBeginSequenceEventHandler([MarshalAs(UnmanagedType.BStr), In] string Name, [In, MarshalAs(UnmanagedType.IDispatch)] object Params);
}
