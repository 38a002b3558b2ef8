/*
 * Delegate mirroring OnToolChanged; KineIndex arrives as a VARIANT-marshaled object, as for
 * spindle changes.
 */
namespace Eureka
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void IEurekaControllerEvents_OnToolChangedEventHandler([In, MarshalAs(UnmanagedType.Struct)] object KineIndex);
}
