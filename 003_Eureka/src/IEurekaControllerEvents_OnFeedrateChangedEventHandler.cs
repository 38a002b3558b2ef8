/*
 * Delegate mirroring OnFeedrateChanged: a VARIANT feedrate value and a separate BSTR units string.
 */
namespace Eureka
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void IEurekaControllerEvents_OnFeedrateChangedEventHandler([In, MarshalAs(UnmanagedType.Struct)] object NewFeedrate, [MarshalAs(UnmanagedType.BStr), In] string Units);
}
