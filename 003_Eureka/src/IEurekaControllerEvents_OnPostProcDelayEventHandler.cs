/*
 * Delegate mirroring OnPostProcDelay; all three arguments are plain int, int and double.
 */
namespace Eureka
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void IEurekaControllerEvents_OnPostProcDelayEventHandler(int DelayType, int Unit, double Value);
}
