/*
 * Parameterless delegate mirroring OnEnd; ComVisible(false) keeps it out of COM.
 */
namespace Eureka
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void IEurekaControllerEvents_OnEndEventHandler();
}
