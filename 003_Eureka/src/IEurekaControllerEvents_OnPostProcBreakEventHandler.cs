/*
 * Parameterless delegate mirroring OnPostProcBreak, not exposed to COM.
 */
namespace Eureka
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void IEurekaControllerEvents_OnPostProcBreakEventHandler();
}
