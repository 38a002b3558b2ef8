/*
 * Delegate mirroring OnPostProcTorch: a bool flag plus an IDispatch parameter object.
 */
namespace Eureka
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void IEurekaControllerEvents_OnPostProcTorchEventHandler(bool bOn, [In, MarshalAs(UnmanagedType.IDispatch)] object Params);
}
