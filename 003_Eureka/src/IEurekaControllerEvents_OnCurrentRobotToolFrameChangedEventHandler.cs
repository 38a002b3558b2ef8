/*
 * Delegate mirroring OnCurrentRobotToolFrameChanged, receiving the tool frame index as int.
 */
namespace Eureka
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void IEurekaControllerEvents_OnCurrentRobotToolFrameChangedEventHandler(int ToolFrameIndex);
}
