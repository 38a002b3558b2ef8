/*
 * Delegate mirroring OnActivateRadiusCompensation; OffsetNumber is a VARIANT-marshaled object,
 * hidden from COM.
 */
namespace Eureka
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void IEurekaControllerEvents_OnActivateRadiusCompensationEventHandler([In, MarshalAs(UnmanagedType.Struct)] object OffsetNumber);
}
