/*
 * Delegate mirroring OnSpindleChanged; KineIndex arrives as a VARIANT-marshaled object.
 */
namespace Eureka
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void IEurekaControllerEvents_OnSpindleChangedEventHandler([In, MarshalAs(UnmanagedType.Struct)] object KineIndex);
}
