/*
 * Delegate mirroring OnPostProcFileSaved; FilePath arrives as a VARIANT-marshaled object.
 */
namespace Eureka
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void IEurekaControllerEvents_OnPostProcFileSavedEventHandler([In, MarshalAs(UnmanagedType.Struct)] object FilePath);
}
