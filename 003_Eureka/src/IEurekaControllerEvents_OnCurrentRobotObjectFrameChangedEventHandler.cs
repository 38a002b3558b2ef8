/*
 * Delegate mirroring OnCurrentRobotObjectFrameChanged; the frame index is a plain int.
 */
namespace Eureka
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void IEurekaControllerEvents_OnCurrentRobotObjectFrameChangedEventHandler(int ObjectFrameIndex);
}
