/*
 * Delegate mirroring OnCoolingChanged: a bool plus a VARIANT-marshaled cooling mode.
 */
namespace Eureka
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void IEurekaControllerEvents_OnCoolingChangedEventHandler(bool bOn, [In, MarshalAs(UnmanagedType.Struct)] object CoolingMode);
}
