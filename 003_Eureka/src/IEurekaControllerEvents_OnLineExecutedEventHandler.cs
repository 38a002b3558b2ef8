/*
 * Parameterless delegate mirroring OnLineExecuted, hidden from COM by ComVisible(false).
 */
namespace Eureka
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void IEurekaControllerEvents_OnLineExecutedEventHandler();
}
